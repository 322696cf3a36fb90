' Shows a list of site-submission pages in a list box and loads the selected page in an embedded
' web browser. The list box's selected index picks a fixed address in WhatEngine, which hands it
' to the browser. On Load, InitializeStatusBar builds a two-panel status bar with a 0 to 100
' progress bar and opens a default page. From then on, the browser's progress events drive that
' bar. Closing the form only hides it, so the same instance keeps its page and status bar and can
' be shown again.
Option Strict On
Option Explicit On 
Imports System.IO, System.Text.RegularExpressions

Public Class Submit
    Public submission As Boolean = False
    ''' <summary>
    ''' The instance exists from construction, but its panels and progress range are set only in
    ''' InitializeStatusBar on Load. AxWebBrowser1_ProgressChange relies on that 0 to 100 range.
    ''' </summary>
    Public StatusBar As New ProgressStatus

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    '-------------------------------------------- Initialize The Status Bar Function --------------------------------------
    '------------------------------------------------------------------------------------------------------------------------


    Private Sub InitializeStatusBar()

        'Initialize Status Bar And Assign Its Location In The Form. 
        'Create Two panels. One For Posting Status And Two for displaying progress
        'Set The Progress Bar Properties.

        Dim panel1 = New StatusBarPanel, panel2 = New StatusBarPanel


        ' The first panel has a fixed width of 100 and shows a text status. The second panel uses
        ' Spring, so it takes whatever width is left as the form is resized.
        panel1.Text = "Ready"
        panel1.Width = 100
        panel2.AutoSize = StatusBarPanelAutoSize.Spring

        With StatusBar
            .Panels.Add(panel1)                                     ' Add the Panel1 to the Status Bar.
            .Panels.Add(panel2)                                    ' Add the Panel2 to the Status Bar.
            .ShowPanels = True                                      ' Initialize "Show Panels" To True.
            .setProgressBar = 1
            ' This range matches the percentage computed in AxWebBrowser1_ProgressChange, which is
            ' capped at 100 so that Value never goes past Maximum.
            .progressBar.Minimum = 0                            ' Set Min. Value Of Status Bar To 0.
            .progressBar.Maximum = 100                            ' Set Max. Value Of Status Bar To 100.
        End With

        ' The status bar becomes visible only once it joins the form's controls here. Closing only
        ' hides the form, so Load runs once and the panels are not added a second time.
        Me.Controls.Add(StatusBar)

            'Go To Link.
            AxWebBrowser1.Navigate("http://www.uwad.com/search/addurl.htm")


    End Sub

    ''' <summary>
    ''' Pressing F1 while the list box has focus raises HelpRequested, which shows a fixed
    ''' explanation in an information box.
    ''' </summary>
    Private Sub ListBox1_HelpRequested(ByVal sender As Object, ByVal hlpevent As System.Windows.Forms.HelpEventArgs) Handles ListBox1.HelpRequested
        MessageBox.Show("A search engine is a program that searches through some dataset. In the context of the Web, the word search engine is most often used for search forms that search through databases of HTML documents gathered by a robot.", "Search Engine", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    '-------------------------------------------- What Site Function ------------------------------
    '----------------------------------------------------------------------------------------------

    Private Sub WhatEngine(ByVal id As Integer)
        ' The address starts as Nothing. An id with no matching case, such as -1 after the
        ' selection is cleared, reaches Navigate still as Nothing.
        Dim lnk As String = Nothing
        ' Each id is a list box position, so the order of the items in ListBox1 must match these
        ' cases. For example, the third item gives index 2 and loads the case 2 page. The comment
        ' markers group general directories as 0 to 65, search engines as 66 and 67, and others as
        ' 68 to 77.
        Select Case id
            '-------------------- General start ---------------------
            Case 0 : lnk = "http://search.ezilon.com/na_url_submission.htm"
            Case 1 : lnk = "http://www.linksgiving.com/add_your_site.htm"
            Case 2 : lnk = "http://www.0pn.com/wm2.php"
            Case 3 : lnk = "http://www.a1directorysearch.com/cgi-bin/dir/add.cgi"
            Case 4 : lnk = "https://www.ajdee.com/cgi-bin/LinksSQL/add.cgi"
            Case 5 : lnk = "http://www.allofmaine.com/links/cgi-bin/addnew3.cgi"
            Case 6 : lnk = "http://www.blackbusinessplanet.com/blacksites/add.php?sid=0"
            Case 7 : lnk = "https://secure.whatuseek.com/col.whatuseek.com/cgi-bin/colsub.cgi?item__code=Standard+Submit"
            Case 8 : lnk = "http://www.claymont.com/login/register.asp"
            Case 9 : lnk = "http://www.clearleadinc.com/search/search.php/action::add_url_form/"
            Case 10 : lnk = "http://www.clickey.com/signup.shtml"
            Case 11 : lnk = "http://www.ct-info.com/dir/addsite.asp"
            ' Case 77 uses the same address that InitializeStatusBar opens on Load, so picking it
            ' reloads the default page.
            Case 12 : lnk = "http://www.delawarewebsites.com/old/old/"
            Case 13 : lnk = "http://www.dirspace.com/suggest.php"
            Case 14 : lnk = "http://www.dukersearch.com/cgi-bin/links/add.cgi"
            Case 15 : lnk = "http://www.embassyworld.com/dev/template1.php"
            Case 16 : lnk = "http://findmaine.com/add_url.html"
            Case 17 : lnk = "http://www.galaxy.com/info/submit/"
            Case 18 : lnk = "http://gnecomputing.com/directory/submit.htm"
            Case 19 : lnk = "http://www.goguides.org/easysubmit.html"
            Case 20 : lnk = "http://www.hedir.com/"
            Case 21 : lnk = "http://homepageseek.com/business2a.htm"
            Case 22 : lnk = "http://www.homerweb.com/submit_site.html"
            Case 23 : lnk = "http://www.hotlaunch.com/addurl.asp"
            Case 24 : lnk = "http://www.hotlaunch.com/addurl.asp"
            Case 25 : lnk = "http://www.hotvsnot.com/addurl/info/"
            Case 26 : lnk = "http://www.infozona.com/addasite1.htm"
            Case 27 : lnk = "http://dir.jayde.com/cgi-bin/submit.cgi"
            Case 28 : lnk = "http://www.joeant.com/suggest.html"
            Case 29 : lnk = "http://www.kawt.com/submit_your_site.html"
            Case 30 : lnk = "http://www.knowledge-finder.com/add-url.html"
            Case 31 : lnk = "http://www.listingsus.com/common/links/index.asp?cat="
            Case 32 : lnk = "http://www.mainesearch.net/searchme/request.cgi"
            Case 33 : lnk = "http://home.searchfeed.com/rd/inside2.jsp?type=ADVERTISE&jsp=BecomeAdvertiser.jsp"
            Case 34 : lnk = "http://www.unionlighting.com/metronjadd.html"
            Case 35 : lnk = "http://stlouis.metropark.com/cgi/add.cgi"
            Case 36 : lnk = "http://search.montanaweb.com/addinfo.mtw"
            Case 37 : lnk = "http://www.my-searchengine.net/add-url.asp"
            Case 38 : lnk = "http://www.netzoning.com/suggestsite.shtml"
            Case 39 : lnk = "http://www.objectssearch.com/addurl.jsp"
            Case 40 : lnk = "http://www.ohanaonline.com/suggestsite.shtml"
            Case 41 : lnk = "http://www.ohiobiz.com/listings.htm"
            Case 42 : lnk = "http://onebigdirectory.com/index.php?&t=addurl"
            Case 43 : lnk = "http://dmoz.org/add.html"
            Case 44 : lnk = "http://www.opengrid.org/directory/addsite.htm"
            Case 45 : lnk = "http://www.pegasus-searching.com/submission.html"
            Case 46 : lnk = "http://www.playcity.com/linksaddedit.asp"
            Case 47 : lnk = "http://www.reallybigsearch.com/1submission.php"
            Case 48 : lnk = "http://www.rolist.com/company/register.cfm"
            Case 49 : lnk = "http://www.searchhippo.com/addlink.php"
            Case 50 : lnk = "http://www.searchsd.com/addrec5.cgi"
            Case 51 : lnk = "http://www.searchturtle.com/add_url.html"
            Case 52 : lnk = "http://www.seekpick.com/cgi-bin/links/addlink.cgi?action=metaform&category="
            Case 53 : lnk = "http://www.sertchy.com/add.php?sid=0"
            Case 54 : lnk = "http://www.shazee.com/add/"
            Case 55 : lnk = "http://www.sightquest.com/how-to-submit.htm"
            Case 56 : lnk = "http://www.surfgopher.com/add.cgi"
            Case 57 : lnk = "http://surfjunkie.searchking.com/bin/add_url.cgi?Category="
            Case 58 : lnk = "http://www.abcdefghijklmnopqrstuvwxyzinfo.com/signup.php"
            Case 59 : lnk = "http://www.tygo.com/smart/"
            Case 60 : lnk = "http://www.uquick.com/add.php"
            Case 61 : lnk = "http://www.virgils.biz/virgils/submit.asp"
            Case 62 : lnk = "http://www.webcactus.com/submit-site.htm"
            Case 63 : lnk = "http://www.websavvy.cc/add.php"
            Case 64 : lnk = "http://www.worldwideweb-x.com/centralSubmit.html"
            Case 65 : lnk = "http://www.wisenut.com/submit.html"
            '-------------- general end ------------------------
            '----- Search Engine start----------
            Case 66 : lnk = "http://www.google.com/addurl.html"
            Case 67 : lnk = "http://search.msn.com/docs/submit.aspx?FORM=WSDD"
            '----- Search End ----------------
            '---------Others Start -----------
            Case 68 : lnk = "http://linkcentre.com/addurl.php"
            Case 69 : lnk = "http://www.infotiger.com/addurl.html"
            Case 70 : lnk = "http://www.netsearch.org/addurl.html"
            Case 71 : lnk = "http://www.exactseek.com/add.html"
            Case 72 : lnk = "http://www.nationaldirectory.com/addurl/"
            Case 73 : lnk = "http://pages.alexa.com/help/webmasters/index.html#crawl_site"
            Case 74 : lnk = "http://www.splatsearch.com/submit.html"
            Case 75 : lnk = "http://www.scrubtheweb.com/addurl.html"
            Case 76 : lnk = "http://submit.search.yahoo.com/free/request"
            Case 77 : lnk = "http://www.uwad.com/search/addurl.htm"
            '----Others End ---------

        End Select
        ' Every case ends here, so adding a site means adding both a case and a list item at the
        ' same position.
        AxWebBrowser1.Navigate(lnk)
    End Sub

    ''' <summary>
    ''' SelectedIndexChanged also fires when the selection is changed from code, and the index
    ''' passed on can be -1 when nothing is selected.
    ''' </summary>
    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged
        WhatEngine(ListBox1.SelectedIndex)
    End Sub


    Private Sub AxWebBrowser1_ProgressChange(ByVal sender As Object, ByVal e As AxSHDocVw.DWebBrowserEvents2_ProgressChangeEvent) Handles AxWebBrowser1.ProgressChange
        ' A zero progressMax is skipped because 0 / 0 gives NaN, and CInt(NaN) would throw. A
        ' negative progress value is also skipped, so the bar keeps its last value.
        If e.progressMax > 0 AndAlso e.progress >= 0 Then
            ' The / operator gives a Double before the multiply, so there is no integer
            ' truncation. For example, 512 of 2048 gives 0.25 * 100 = 25. If progress runs ahead
            ' of the maximum, say 3000 of 2000, the result of 150 is capped at 100, which keeps
            ' Value inside the bar's range. CInt rounds halves to even, so 12.5 becomes 12.
            StatusBar.progressBar.Value = Math.Min(CInt(e.progress / e.progressMax * 100), 100)
        End If
    End Sub


    ''' <summary>
    ''' Status bar setup and the first navigation both wait for Load, after InitializeComponent has
    ''' created AxWebBrowser1 and ListBox1.
    ''' </summary>
    Private Sub Submit_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        InitializeStatusBar()
    End Sub

    ''' <summary>
    ''' Setting Cancel stops the close, and Hide makes the form invisible instead of disposing it.
    ''' The browser page, the list selection and the progress bar all survive until the form is
    ''' shown again. As a result, a user close never frees this instance; its owner or the
    ''' application's exit has to do that.
    ''' </summary>
    Private Sub Submit_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        e.Cancel = True
        Me.Hide()
    End Sub
End Class
