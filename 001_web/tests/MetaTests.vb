Imports System.IO

''' <summary>
''' The meta tag wizard and editor (jobs W2, W3).
''' </summary>
Public Class MetaTests

    ''' <summary>
    ''' The Meta editor writes its tags to this file, and the tests read it back after Generate.
    ''' </summary>
    Private Const MetaFile As String = "C:\DATA\MetaTags.txt"

    ''' <summary>
    ''' Turns a ListBox's items into a string array so that whole lists can be compared with
    ''' Assert.Equal.
    ''' </summary>
    Private Shared Function Items(ByVal list As ListBox) As String()
        Return list.Items.Cast(Of Object)().Select(Function(i) CStr(i)).ToArray()
    End Function

    <Fact>
    Sub SelectOneMovesTheItem()
        ' ListBox1 starts with 13 tags. Moving one leaves 12 and enables Button2.
        Dim wizard As New MetaWizard
        wizard.ListBox1.SelectedItem = "AUTHOR"
        Raise(wizard, "Button1_Click")
        Assert.Equal(New String() {"AUTHOR"}, Items(wizard.ListBox2))
        Assert.DoesNotContain("AUTHOR", Items(wizard.ListBox1))
        Assert.Equal(12, wizard.ListBox1.Items.Count)
        Assert.True(wizard.Button2.Enabled)
    End Sub

    <Fact>
    Sub SelectOneWithNothingSelectedChangesNeitherList()
        ' With no selection, Button1_Click must leave both lists exactly as they were.
        Dim wizard As New MetaWizard
        Raise(wizard, "Button1_Click")
        Assert.Equal(13, wizard.ListBox1.Items.Count)
        Assert.Empty(Items(wizard.ListBox2))
    End Sub

    <Fact>
    Sub SelectAllAndDeselectAllMoveEverythingAndSetTheButtons()
        ' After select all, only Button2 and Button4 are enabled; after deselect all, only Button1
        ' and Button3. The order of the 13 items is not checked.
        Dim wizard As New MetaWizard
        Raise(wizard, "Button3_Click")
        Assert.Empty(Items(wizard.ListBox1))
        Assert.Equal(13, wizard.ListBox2.Items.Count)
        Assert.Equal(New Boolean() {False, True, False, True}, {wizard.Button1.Enabled, wizard.Button2.Enabled, wizard.Button3.Enabled, wizard.Button4.Enabled})
        Raise(wizard, "Button4_Click")
        Assert.Empty(Items(wizard.ListBox2))
        Assert.Equal(13, wizard.ListBox1.Items.Count)
        Assert.Equal(New Boolean() {True, False, True, False}, {wizard.Button1.Enabled, wizard.Button2.Enabled, wizard.Button3.Enabled, wizard.Button4.Enabled})
    End Sub

    <Fact>
    Sub NextEnablesOnlyTheChosenFields()
        ' Next hides the wizard and opens Meta modally. WhenShown reads the enabled input controls
        ' on a timer tick and closes the editor, so that the modal call returns.
        Dim wizard As New MetaWizard
        wizard.Show()
        For Each tag As String In {"ABSTRACT", "LANGUAGE", "REVISIT-AFTER"}
            wizard.ListBox1.SelectedItem = tag
            Raise(wizard, "Button1_Click")
        Next
        Dim enabled As String() = Nothing
        WhenShown(Of Meta)(Sub(editor)
                               enabled = editor.Controls.Cast(Of Control)().Where(Function(c) c.Enabled And (TypeOf c Is TextBox Or TypeOf c Is ListBox Or TypeOf c Is DateTimePicker)).Select(Function(c) c.Name).OrderBy(Function(n) n).ToArray()
                               editor.Close()
                           End Sub, Sub() Raise(wizard, "Button5_Click"))
        ' The names are sorted, so ListBox2 comes first: ABSTRACT maps to TextBox1, LANGUAGE to
        ' ListBox2 and REVISIT-AFTER to TextBox7.
        Assert.Equal(New String() {"ListBox2", "TextBox1", "TextBox7"}, enabled)
        Assert.False(wizard.Visible)
    End Sub

    <Fact>
    Sub NextWithNothingChosenOpensNoEditor()
        ' With nothing chosen, Next keeps the wizard visible and opens no Meta form.
        Dim wizard As New MetaWizard
        wizard.Show()
        Raise(wizard, "Button5_Click")
        Assert.True(wizard.Visible)
        Assert.Empty(Application.OpenForms.OfType(Of Meta)())
        wizard.Close()
    End Sub

    <Fact>
    Sub GenerateWritesOneTagPerEnabledFilledFieldThenTheFixedTags()
        ' TextBox3 has text but stays disabled, and TextBox2 is enabled but empty, so neither
        ' writes a tag. The file gets TITLE, one tag per enabled and filled field, then three
        ' fixed tags.
        Dim editor As New Meta
        editor.TextBox1.Enabled = True
        editor.TextBox1.Text = "A site about tea"
        editor.TextBox2.Enabled = True
        editor.TextBox3.Text = "written while disabled"
        editor.ListBox2.Enabled = True
        ' Only the code before the space, EN-GB, reaches the Content-Language tag.
        editor.ListBox2.SelectedItem = "EN-GB (English-Great Britain)"
        editor.TextBox7.Enabled = True
        editor.TextBox7.Text = "7"
        Dim captions As List(Of String) = Answering(DialogResult.OK, Sub() Raise(editor, "Button1_Click"))
        Assert.Equal("Done", captions(0))
        Assert.Equal(New String() {
            "<TITLE> add a title for your website here. </TITLE>",
            "<META NAME=""abstract"" CONTENT=""A site about tea"">",
            "<META NAME=""revisit-after"" CONTENT=""7 days"">",
            "<META HTTP-EQUIV=""Content-Language"" CONTENT=""EN-GB"">",
            "<META HTTP-EQUIV=""Content-Type"" CONTENT=""text/html; charset=iso-8859-1"">",
            "<META HTTP-EQUIV=""Window-target"" CONTENT=""_top"">",
            "<META NAME=""no-email-collection"" VALUE=""www.unspam.com/noemailcollection"">"}, File.ReadAllLines(MetaFile))

        ' A fresh editor with no field enabled overwrites the file instead of appending to it:
        ' TITLE plus the three fixed tags leaves 4 lines.
        Dim second As New Meta
        Answering(DialogResult.OK, Sub() Raise(second, "Button1_Click"))
        Assert.Equal(4, File.ReadAllLines(MetaFile).Length)
    End Sub

    <Fact>
    Sub CountersShowWhatIsLeftAndResetClearsOnlyEnabledBoxes()
        Dim editor As New Meta
        editor.TextBox1.Enabled = True
        ' The counter starts from 100, so 30 characters leave 70.
        editor.TextBox1.Text = New String("a"c, 30)
        Assert.Equal("70 characters left.", editor.Label15.Text)
        ' TextBox2 stays disabled, so Reset keeps its text. The enabled box is emptied, and the
        ' enabled list drops its selection to -1.
        editor.TextBox2.Text = "kept"
        editor.ListBox1.Enabled = True
        editor.ListBox1.SelectedIndex = 0
        Raise(editor, "Button2_Click")
        Assert.Equal("", editor.TextBox1.Text)
        Assert.Equal("kept", editor.TextBox2.Text)
        Assert.Equal(-1, editor.ListBox1.SelectedIndex)
    End Sub
End Class
