''' <summary>
''' The main window and the tools it opens (jobs W1, W5, W6, W11).
''' </summary>
Public Class StartTests

    ''' <summary>
    ''' Points the program's web requests at the local server before each test, as the other test
    ''' classes do.
    ''' </summary>
    Public Sub New()
        StandIn.Use()
    End Sub

    <Fact>
    Sub HostProceedCopiesTheLinkSetsDoitsAndHides()
        ' Proceed puts the link on the clipboard, sets doits and hides Host without disposing it.
        Dim host As New Host
        host.Show()
        Raise(host, "Button1_Click")
        Assert.True(host.doits)
        Assert.False(host.Visible)
        Assert.Equal("http://www.jdoqocy.com/click-PUBLISHER_ID-AD_ID", Clipboard.GetText())
        host.Dispose()
    End Sub

    <Fact>
    Sub HostCancelClosesWithDoitsFalse()
        Dim host As New Host
        host.Show()
        ' Cancel leaves doits False and closes the form. A form shown modelessly is disposed on
        ' Close.
        Raise(host, "Button2_Click")
        Assert.False(host.doits)
        Assert.True(host.IsDisposed)
    End Sub

    <Fact>
    Sub WebsiteOpensWithItsCloseButtonWhichClosesIt()
        Dim site As New Website
        site.Show()
        Assert.Equal("Close", site.Button1.Text)
        Assert.True(site.Button1.Visible)
        Raise(site, "Button1_Click")
        Assert.True(site.IsDisposed)
    End Sub

    <Fact>
    Sub KeywordAnalyzerGetsTheAddressAndEachKeyword()
        Dim main As New MainWindow
        main.TextBox1.Text = "http://www.example.com/"
        ' Splitting on commas gives three pieces. Trim removes the spaces, and the blank last
        ' piece is dropped, leaving two keywords.
        main.TextBox2.Text = " seo tools,web design , "
        Raise(main, "Button6_Click")
        ' Button6_Click fills the default instance, so the test reads that instance from My.Forms
        ' and hides it afterwards.
        Dim analyzer As serp = Global.web.My.MyProject.Forms.serp
        Assert.Equal("http://www.example.com/", analyzer.wu)
        Assert.Equal(New String() {"seo tools", "web design"}, analyzer.ListBox1.Items.Cast(Of String)().ToArray())
        Assert.True(analyzer.Visible)
        analyzer.Hide()
        main.Dispose()
    End Sub

    <Theory>
    <InlineData("Button1_Click", "Domain")>
    <InlineData("Button2_Click", "Host")>
    <InlineData("Button3_Click", "Website")>
    <InlineData("Button4_Click", "MetaWizard")>
    <InlineData("Button5_Click", "Submit")>
    Sub EachButtonOpensItsTool(ByVal handler As String, ByVal tool As String)
        Dim main As New MainWindow
        Raise(main, handler)
        ' CallByName fetches the default instance named by tool, the same one the button showed.
        ' Hiding it, not disposing it, keeps it for later tests.
        Dim opened As Form = CType(CallByName(Global.web.My.MyProject.Forms, tool, CallType.Get), Form)
        Assert.True(opened.Visible)
        opened.Hide()
        main.Dispose()
    End Sub

    <Fact>
    Sub UpdateNoticeIsBorderlessAndTopmost()
        ' The notice is only constructed, never shown, to check its border style and TopMost.
        Dim notice As New update
        Assert.Equal(FormBorderStyle.None, notice.FormBorderStyle)
        Assert.True(notice.TopMost)
        notice.Dispose()
    End Sub
End Class
