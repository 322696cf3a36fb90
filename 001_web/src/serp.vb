' Shows where a website ranks in search results for chosen keywords. A keyword comes from the list
' selection or the text box and goes to dokeyword, which reduces the shared wu address to a bare
' host and loads a ranking page for it in the embedded browser. The functions google1, yahoo1 and
' msn1 fetch a results page themselves, read it line by line and return whether url appears,
' leaving in the shared Rank field how many result entries came before the match. Callers must set
' wu before any keyword is chosen, because dokeyword reads it straight away.
Imports system.net
Imports system.IO
Imports System.Text
Public Class serp
    Inherits System.Windows.Forms.Form
    Dim Universalkey As String
    Dim Keyline As String
    ''' <summary>
    ''' google1 and yahoo1 reset this to 0, while msn1 starts it at 1, and each leaves its count
    ''' here after it returns.
    ''' </summary>
    Dim Rank As Integer
    ''' <summary>
    ''' dokeyword rewrites this in place, so later calls see the host that is already stripped.
    ''' </summary>
    Public wu As String

    ''' <summary>
    ''' Cancelling the close keeps this instance and its fields, so the form can be shown again
    ''' later.
    ''' </summary>
    Private Sub serp_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' Hide the form rather than closing it.
        e.Cancel = True
        Me.Hide()
    End Sub

    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged
        dokeyword(ListBox1.SelectedItem)
    End Sub

    Private Sub dokeyword(ByVal k As String)
        Universalkey = k
        If wu.StartsWith("http://") Then
            wu = wu.Replace("http://", "")
        End If
        If wu.StartsWith("https://") Then
            wu = wu.Replace("https://", "")
        End If
        If wu.StartsWith("www.") Then
            wu = wu.Replace("www.", "")
        End If
        If wu.IndexOf("/") >= 0 Then
            wu = Mid(wu, 1, wu.IndexOf("/"))
        End If
        wu = wu.Trim()

        ' Only the keyword is URL-encoded; the host is appended as it stands.
        AxWebBrowser1.Navigate( _
         "http://www.keyrank.example/keypos.php?terms=" & _
         WebUtility.UrlEncode(k) & "&target=" & wu)
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' engine is the full query address and url is the text to look for. After either error
    ''' message, Exit Function returns the default False.
    ''' </summary>
    Function google1(ByVal engine As String, ByVal url As String) As Boolean
        Dim findFlag As Boolean = False

        'make web object
        Dim w As WebRequest
        Try
            w = WebRequest.Create(engine)
        Catch ex As UriFormatException
            MessageBox.Show("Invalid character in your webiste URL found." + _
            "Please check your URL and try again.", "Bad URL", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Function
        End Try

        'response
        Dim r As WebResponse
        Try
            r = w.GetResponse
        Catch ex As WebException
            MessageBox.Show("Network error!", "Error 101", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Cursor.Current = Cursors.Default
            Exit Function
        End Try

        'get data
        Dim stream As Stream = r.GetResponseStream
        Dim reader As New StreamReader(stream, System.Text.Encoding.ASCII)

        Dim s As String
        ' Only this first line is lowercased, and it is used just for the first loop test. Later
        ' lines are compared exactly as they were read.
        s = LCase(reader.ReadLine)

        If findFlag Then
            findFlag = False
        End If

        Rank = 0

        ' The "</html>" test applies to the line read on the previous pass. Rank grows once per
        ' line that holds the marker, and a line that holds both the marker and url is counted
        ' before the match ends the loop.
        Do While Not InStr(s, "</html>") > 0
            s = reader.ReadLine
            If s Is Nothing Then Exit Do
            If InStr(s, "a class=l href=") > 0 Then
                Rank = Rank + 1
            End If
            If InStr(s, url) > 0 Then
                findFlag = True
                Exit Do
            End If
        Loop
        ' Closing the response frees the connection; the reader is not closed separately.
        r.Close()
        Return findFlag
    End Function

    ''' <summary>
    ''' Follows the same flow as google1, with a different marker for each result line.
    ''' </summary>
    Function yahoo1(ByVal engine As String, ByVal url As String) As Boolean
        Dim findFlag As Boolean = False

        'make web object
        Dim w As WebRequest
        Try
            w = WebRequest.Create(engine)
        Catch ex As UriFormatException
            MessageBox.Show("Invalid character in your webiste URL found." + _
            "Please check your URL and try again.", "Bad URL", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Function
        End Try

        'response
        Dim r As WebResponse
        Try
            r = w.GetResponse
        Catch ex As WebException
            MessageBox.Show("Network error!", "Error 101", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Cursor.Current = Cursors.Default
            Exit Function
        End Try

        'get data
        Dim stream As Stream = r.GetResponseStream
        Dim reader As New StreamReader(stream, System.Text.Encoding.ASCII)

        Dim s As String
        s = LCase(reader.ReadLine)

        If findFlag Then
            findFlag = False
        End If

        Rank = 0

        Do While Not InStr(s, "</html>") > 0
            s = reader.ReadLine
            If s Is Nothing Then Exit Do
            If InStr(s, "<a class=yschttl") > 0 Then
                Rank = Rank + 1
            End If
            If InStr(s, url) > 0 Then
                findFlag = True
                Exit Do
            End If
        Loop
        r.Close()
        Return findFlag
    End Function

    Function msn1(ByVal engine As String, ByVal url As String) As Boolean
        Dim findFlag As Boolean = False
        Dim h3Filed As String
        'make web object
        Dim w As WebRequest
        Try
            w = WebRequest.Create(engine)
        Catch ex As UriFormatException
            MessageBox.Show("Invalid character in your webiste URL found." + _
            "Please check your URL and try again.", "Bad URL", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Function
        End Try

        'response
        Dim r As WebResponse
        Try
            r = w.GetResponse
        Catch ex As WebException
            MessageBox.Show("Network error!", "Error 101", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Cursor.Current = Cursors.Default
            Exit Function
        End Try

        'get data
        Dim stream As Stream = r.GetResponseStream
        Dim reader As New StreamReader(stream, System.Text.Encoding.ASCII)

        Dim s As String
        s = LCase(reader.ReadLine)

        If findFlag Then
            findFlag = False
        End If

        ' Each title that fails to match adds 1, so on a match Rank is the 1-based position of the
        ' matching h3 title.
        Rank = 1
        ' search from <h3> , </h3>

        Do While Not InStr(s, "</html>") > 0
            s = reader.ReadLine
            If s Is Nothing Then Exit Do
            Try
                ' The inner loop ends only through the GoTo, or when Mid or IndexOf throws
                ' ArgumentException because no "<h3>" is left, or no "</h3>" after it. The empty
                ' Catch then moves on to the next line.
                If s.IndexOf("<h3>") >= 0 And s.IndexOf("</h3>") >= 0 Then
                    ' Example: with s = "x<h3>ab</h3>", "<h3>" is at 1 and "</h3>" is at 7. Mid
                    ' starts at 1+5 = 6, which is "a", and takes 7-1-4 = 2 characters, giving
                    ' "ab".
                    Do
10:                     h3Filed = Mid(s, s.IndexOf("<h3>") + 5, s.IndexOf("</h3>", s.IndexOf("<h3>")) - s.IndexOf("<h3>") - 4)
                        If InStr(h3Filed, url) > 0 Then
                            findFlag = True
                            GoTo exitFunction
                        Else
                            Rank = Rank + 1
                            ' A 1-based start of index+2 lands on the "/" of "</h3>". This drops
                            ' its "<", so the next search finds a later tag. The oversized length
                            ' simply returns the rest of the line.
                            s = Mid(s, s.IndexOf("</h3>") + 2, s.Length)
                        End If
                    Loop
                End If
            Catch e As ArgumentException

            End Try
        Loop
' Reached through the GoTo on a match, or after the outer loop ends.
exitFunction:
        r.Close()

        Return findFlag

    End Function

    ''' <summary>
    ''' An empty text box is ignored.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If TextBox1.Text <> "" Then
            dokeyword(TextBox1.Text)
        End If
    End Sub

    Private Sub ListBox1_HelpRequested(ByVal sender As Object, ByVal hlpevent As System.Windows.Forms.HelpEventArgs) Handles ListBox1.HelpRequested
        MessageBox.Show("These are keywords from yuor website. Click a keyword to see if your website is listed in search engines under this keyword.", "Help", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub TextBox1_HelpRequested(ByVal sender As Object, ByVal hlpevent As System.Windows.Forms.HelpEventArgs) Handles TextBox1.HelpRequested
        MessageBox.Show("Enter a keyword, which is not in your website keyword tag, to find out if your website is listed among first 100 sites in search engines.", "Help", MessageBoxButtons.OK)
    End Sub

    ''' <summary>
    ''' The wait cursor is shown while the browser downloads and is restored in DocumentComplete.
    ''' </summary>
    Private Sub AxWebBrowser1_DownloadBegin(ByVal sender As Object, ByVal e As System.EventArgs) Handles AxWebBrowser1.DownloadBegin
        Cursor.Current = Cursors.WaitCursor
    End Sub

    Private Sub AxWebBrowser1_DocumentComplete(ByVal sender As Object, ByVal e As AxSHDocVw.DWebBrowserEvents2_DocumentCompleteEvent) Handles AxWebBrowser1.DocumentComplete
        Cursor.Current = Cursors.Default
    End Sub
End Class
