' Collects web-page metadata from text boxes, list boxes and a date picker, and writes a TITLE
' line plus META lines to a fixed text file. Editing a text box updates a remaining-characters
' label, and one button runs generation. Other buttons clear the fields, close after confirmation,
' or hide this form and show MetaWizard. A control's Enabled state decides both whether reset
' clears it and whether generation writes it. After writing, the file is opened with its
' associated program and the form closes.
Imports System.Diagnostics.Process

Public Class Meta
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        ' The limit is subtracted from the current length and joined into the label text, so 30
        ' typed characters shows "70 characters left." The count is not clamped, so 120 characters
        ' would show -20.
        Me.Label15.Text = 100 - TextBox1.Text.Length & " characters left."
    End Sub

    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged
        ' The same counter with a limit of 75 characters.
        Me.Label16.Text = 75 - TextBox2.Text.Length & " characters left."
    End Sub

    Private Sub TextBox3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox3.TextChanged
        Me.Label17.Text = 255 - TextBox3.Text.Length & " characters left."
    End Sub

    ''' <summary>
    ''' TextBox4 and TextBox5 are handled out of numeric order, but each label is still the box
    ''' number plus 14.
    ''' </summary>
    Private Sub TextBox5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox5.TextChanged
        Me.Label19.Text = 100 - TextBox5.Text.Length & " characters left."
    End Sub

    Private Sub TextBox4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox4.TextChanged
        Me.Label18.Text = 255 - TextBox4.Text.Length & " characters left."
    End Sub

    Private Sub TextBox6_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox6.TextChanged
        Me.Label20.Text = 255 - TextBox6.Text.Length & " characters left."
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        resetform()
    End Sub
    ''' <summary>
    ''' Disabled controls keep their values. List boxes lose only their selection and keep their
    ''' items.
    ''' </summary>
    Private Sub resetform()
        If (Me.TextBox1.Enabled = True) Then
            Me.TextBox1.ResetText()
        End If
        If (Me.TextBox2.Enabled = True) Then
            Me.TextBox2.ResetText()
        End If
        If (Me.TextBox3.Enabled = True) Then
            Me.TextBox3.ResetText()
        End If
        If (Me.TextBox4.Enabled = True) Then
            Me.TextBox4.ResetText()
        End If
        If (Me.TextBox5.Enabled = True) Then
            Me.TextBox5.ResetText()
        End If
        If (Me.TextBox6.Enabled = True) Then
            Me.TextBox6.ResetText()
        End If
        If (Me.TextBox7.Enabled = True) Then
            Me.TextBox7.ResetText()
        End If
        If (Me.TextBox8.Enabled = True) Then
            Me.TextBox8.ResetText()
        End If

        If (Me.ListBox1.Enabled = True) Then
            Me.ListBox1.ClearSelected()
        End If
        If (Me.ListBox2.Enabled = True) Then
            Me.ListBox2.ClearSelected()
        End If
        If (Me.ListBox3.Enabled = True) Then
            Me.ListBox3.ClearSelected()
        End If
        If (Me.ListBox4.Enabled = True) Then
            Me.ListBox4.ClearSelected()
        End If

        If (Me.DateTimePicker1.Enabled = True) Then
            Me.DateTimePicker1.ResetText()
        End If
    End Sub
    Private Sub generatetags()
        ' The path is fixed, so each run overwrites the same file.
        Dim metafile As String = "C:\DATA\MetaTags.txt"
        ' The wait cursor stays on until the file is closed, or until the error path below
        ' restores it.
        Cursor.Current = Cursors.WaitCursor
        ' File number 1 is used by every PrintLine below. Output mode replaces any earlier
        ' contents of the file. Without its folder nothing is written.
        Try
            FileOpen(1, metafile, OpenMode.Output)
        Catch eE As System.IO.DirectoryNotFoundException
            ' The cursor is restored before the message box so the user is not left with a busy
            ' cursor.
            Cursor.Current = Cursors.Default
            MsgBox("Sorry! I cannot write " & metafile & ".", MsgBoxStyle.Exclamation, "Error")
            Exit Sub
        End Try
        PrintLine(1, "<TITLE> add a title for your website here. </TITLE>")

        ' A text field is written only when it is enabled and non-empty. Double quotes become
        ' &quot; so the value cannot close the CONTENT attribute early, e.g. a "b" becomes a
        ' &quot;b&quot;.
        If (Me.TextBox1.Enabled = True And Not Me.TextBox1.Text = "") Then
            PrintLine(1, "<META NAME=" & Chr(34) & "abstract" & Chr(34) & " CONTENT=" & Chr(34) & Me.TextBox1.Text.Replace(Chr(34), "&quot;") & Chr(34) & ">")
        End If

        If (Me.TextBox2.Enabled = True And Not Me.TextBox2.Text = "") Then
            PrintLine(1, "<META NAME=" & Chr(34) & "author" & Chr(34) & " CONTENT=" & Chr(34) & Me.TextBox2.Text.Replace(Chr(34), "&quot;") & Chr(34) & ">")
        End If

        If (Me.TextBox3.Enabled = True And Not Me.TextBox3.Text = "") Then
            PrintLine(1, "<META NAME=" & Chr(34) & "copyright" & Chr(34) & " CONTENT=" & Chr(34) & Me.TextBox3.Text.Replace(Chr(34), "&quot;") & Chr(34) & ">")
        End If

        If (Me.TextBox4.Enabled = True And Not Me.TextBox4.Text = "") Then
            PrintLine(1, "<META NAME=" & Chr(34) & "description" & Chr(34) & " CONTENT=" & Chr(34) & Me.TextBox4.Text.Replace(Chr(34), "&quot;") & Chr(34) & ">")
        End If

        If (Me.TextBox5.Enabled = True And Not Me.TextBox5.Text = "") Then
            PrintLine(1, "<META NAME=" & Chr(34) & "owner" & Chr(34) & " CONTENT=" & Chr(34) & Me.TextBox5.Text.Replace(Chr(34), "&quot;") & Chr(34) & ">")
        End If

        If (Me.TextBox6.Enabled = True And Not Me.TextBox6.Text = "") Then
            PrintLine(1, "<META NAME=" & Chr(34) & "keywords" & Chr(34) & " CONTENT=" & Chr(34) & Me.TextBox6.Text.Replace(Chr(34), "&quot;") & Chr(34) & ">")
        End If

        If (Me.TextBox7.Enabled = True And Not Me.TextBox7.Text = "") Then
            ' The suffix is appended after escaping, so an entry of 7 is written as CONTENT="7
            ' days".
            PrintLine(1, "<META NAME=" & Chr(34) & "revisit-after" & Chr(34) & " CONTENT=" & Chr(34) & _
            Me.TextBox7.Text.Replace(Chr(34), "&quot;") & " days" & Chr(34) & ">")
        End If

        If (Me.TextBox8.Enabled = True And Not Me.TextBox8.Text = "") Then
            ' The refresh value is written exactly as typed apart from quote escaping.
            PrintLine(1, "<META HTTP-EQUIV=" & Chr(34) & "Refresh" & Chr(34) & " CONTENT=" & Chr(34) & _
            Me.TextBox8.Text.Replace(Chr(34), "&quot;") & Chr(34) & ">")
        End If

        ' The picker has no empty check, so its displayed text is written whenever it is enabled.
        If (Me.DateTimePicker1.Enabled = True) Then
            PrintLine(1, "<META NAME=" & Chr(34) & "expires" & Chr(34) _
            & " CONTENT=" & Chr(34) & Me.DateTimePicker1.Text & Chr(34) & ">")
        End If

        ' SelectedIndex of -1 means nothing is selected. List items are written without quote
        ' escaping.
        If (Me.ListBox1.Enabled = True And Not Me.ListBox1.SelectedIndex = -1) Then
            PrintLine(1, "<META NAME=" & Chr(34) & "distribution" & Chr(34) & " CONTENT=" & Chr(34) & Me.ListBox1.SelectedItem & Chr(34) & ">")
        End If

        If (Me.ListBox2.Enabled = True And Not Me.ListBox2.SelectedIndex = -1) Then
            ' Only the text before the first "(" is kept and then trimmed, so an item "abc (xyz)"
            ' gives "abc".
            Dim str As String = Me.ListBox2.SelectedItem
            Dim char1 As Char
            Dim str2 As String = ""
            Dim intstr1 As Integer

            ' Mid is 1-based, so the loop runs from 1 to the length. If the item has no "(", the
            ' whole item is copied.
            For intstr1 = 1 To str.Length
                char1 = Mid(str, intstr1, 1)
                If Not char1 = "(" Then str2 += char1 Else Exit For
            Next

            PrintLine(1, "<META HTTP-EQUIV=" & Chr(34) & "Content-Language" & Chr(34) & " CONTENT=" & Chr(34) & str2.Trim & Chr(34) & ">")
        End If

        If (Me.ListBox3.Enabled = True And Not Me.ListBox3.SelectedIndex = -1) Then
            PrintLine(1, "<META NAME=" & Chr(34) & "robots" & Chr(34) & " CONTENT=" & Chr(34) & Me.ListBox3.SelectedItem & Chr(34) & ">")
        End If

        If (Me.ListBox4.Enabled = True And Not Me.ListBox4.SelectedIndex = -1) Then
            PrintLine(1, "<META NAME=" & Chr(34) & "rating" & Chr(34) & " CONTENT=" & Chr(34) & Me.ListBox4.SelectedItem & Chr(34) & ">")
        End If

        ' These closing lines are written on every run, whatever the user selected.
        PrintLine(1, "<META HTTP-EQUIV=" & Chr(34) & "Content-Type" & Chr(34) & " CONTENT=" & Chr(34) & _
        "text/html; charset=iso-8859-1" & Chr(34) & ">")
        PrintLine(1, "<META HTTP-EQUIV=" & Chr(34) & "Window-target" & Chr(34) & " CONTENT=" & Chr(34) & "_top" & Chr(34) & ">")
        PrintLine(1, "<META NAME=" & Chr(34) & "no-email-collection" & Chr(34) & " VALUE=" & Chr(34) & "www.unspam.com/noemailcollection" & Chr(34) & ">")
        ' The file is closed before Process.Start so its contents are complete when it is opened.
        FileClose(1)
        Cursor.Current = Cursors.Default

        MessageBox.Show("All the selected Meta Tags are generated successfully.", "Done", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)

        Try
            ' Starting a document path opens it with the program associated with .txt files. A
            ' missing association raises Win32Exception.
            Process.Start(metafile)
        Catch eE As System.ComponentModel.Win32Exception
            MsgBox("Sorry! I cannot run this program.", MsgBoxStyle.Exclamation, "Error")
        Finally
            ' The beep sounds whether or not the file could be opened.
            Beep()
        End Try
        ' The form closes even when opening the file failed, because the file has already been
        ' written.
        Me.Close()

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        generatetags()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' Button2 (No) is the default, so pressing Enter does not close the form.
        If MessageBox.Show("Are you sure you want to close generator wizard?", "Exit", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.Yes Then
            Me.Close()
        End If
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Dim f1 As New MetaWizard
        ' The form is hidden rather than closed. ShowDialog blocks until MetaWizard closes, and
        ' nothing here shows this form again afterwards.
        Me.Hide()
        f1.ShowDialog()
    End Sub
End Class
