Imports System.IO
Imports AxSHDocVw

''' <summary>
''' Manual submission, the keyword analyzer and the rank checks (jobs W7, W8, W9), and the status
''' bar that Submit shows.
''' </summary>
Public Class BrowserTests

    ''' <summary>
    ''' Points WebRequest.DefaultWebProxy at the local web services server, which StandIn.Use starts
    ''' only on its first call in the run; each test here then sends the forms' web requests through
    ''' it.
    ''' </summary>
    Public Sub New()
        StandIn.Use()
    End Sub

    <Fact>
    Sub ProgressBarSitsOverItsPanelAndFollowsIt()
        ' The bar covers panel 1, so its left edge is the total width of the panels before it: 120
        ' at first, then 80 once panel 0 narrows. Its top is fixed at 2 and its height follows the
        ' status bar, less 2.
        Dim host As New Form With {.Width = 500}
        Dim bar As New ProgressStatus
        bar.Panels.Add(New StatusBarPanel With {.Width = 120})
        bar.Panels.Add(New StatusBarPanel With {.Width = 200})
        bar.ShowPanels = True
        host.Controls.Add(bar)
        bar.setProgressBar = 1
        Assert.Equal(New Rectangle(120, 2, 200, bar.Height - 2), bar.progressBar.Bounds)
        ' ProgressStatus re-places the bar in OnResize, so the height change on the next line is
        ' what brings the new left edge of 80 into the bounds checked below.
        bar.Panels(0).Width = 80
        bar.Height += 10
        Assert.Equal(New Rectangle(80, 2, 200, bar.Height - 2), bar.progressBar.Bounds)
        host.Dispose()
    End Sub

    <Fact>
    Sub SubmitLoadsReadyAndOpensTheChosenService()
        Dim submission As New Submit
        submission.Show()
        Assert.Equal("Ready", submission.StatusBar.Panels(0).Text)
        Assert.Equal(0, submission.StatusBar.progressBar.Minimum)
        Assert.Equal(100, submission.StatusBar.progressBar.Maximum)
        ' Before any choice, the browser already shows one service's address. Index 66 leads to
        ' another address, and index 77 brings back the first one.
        Assert.Equal("http://www.uwad.com/search/addurl.htm", submission.AxWebBrowser1.LocationURL)
        submission.ListBox1.SelectedIndex = 66
        Assert.Equal("http://www.google.com/addurl.html", submission.AxWebBrowser1.LocationURL)
        submission.ListBox1.SelectedIndex = 77
        Assert.Equal("http://www.uwad.com/search/addurl.htm", submission.AxWebBrowser1.LocationURL)
        ' Calls Control.OnHelpRequested through reflection, as pressing F1 on the list would. The
        ' single message box it opens, captioned Search Engine, is answered OK.
        Dim pressF1 As Action = Sub() GetType(Control).GetMethod("OnHelpRequested", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(submission.ListBox1, New Object() {New HelpEventArgs(Point.Empty)})
        Assert.Equal(New String() {"Search Engine"}, Answering(DialogResult.OK, pressF1))
        ' Close only hides this form and does not dispose it, so the default instance opened from
        ' MainWindow keeps its state.
        submission.Close()
        Assert.False(submission.IsDisposed)
        Assert.False(submission.Visible)
    End Sub

    <Fact>
    Sub ProgressChangeMovesTheBar()
        Dim submission As New Submit
        submission.Show()
        Dim values As New List(Of Integer)
        ' Worked values: 3000 of 12000 gives 25. 13000 of 12000 would be about 108, and the bar
        ' shows 100. A total of 0 gives no ratio, and the bar shows 100. The handler is private,
        ' so Raise calls it by name.
        For Each change As DWebBrowserEvents2_ProgressChangeEvent In {New DWebBrowserEvents2_ProgressChangeEvent(3000, 12000), New DWebBrowserEvents2_ProgressChangeEvent(13000, 12000), New DWebBrowserEvents2_ProgressChangeEvent(50, 0)}
            Raise(submission, "AxWebBrowser1_ProgressChange", change)
            values.Add(submission.StatusBar.progressBar.Value)
        Next
        Assert.Equal(New Integer() {25, 100, 100}, values)
        submission.Dispose()
    End Sub

    <Fact>
    Sub KeywordOpensTheRankingPageForTheBareSite()
        Dim analyzer As New serp
        analyzer.Show()
        ' wu holds the full address, yet the ranking page receives only example.com: the scheme,
        ' the www and the path are all dropped.
        analyzer.wu = "https://www.example.com/shop/index.htm"
        ' TextBox1 is still empty, so this click navigates nowhere and LocationURL stays empty.
        Raise(analyzer, "Button1_Click")
        Assert.Equal("", analyzer.AxWebBrowser1.LocationURL)
        analyzer.TextBox1.Text = "seo tools"
        Raise(analyzer, "Button1_Click")
        ' The space in the keyword becomes a plus in the terms value.
        Assert.Equal("http://www.keyrank.example/keypos.php?terms=seo+tools&target=example.com", analyzer.AxWebBrowser1.LocationURL)
        analyzer.ListBox1.Items.Add("tea")
        ' Picking a keyword in ListBox1 navigates at once, with no click, and uses the same
        ' bare-site rule.
        analyzer.ListBox1.SelectedIndex = 0
        Assert.Equal("http://www.keyrank.example/keypos.php?terms=tea&target=example.com", analyzer.AxWebBrowser1.LocationURL)
        analyzer.Close()
        Assert.False(analyzer.IsDisposed)
    End Sub

    ''' <summary>
    ''' Wraps the lines in a minimal HTML page, writes it to a new temporary file and returns its
    ''' file URI. google1, yahoo1 and msn1 read that URI as a results page.
    ''' </summary>
    Private Shared Function Page(ByVal lines As String) As String
        Dim file As String = Path.GetTempFileName()
        System.IO.File.WriteAllText(file, "<html><body>" & vbLf & lines & vbLf & "</body></html>" & vbLf)
        Return New Uri(file).AbsoluteUri
    End Function

    ''' <summary>
    ''' Serves the results page over HTTP and returns what check finds at its address, three
    ''' times: one more than the connections a host gets at once.
    ''' </summary>
    Private Shared Function ChecksOverHttp(ByVal results As String, ByVal check As Func(Of String, Boolean)) As List(Of Boolean)
        ' FreePort asks the system for an unused loopback port. HttpListener prefixes must end
        ' with a slash.
        Dim address As String = "http://127.0.0.1:" & StandIn.FreePort() & "/"
        Dim listener As New Net.HttpListener
        listener.Prefixes.Add(address)
        listener.Start()
        ' Every request, whatever its path, receives these same bytes from the file that Page
        ' wrote.
        Dim body() As Byte = System.IO.File.ReadAllBytes(New Uri(results).LocalPath)
        ' The loop ends when listener.Close makes GetContext throw. The exception is swallowed,
        ' and as a background thread it cannot keep the process alive.
        Dim serving As New Threading.Thread(Sub()
                                                Try
                                                    While True
                                                        Dim context As Net.HttpListenerContext = listener.GetContext()
                                                        context.Response.OutputStream.Write(body, 0, body.Length)
                                                        context.Response.Close()
                                                    End While
                                                Catch ex As Exception
                                                End Try
                                            End Sub) With {.IsBackground = True}
        serving.Start()
        ' The direct loopback address must not go through the proxy that StandIn.Use set. The
        ' proxy is cleared here, and Finally puts it back and closes the listener, even when check
        ' throws.
        Dim proxy As Net.IWebProxy = Net.WebRequest.DefaultWebProxy
        Net.WebRequest.DefaultWebProxy = Nothing
        Dim found As New List(Of Boolean)
        Try
            ' The three checks run one after another inside Answering, so a message box opened by
            ' any of them is dismissed and the loop goes on.
            Answering(DialogResult.OK, Sub()
                                           For i As Integer = 1 To 3
                                               found.Add(check(address))
                                           Next
                                       End Sub)
            Return found
        Finally
            Net.WebRequest.DefaultWebProxy = proxy
            listener.Close()
        End Try
    End Function

    <Fact>
    Sub Google1FindsAListedUrl()
        ' Two links of the class google1 reads; only the second holds the site, and it carries a
        ' www prefix, so the match must allow text around the name.
        Dim results As String = Page("<a class=l href=http://other.example/>Other</a>" & vbLf & "<a class=l href=http://www.my-site.example/>Mine</a>")
        Assert.True(New serp().google1(results, "my-site.example"))
        Assert.False(New serp().google1(results, "missing.example"))
        Assert.Equal({True, True, True}, ChecksOverHttp(results, Function(address) New serp().google1(address, "my-site.example")))
    End Sub

    <Fact>
    Sub Yahoo1FindsAListedUrl()
        ' Same layout as the google1 page, using the link class that yahoo1 reads.
        Dim results As String = Page("<a class=yschttl href=http://other.example/>Other</a>" & vbLf & "<a class=yschttl href=http://www.my-site.example/>Mine</a>")
        Assert.True(New serp().yahoo1(results, "my-site.example"))
        Assert.False(New serp().yahoo1(results, "missing.example"))
        Assert.Equal({True, True, True}, ChecksOverHttp(results, Function(address) New serp().yahoo1(address, "my-site.example")))
    End Sub

    <Fact>
    Sub Msn1FindsAUrlInAnyHeading()
        ' Both headings share one list item and the site is in the second, so msn1 must look past
        ' the first heading. The last assertion checks a heading with no list item around it.
        Dim results As String = Page("<li><h3><a href=http://other.example/>Other</a></h3><h3><a href=http://www.my-site.example/>Mine</a></h3></li>")
        Assert.True(New serp().msn1(results, "my-site.example"))
        Assert.False(New serp().msn1(results, "missing.example"))
        Assert.Equal({True, True, True}, ChecksOverHttp(results, Function(address) New serp().msn1(address, "my-site.example")))
        Assert.True(New serp().msn1(Page("<h3><a href=http://www.my-site.example/>Mine</a></h3>"), "my-site.example"))
    End Sub

    <Fact>
    Sub MalformedEngineAddressShowsBadUrl()
        Dim found As Boolean = True
        ' The space in the host makes the address unparseable. found starts True, so the assertion
        ' proves that google1 returned False after its one Bad URL box.
        Dim captions As List(Of String) = Answering(DialogResult.OK, Sub() found = New serp().google1("http://bad host:port/", "my-site.example"))
        Assert.Equal(New String() {"Bad URL"}, captions)
        Assert.False(found)
    End Sub
End Class
