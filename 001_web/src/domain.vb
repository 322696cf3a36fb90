' Checks whether a typed domain name is available and offers to send available names on to a
' registrar. When the button is clicked, getit validates the text and queries an HTTP lookup
' service. It scans the HTML reply line by line for keywords, shows the verdict in Label2 and adds
' available names to ListView1. Checking a list item asks for confirmation, then writes a local
' auto-submitting HTML form for that name. It also puts that file's path on the clipboard, sets
' domainreg and hides the form. resetform restores the initial state on load and after rejected
' input.
Option Explicit On 
Imports System.IO
Imports System.net
Imports System.Text
Public Class Domain
    ''' <summary>
    ''' Public so other code can tell whether the user chose to register a name; only godaddy sets
    ''' it True and resetform clears it.
    ''' </summary>
    Public domainreg As Boolean = False

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        getit()

    End Sub

    Private Sub getit()
        Dim myWebReq As WebRequest
        Dim myWebRes As WebResponse
        Dim responseURL As String = Nothing
        Dim rs As StreamReader
        Dim web As Stream
        Dim temp As String

        ' Names over 67 characters, extension included, are rejected before any request is made;
        ' resetform also clears the text box.
        If TextBox1.Text.Length > 67 Then

            MessageBox.Show("You have used more than 67 character in domain name, including extension!", "Bad doman name", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
            resetform()
            Exit Sub
        End If
        ' Only the all-lowercase and all-uppercase forms of the prefix are caught here.
        If InStr(TextBox1.Text, "www.") > 0 Or InStr(TextBox1.Text, "WWW.") > 0 Then


            MessageBox.Show("You have .www in your domain name! Please remove it and try again.", "Bad domain name", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
            resetform()
            Exit Sub
        End If


        ' The trimmed text is appended as is to the query string.
        responseURL = "http://www.checkdomain.com/cgi-bin/checkdomain.pl" & "?domain=" & TextBox1.Text.Trim
        Cursor.Current = Cursors.WaitCursor
        StatusBar1.Panels(0).Text = "Requesting..."
        Try

            myWebReq = WebRequest.Create(responseURL)

            ' A failed request ends here with the form reset, so the code below runs only when a
            ' response exists.
            myWebRes = myWebReq.GetResponse()

        Catch ThisWebException As WebException
            MessageBox.Show(ThisWebException.Message, "Error 101", MessageBoxButtons.OK, MessageBoxIcon.Error)
            resetform()
            Cursor.Current = Cursors.Default
            Exit Sub

        End Try
        ' The button stays disabled until TextChanged re-enables it, either through the ResetText
        ' in the available branch or when the user edits the text.
        Button1.Enabled = False

        web = myWebRes.GetResponseStream()

        rs = New StreamReader(web, Encoding.ASCII)

        ' Each line is upper-cased so the keyword tests below match regardless of the reply's
        ' casing.
        temp = UCase(rs.ReadLine)


        ' The loop stops at the first line holding a keyword, at the closing HTML tag or at end of
        ' stream. The tag is tested first, so a keyword on that same line is not examined.
        ' Keywords are tried in this order, and the first match on a line decides the verdict.
        While (temp.IndexOf("</HTML>") < 0)
            If (InStr(temp, "AVAILABLE") > 0) Then
                Label2.ForeColor = Color.White
                Label2.Font = New Font(Font, FontStyle.Bold)
                Label2.Text = "Congratulations. This domain name is available."
                ' Only available names are added to the list; the other outcomes change only the
                ' label and select the text for correction.
                makealist(TextBox1.Text, "Yes")
                TextBox1.ResetText()
                TextBox1.Focus()
                Exit While
            ElseIf (InStr(temp, "REGISTERED") > 0) Then
                Label2.ForeColor = Color.Yellow
                Label2.Font = New Font(Font, FontStyle.Bold)
                Label2.Text = "Sorry! This domain name has been taken!"
                TextBox1.Focus()
                TextBox1.SelectAll()
                Exit While
            ElseIf (InStr(temp, "DOES NOT EXIST") > 0) Then
                Label2.ForeColor = Color.Yellow
                Label2.Font = New Font(Font, FontStyle.Bold)
                Label2.Text = "Sorry! This domain name does not seem correct!"
                TextBox1.Focus()
                TextBox1.SelectAll()
                Exit While

            ElseIf (InStr(temp, "ERROR") > 0) Then
                Label2.ForeColor = Color.Yellow
                Label2.Font = New Font(Font, FontStyle.Bold)
                Label2.Text = "Sorry! This domain name has an unacceptable character!"
                TextBox1.Focus()
                TextBox1.SelectAll()
                Exit While



            Else
                ' Only this branch reads further, so a reply with no keyword and no closing tag
                ' ends at end of stream with the label unchanged.
                If rs.EndOfStream Then Exit While
                temp = UCase(rs.ReadLine)
            End If
        End While
        myWebRes.Close()
        StatusBar1.Panels(0).Text = "Ready"
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub TextBox1_HelpRequested(ByVal sender As Object, ByVal hlpevent As System.Windows.Forms.HelpEventArgs) Handles TextBox1.HelpRequested
        Dim h As String
        h = "This will be your website's domain name. Please keep the following facts in mind:" + vbCr + vbCr + "1-Size does matter: Domain names can be of any length up to 67 characters." + vbCr + "2- Acceptable characters:A domain name can consist of only alpha-numeric characters and the '-' hyphen." + vbCr + "3-Easy to remember:Try to get a name that's easy to remember and sounds good." + vbCr + "4-Relate to your business:Use keywords which are related to your business industry." + vbCr + "5-Avoid similarities:This means you should avoid choosing domain names that already have similar counterparts online." + vbCr + "6-.com is best:You should always aim for the .com version of a name."

        MessageBox.Show(h, "Domain name rules", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        ' Both conditions must hold: "a.co" (4 characters, one dot) enables the button, while
        ' "abcd" or "a.c" do not.
        If TextBox1.Text.Length >= 4 And InStr(TextBox1.Text, ".") > 0 Then
            Button1.Enabled = True
        Else
            Button1.Enabled = False

        End If
    End Sub

    Private Sub Domain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        resetform()
    End Sub

    ''' <summary>
    ''' Shared by load, validation failures and request errors, so every path back to the idle state
    ''' leaves the button disabled and domainreg cleared.
    ''' </summary>
    Private Sub resetform()
        TextBox1.ResetText()
        Button1.Enabled = False
        Label2.ForeColor = Color.Black
        Label2.Font = New Font(Font, FontStyle.Regular)
        Label2.Text = "Domain name availability"
        StatusBar1.Panels(0).Text = "Ready"
        domainreg = False

    End Sub
    ''' <summary>
    ''' The display settings are reapplied on every call. Ascending sorting keeps the entries in
    ''' alphabetical order by domain text rather than lookup order.
    ''' </summary>
    Private Sub makealist(ByVal dom As String, ByVal rslt As String)

        ListView1.View = View.Details
        ListView1.LabelEdit = True
        ListView1.AllowColumnReorder = True
        ListView1.FullRowSelect = True
        ListView1.GridLines = True
        ListView1.Sorting = SortOrder.Ascending
        Dim objListItem As New ListViewItem(dom)
        ' Names marked "Yes" are shown in blue and get a second column holding that value; any
        ' other value adds only the name column.
        If rslt = "Yes" Then
            objListItem.ForeColor = Color.Blue
            objListItem.SubItems.Add(rslt)

        End If
        ListView1.Items.AddRange(New ListViewItem() {objListItem})

    End Sub

    Private Sub ListView1_HelpRequested(ByVal sender As Object, ByVal hlpevent As System.Windows.Forms.HelpEventArgs) Handles ListView1.HelpRequested
        Dim h As String
        h = "In this area you see all your domain look up results." + vbCr + "If a domain is available, you see it in blue and unavailable domains will be shown in red." + vbCr + "If a domain is available and you would like to register it, just click on it."
        MessageBox.Show(h, "Domain Lookup", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
    End Sub

    Private Sub godaddy(ByVal dm As String)


        ' Nothing happens unless the user confirms with OK.
        If MessageBox.Show("You are being sent to Godaddy.com. #1 in domain name registration! to buy " + UCase(dm), "Godaddy", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1) = DialogResult.OK Then

            domainreg = True
            open_godaddy(dm)
            ' Only the path string goes on the clipboard, not the file contents; open_godaddy must
            ' have written the file first.
            Clipboard.SetDataObject("C:\DATA\godaddy.html")

            Me.Hide()

        End If
    End Sub

    Private Sub ListView1_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles ListView1.ItemCheck

        ' The check mark is cancelled before the dialog appears, so items never stay checked and
        ' checking the same name again repeats the prompt.
        If e.NewValue = CheckState.Checked Then

            Dim cursel As String = ListView1.Items(e.Index).Text

            e.NewValue = CheckState.Unchecked

            godaddy(cursel)

        End If


    End Sub

    Private Sub open_godaddy(ByVal dmname As String)
        ' File number 1 is opened for output, so any earlier file at this path is overwritten; the
        ' folder must already exist, since FileOpen does not create it.
        FileOpen(1, "C:\DATA\godaddy.html", OpenMode.Output)
        PrintLine(1, "<html>")

        PrintLine(1, "<body>")
        PrintLine(1, "<FORM action= http://www.jdoqocy.com/interactive  name= LookupForm  method= get >")
        ' The name is written into the value attribute without quotes or escaping.
        PrintLine(1, "<input type= hidden  name= domainToCheck  size= 30 value=" + dmname + " maxlength= 67 >")
        PrintLine(1, "<input type= hidden  name= checkAvail  value= 1 >")
        PrintLine(1, "<input type= hidden  name= aid  value= AFFILIATE_AID />")
        PrintLine(1, "<input type= hidden  name= pid  value= AFFILIATE_PID />")
        PrintLine(1, "<input type= hidden  name= url  value= http://www.godaddy.com/gdshop/registrar/search.asp?isc=0000000000 />")
        PrintLine(1, "</form>")
        PrintLine(1, "<script type=  text/javascript   language=  JavaScript  >")
        ' The script submits the form as soon as the page loads, so opening the file in a browser
        ' sends the hidden fields without further input.
        PrintLine(1, "document.LookupForm.submit();")
        PrintLine(1, "</script>")
        PrintLine(1, "</body>")
        PrintLine(1, "</html>")

        FileClose(1)

    End Sub



End Class
