''' <summary>
''' Main window: one button for each tool. Each tool opens through its default instance, so the
''' forms that hide when closed keep their state.
''' </summary>
Public Class MainWindow

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        My.Forms.Domain.Show()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        My.Forms.Host.Show()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        My.Forms.Website.Show()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        My.Forms.MetaWizard.Show()
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        My.Forms.Submit.Show()
    End Sub

    ''' <summary>
    ''' Hands the website address and the comma separated keywords to the keyword analyzer.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        My.Forms.serp.wu = TextBox1.Text
        My.Forms.serp.ListBox1.Items.Clear()
        For Each keyword As String In TextBox2.Text.Split(","c)
            If keyword.Trim() <> "" Then
                My.Forms.serp.ListBox1.Items.Add(keyword.Trim())
            End If
        Next
        My.Forms.serp.Show()
    End Sub
End Class
