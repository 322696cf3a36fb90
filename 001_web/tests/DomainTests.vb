Imports System.IO
Imports System.Net
Imports System.Threading

''' <summary>
''' Domain lookup and the email validation client against the web services stand-in (jobs W4,
''' W10).
''' </summary>
Public Class DomainTests

    ''' <summary>
    ''' Routes the domain lookups and SOAP calls through the local server that StandIn.Use starts
    ''' once. That server works its answers out from the request alone.
    ''' </summary>
    Public Sub New()
        StandIn.Use()
    End Sub

    ''' <summary>
    ''' Shows a fresh Domain form, types the name and runs the look-up handler by name. The form is
    ''' returned still open, so each test reads its labels and closes it.
    ''' </summary>
    Private Shared Function Search(ByVal name As String) As Domain
        Dim lookup As New Domain
        lookup.Show()
        lookup.TextBox1.Text = name
        Raise(lookup, "Button1_Click")
        Return lookup
    End Function

    <Fact>
    Sub FreeNameIsReportedAndListedInBlue()
        ' The server answers AVAILABLE for a known ending that is not in registered.txt. The form
        ' then lists the name in blue, with Yes in its second column.
        Dim lookup As Domain = Search("my-free-site.com")
        Assert.Equal("Congratulations. This domain name is available.", lookup.Label2.Text)
        Dim listed As ListViewItem = lookup.ListView1.Items(0)
        Assert.Equal("my-free-site.com", listed.Text)
        Assert.Equal(Color.Blue, listed.ForeColor)
        Assert.Equal("Yes", listed.SubItems(1).Text)
        lookup.Close()
    End Sub

    <Fact>
    Sub RegisteredNameIsTakenAndNotListed()
        ' Passes only while registered.txt beside the server holds example.com. A taken name is
        ' reported but never added to ListView1.
        Dim lookup As Domain = Search("example.com")
        Assert.Equal("Sorry! This domain name has been taken!", lookup.Label2.Text)
        Assert.Empty(lookup.ListView1.Items)
        lookup.Close()
    End Sub

    <Fact>
    Sub UnknownEndingAndBadCharacterAreReported()
        ' zzz is not among the server's known endings, so it answers DOES NOT EXIST. The
        ' underscore in the next name fails the server's character rule and gives ERROR.
        Dim lookup As Domain = Search("my-site.zzz")
        Assert.Equal("Sorry! This domain name does not seem correct!", lookup.Label2.Text)
        lookup.TextBox1.Text = "my_site.com"
        Raise(lookup, "Button1_Click")
        Assert.Equal("Sorry! This domain name has an unacceptable character!", lookup.Label2.Text)
        lookup.Close()
    End Sub

    ''' <summary>
    ''' Both names are refused by the form itself, each with exactly one message box, and the text
    ''' box is cleared: a leading www, and a first label of 66 characters.
    ''' </summary>
    <Theory>
    <InlineData("www.my-site.com", "Bad domain name")>
    <InlineData("a123456789b123456789c123456789d123456789e123456789f123456789g12345.com", "Bad doman name")>
    Sub BadNamesAreRefusedBeforeAnyRequest(ByVal name As String, ByVal caption As String)
        Dim lookup As Domain = Nothing
        Dim captions As List(Of String) = Answering(DialogResult.OK, Sub() lookup = Search(name))
        Assert.Equal(New String() {caption}, captions)
        Assert.Equal("", lookup.TextBox1.Text)
        lookup.Close()
    End Sub

    <Fact>
    Sub LookUpIsEnabledForFourCharactersWithADot()
        Dim lookup As New Domain
        lookup.Show()
        Dim enabled As New List(Of Boolean)
        ' ab.c, four characters including a dot, enables the button. a.c has only three characters
        ' and abcd has no dot.
        For Each name As String In {"a.c", "ab.c", "abcd"}
            lookup.TextBox1.Text = name
            enabled.Add(lookup.Button1.Enabled)
        Next
        Assert.Equal(New Boolean() {False, True, False}, enabled)
        lookup.Close()
    End Sub

    <Fact>
    Sub NetworkFailureShowsError101AndResetsTheForm()
        ' Sends requests to a proxy at loopback port 9, where nothing is expected to listen. The
        ' failure shows Error 101 and resets the label and text box. Constructors that call
        ' StandIn.Use set the proxy back.
        WebRequest.DefaultWebProxy = New WebProxy("http://127.0.0.1:9")
        Dim lookup As Domain = Nothing
        Dim captions As List(Of String) = Answering(DialogResult.OK, Sub() lookup = Search("my-free-site.com"))
        Assert.Equal(New String() {"Error 101"}, captions)
        Assert.Equal("Domain name availability", lookup.Label2.Text)
        Assert.Equal("", lookup.TextBox1.Text)
        lookup.Close()
    End Sub

    <Fact>
    Sub CheckingAListedNameWritesTheRegistrarFormAndHides()
        Dim lookup As Domain = Search("my-new-shop.com")
        ' Checking the listed item shows one message box, writes the registrar page with the name
        ' in a value attribute, puts that file's path on the clipboard, sets domainreg and hides
        ' the form.
        Dim captions As List(Of String) = Answering(DialogResult.OK, Sub() lookup.ListView1.Items(0).Checked = True)
        Assert.Equal(New String() {"Godaddy"}, captions)
        Assert.Contains("value=my-new-shop.com ", File.ReadAllText("C:\DATA\godaddy.html"))
        Assert.Equal("C:\DATA\godaddy.html", Clipboard.GetText())
        Assert.True(lookup.domainreg)
        Assert.False(lookup.Visible)
        lookup.Close()
    End Sub

    <Fact>
    Sub IsValidEmailJudgesTheAddress()
        ' The server judges only the form of the address, so a missing at sign is enough for
        ' False.
        Dim service As New email.ValidateEmail
        Assert.True(service.IsValidEmail("someone@example.com"))
        Assert.False(service.IsValidEmail("someone.example.com"))
    End Sub

    <Fact>
    Sub VaidateEmailAccountReturnsTheResultFields()
        ' The server fills MailServer with the text after the at sign, and gives Status and Result
        ' the same verdict.
        Dim result As email.EmailResult = New email.ValidateEmail().VaidateEmailAccount("someone@example.com")
        Assert.Equal("someone@example.com", result.Email)
        Assert.Equal("Valid", result.Result)
        Assert.Equal("Valid", result.Status)
        Assert.Equal("example.com", result.MailServer)
    End Sub

    <Fact>
    Sub IsValidEmailAsyncRaisesCompletedWithTheResult()
        Dim service As New email.ValidateEmail
        ' The async call completes on another thread, so the test waits up to ten seconds. A
        ' Boolean? that starts as Nothing tells a completed False apart from no callback.
        Dim done As New ManualResetEvent(False)
        Dim answer As Boolean? = Nothing
        AddHandler service.IsValidEmailCompleted, Sub(sender, e)
                                                      answer = e.Result
                                                      done.Set()
                                                  End Sub
        service.IsValidEmailAsync("no at sign")
        Assert.True(done.WaitOne(10000))
        Assert.False(answer)
    End Sub
End Class
