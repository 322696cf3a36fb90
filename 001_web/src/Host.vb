' Shows hosting-plan information and offers two exits: copy a fixed string to the clipboard and
' hide, or close the form. The public doits flag records that choice. Button1 sets it to True
' before hiding, while Button2 and the Load handler clear it. Because it is public, the flag can
' still be read after the form hides.
Option Strict On
Option Explicit On 

Public Class Host
    Inherits System.Windows.Forms.Form

    Public Dname, Tname As String
    Public doits As Boolean = False

    Private Sub RichTextBox1_HelpRequested(ByVal sender As Object, ByVal hlpevent As System.Windows.Forms.HelpEventArgs) Handles RichTextBox1.HelpRequested

        MessageBox.Show("Here you see some information about hosting plan.", "Host", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Clipboard.SetDataObject("http://www.jdoqocy.com/click-PUBLISHER_ID-AD_ID")

        doits = True
        ' Hiding rather than closing keeps this instance alive, so doits stays True and can be
        ' read afterwards.
        Me.Hide()

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        If doits = True Then
            doits = False
        End If
        Me.Close()
    End Sub

    Private Sub Host_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Clears any earlier choice so the flag starts False when the form loads.
        If doits = True Then
            doits = False
        End If

    End Sub

    Private Sub PictureBox1_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs)

        MessageBox.Show("If you are not sure about availability of your domain name, close this window and run domain lookup option!", "Domain availability", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)

    End Sub
End Class
