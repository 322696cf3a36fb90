' Moves meta tag names between an available list (ListBox1) and a chosen list (ListBox2), and
' switches the four move buttons on or off to match what can still be moved. Each move button's
' Click handler calls a private routine that moves the items and then resets button states. The
' Next button (Button5) reads the chosen names and opens a Meta form with only the matching input
' controls enabled. The help handlers each show a fixed message for their control.
Option Strict On
Option Explicit On 
Public Class MetaWizard

    Public Sub New()
        MyBase.New()

        '	This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        selectone()
    End Sub
    ''' <summary>
    ''' With nothing selected, SelectedItem is Nothing, so Add throws ArgumentNullException. That
    ''' exception is swallowed and neither list changes, but Button2 and Button4 are still enabled
    ''' afterwards.
    ''' </summary>
    Private Sub selectone()
        Try
            ' Add runs before Remove so the item is read while it is still selected. Removing it
            ' first would change SelectedItem.
            ListBox2.Items.Add(ListBox1.SelectedItem)
            ListBox1.Items.Remove(ListBox1.SelectedItem)
        Catch ex As ArgumentNullException

        End Try
        Me.Button2.Enabled = True
        Me.Button4.Enabled = True
        MemoryManagement.FlushMemory()

    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        selectall()
    End Sub
    ''' <summary>
    ''' Copies every entry first and clears the source afterwards, because removing items inside the
    ''' For Each would change the collection being enumerated.
    ''' </summary>
    Private Sub selectall()
        For Each Str As Object In ListBox1.Items
            ListBox2.Items.Add(Str)

        Next
        ListBox1.Items.Clear()
        ' Once the left list is empty, the select buttons are turned off and the deselect buttons
        ' are turned on.
        Me.Button3.Enabled = False
        Me.Button1.Enabled = False
        Me.Button4.Enabled = True
        Me.Button2.Enabled = True
    End Sub
    ''' <summary>
    ''' Mirrors selectone in the other direction. Both exception types are swallowed, and Button1
    ''' and Button3 are re-enabled even when nothing moved.
    ''' </summary>
    Private Sub deselectone()
        Try
            ListBox1.Items.Add(ListBox2.SelectedItem)
            ListBox2.Items.Remove(ListBox2.SelectedItem)
        Catch ex As ArgumentOutOfRangeException

        Catch Ep As ArgumentNullException

        End Try
        Me.Button1.Enabled = True
        Me.Button3.Enabled = True
        MemoryManagement.FlushMemory()

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        deselectone()
    End Sub
    ''' <summary>
    ''' Mirrors selectall, returning every chosen tag and leaving only the select buttons enabled.
    ''' </summary>
    Private Sub deselectall()
        For Each Str As Object In ListBox2.Items
            ListBox1.Items.Add(Str)

        Next
        ListBox2.Items.Clear()
        Me.Button3.Enabled = True
        Me.Button1.Enabled = True
        Me.Button4.Enabled = False
        Me.Button2.Enabled = False
        MemoryManagement.FlushMemory()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        deselectall()
    End Sub

    ''' <summary>
    ''' Closes this form without opening the Meta form.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Me.Close()
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        whatnext()
    End Sub
    ''' <summary>
    ''' First disables all thirteen inputs on the new Meta form, then enables one input for each
    ''' recognised chosen name. For example, if the chosen list holds "AUTHOR" and "EXPIRES", only
    ''' TextBox2 and DateTimePicker1 stay enabled. Names that match none of the thirteen are
    ''' ignored.
    ''' </summary>
    Private Sub whatnext()
        Dim f As Integer
        Dim item As String
        Dim form As New Meta
        form.TextBox1.Enabled = False
        form.TextBox2.Enabled = False
        form.TextBox3.Enabled = False
        form.TextBox4.Enabled = False
        form.TextBox5.Enabled = False
        form.TextBox6.Enabled = False
        form.TextBox7.Enabled = False
        form.TextBox8.Enabled = False
        form.ListBox1.Enabled = False
        form.ListBox2.Enabled = False
        form.ListBox3.Enabled = False
        form.ListBox4.Enabled = False
        form.DateTimePicker1.Enabled = False
        ' With an empty chosen list, the Meta form is never shown and this form stays visible.
        If ListBox2.Items.Count > 0 Then
            For f = 0 To ListBox2.Items.Count - 1
                ' CStr needs each item to convert to String, and Trim lets an entry padded with
                ' spaces still match its name.
                item = Trim(CStr(ListBox2.Items.Item(f)))
                If item = "ABSTRACT" Then form.TextBox1.Enabled = True
                If item = "AUTHOR" Then form.TextBox2.Enabled = True
                If item = "COPYRIGHT" Then form.TextBox3.Enabled = True
                If item = "DESCRIPTION" Then form.TextBox4.Enabled = True
                If item = "OWNER" Then form.TextBox5.Enabled = True
                If item = "KEYWORDS" Then form.TextBox6.Enabled = True
                If item = "REVISIT-AFTER" Then form.TextBox7.Enabled = True
                If item = "REFRESH" Then form.TextBox8.Enabled = True
                If item = "DISTRIBUTION" Then form.ListBox1.Enabled = True
                If item = "LANGUAGE" Then form.ListBox2.Enabled = True
                If item = "ROBOTS" Then form.ListBox3.Enabled = True
                If item = "RATING" Then form.ListBox4.Enabled = True
                If item = "EXPIRES" Then form.DateTimePicker1.Enabled = True
            Next
            ' Hides this form before the modal dialog opens. ShowDialog blocks until the Meta form
            ' closes, and nothing here shows this form again.
            Me.Hide()
            form.ShowDialog()
        End If
        MemoryManagement.FlushMemory()


    End Sub

    ''' <summary>
    ''' Pressing F1 on a control raises HelpRequested, and each handler below shows a fixed
    ''' information box describing that control.
    ''' </summary>
    Private Sub ListBox1_HelpRequested(ByVal sender As Object, ByVal hlpevent As System.Windows.Forms.HelpEventArgs) Handles ListBox1.HelpRequested
        MessageBox.Show("These are most important Meta Tags that you must have in your home page.", "Meta Tags", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub ListBox2_HelpRequested(ByVal sender As Object, ByVal hlpevent As System.Windows.Forms.HelpEventArgs) Handles ListBox2.HelpRequested
        MessageBox.Show("Once you choose from the left side list, meta tag will appear here.", "Meta Tags", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub Button1_HelpRequested(ByVal sender As Object, ByVal hlpevent As System.Windows.Forms.HelpEventArgs) Handles Button1.HelpRequested
        MessageBox.Show("Click on a meta tag in left side list and the click here to choose the meta.", "Select one", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub Button3_HelpRequested(ByVal sender As Object, ByVal hlpevent As System.Windows.Forms.HelpEventArgs) Handles Button3.HelpRequested
        MessageBox.Show("Click here to choose all meta tags from left side list.", "Select all", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub Button2_HelpRequested(ByVal sender As Object, ByVal hlpevent As System.Windows.Forms.HelpEventArgs) Handles Button2.HelpRequested
        MessageBox.Show("Choose a meta from right side list and click here to deselect it.", "Deselect one", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub Button4_HelpRequested(ByVal sender As Object, ByVal hlpevent As System.Windows.Forms.HelpEventArgs) Handles Button4.HelpRequested
        MessageBox.Show("Click here to deselct all the selected meta tags.", "Deselect all", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub
End Class
