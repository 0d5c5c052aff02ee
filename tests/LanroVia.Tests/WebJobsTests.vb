Imports System.Net

''' <summary>
''' Each test routes requests through the local server that UseWeb starts, so every address below is
''' served from the test's own sites folder. Most tests also start from a fresh store.
''' </summary>
Public Class WebJobsTests
    <Fact>
    Public Sub KeywordDensityCountsTypedKeywordsInTypedOrFetchedText()
        NewStore()
        UseWeb()
        Using f As New Form1
            f.Show()
            ' Three lines with one repeated; the grid is expected to hold two rows, so a repeated
            ' keyword gives a single row.
            f.MemoEdit1.Text = "seo tools" & vbLf & "density" & vbLf & "seo tools"
            ' The key event is raised by reflection, as typing would raise it; setting Text alone
            ' is not what the grid is refreshed from here.
            KeyUp(f.MemoEdit1, Keys.Enter)
            Assert.Equal(2, f.GridView1.RowCount)

            f.MemoEdit2.Text = "Free seo tools:" & vbCrLf & "keyword density, density and more seo tools"
            KeyUp(f.MemoEdit2, Keys.Space)
            Dim seo As CKeyword = f.GridView1.GetRow(0)
            Assert.Equal(2, seo.occurrencies)
            ' "seo tools" has two words and occurs twice in a 10-word text: 2 occurrences × 2
            ' words × 100 / 10 words = 40.
            Assert.Equal(2 * 2 * 100 / 10, seo.density)
            Assert.Equal("10", f.lbWords.Text)

            ' SimpleButton1 clears the text, and the word count label follows it back to 0.
            f.SimpleButton1.PerformClick()
            Assert.Equal("", f.MemoEdit2.Text)
            Assert.Equal("0", f.lbWords.Text)

            ' An address without a scheme is accepted; Enter fetches the page into MemoEdit2 with
            ' its markup removed.
            f.txtURL.Text = "www.seotools.example/density.html"
            KeyUp(f.txtURL, Keys.Enter)
            Assert.Contains("Keyword density checker", f.MemoEdit2.Text)
            Assert.DoesNotContain("<p>", f.MemoEdit2.Text)
            ' Row 1 is "density", which the fetched page holds more than three times.
            Assert.True(CType(f.GridView1.GetRow(1), CKeyword).occurrencies > 3)

            f.SimpleButton1.PerformClick()
            ' The https address goes through PlainForSecure, which asks for the same page over
            ' plain HTTP, so the same text arrives.
            f.txtURL.Text = "https://www.seotools.example/density.html"
            KeyUp(f.txtURL, Keys.Enter)
            Assert.Contains("Keyword density checker", f.MemoEdit2.Text)
        End Using
    End Sub

    <Fact>
    Public Sub PageAnalysisListsTheWordsOfAPageMostFrequentFirst()
        NewStore()
        UseWeb()
        Using main As New frmMain
            main.Show()
            ' Reading happens in the background, so the test waits for the progress bar to reach
            ' 100 and the grid to fill.
            main.OpenAnalisys("www.seotools.example/density.html")
            Dim f As frmAnaliseHTML = main.MdiChildren.OfType(Of frmAnaliseHTML).Single()
            WaitFor(Function() f.pb1.Position = 100 AndAlso f.GridView1.RowCount > 0)
            Dim words = Enumerable.Range(0, f.GridView1.RowCount).Select(Function(i) CType(f.GridView1.GetRow(i), WordStats)).ToList()
            Assert.Equal("keyword", words(0).Word)
            ' The counts must equal their own descending sort, so they never rise going down the
            ' grid.
            Assert.Equal(words.OrderByDescending(Function(w) w.Count).Select(Function(w) w.Count), words.Select(Function(w) w.Count))
            ' The analyser is kept in a private field; its title and head values are compared in
            ' lower case.
            Dim analiser As PageAnaliser = FieldOf(f, "stats")
            Assert.Equal("keyword density checker", analiser.PageTitle)
            Assert.Equal("keyword density, seo tools", analiser.headKeys)
            Assert.Equal("count how often each keyword appears in a text", analiser.headDesc)

            f.txtURL.Text = "https://www.seotools.example/"
            f.SimpleButton1.PerformClick()
            ' Both conditions are needed: the background worker must be done and the button
            ' enabled again before the status is read.
            WaitFor(Function() Not analiser.wOP.proc.bgWork.IsBusy AndAlso f.SimpleButton1.Enabled)
            Assert.Equal(OperationStatus.Readed, analiser.wOP.status)
            Assert.Equal("seo tools - free search engine optimization tools", analiser.PageTitle)

            ' A host the server does not serve leaves the operation in ErrorReading.
            f.txtURL.Text = "www.nowhere.example"
            f.SimpleButton1.PerformClick()
            WaitFor(Function() Not analiser.wOP.proc.bgWork.IsBusy AndAlso f.SimpleButton1.Enabled)
            Assert.Equal(OperationStatus.ErrorReading, analiser.wOP.status)
        End Using
    End Sub

    <Fact>
    Public Sub CloakingCheckComparesThePageSeenByABrowserAndByGooglebot()
        NewStore()
        UseWeb()
        Using f As New Cloaking, user As New User
            f.Show()
            ' Every check ends in a message box that the User records and answers. The four sites
            ' give, in order: no cloaking, a size difference, possible cloaking and a read error.
            For Each site As String In {"www.seotools.example", "https://www.cloaked.example/Offers.html", "www.cloaked.example", "www.nowhere.example"}
                f.txtURL.Text = site
                f.SimpleButton1.PerformClick()
                If site.EndsWith("Offers.html") Then Assert.StartsWith("Paris, Vienna and Prague.</p>", f.MemoEdit1.Text)
                If site = "www.cloaked.example" Then Assert.Contains("seo tools seo tools", f.MemoEdit1.Text)
            Next
            Assert.Equal("Error reading the web page, please check the URL and ensure that the website is running.", f.MemoEdit1.Text)
            ' Exactly one message per site; the User answers each with the default OK, so each
            ' click returns.
            Assert.Equal(4, user.Messages.Count)
            Assert.Equal("No Cloaking", user.Messages(0))
            Assert.StartsWith("The webpages differs of 19 Bytes", user.Messages(1))
            Assert.StartsWith("Possible Cloaking", user.Messages(2))
            Assert.Equal("Error reading web page", user.Messages(3))
        End Using
    End Sub

    <Fact>
    Public Sub HtmlReaderGivesTheTagsAndLinksOfAPage()
        ' No store is needed: HTMLReader reads on its own, and isReaded is polled until the page
        ' is in.
        UseWeb()
        Dim reader As New HTMLReader
        reader.Start("http://www.seotools.example")
        WaitFor(Function() reader.isReaded)
        Assert.Equal("<title>SEO Tools - free search engine optimization tools</title>", reader.TITLE)
        Assert.StartsWith("<body>", reader.BODY)
        Assert.EndsWith("</body>", reader.BODY)
        ' LINKS gives absolute addresses in page order, external hosts included.
        Assert.Equal({"http://www.seotools.example/density.html", "http://www.seotools.example/rank.html", "http://www.rankguide.example/"}, reader.LINKS.Cast(Of String)())
        ' GetTagsByName searches only the text it is given, here the body.
        Assert.Equal(3, reader.GetTagsByName("li", reader.BODY).Count)

        Dim page As New HTMLReader
        page.Start("http://www.seotools.example/density.html")
        WaitFor(Function() page.isReaded)
        Assert.Equal({"http://www.seotools.example/", "http://www.seotools.example/index.html", "https://www.seoblog.example/"}, page.LINKS.Cast(Of String)())
    End Sub

    <Fact>
    Public Sub PageRankIsReadOncePerHost()
        NewStore()
        UseWeb()
        Dim site As New SiteInfo
        site.SiteName = "http://www.seotools.example/density.html"
        ' CheckPageRank works asynchronously and stores the rank in GlobalRanks under the bare
        ' host, without scheme or path.
        site.CheckPageRank()
        WaitFor(Function() Utilities.GlobalRanks.ContainsKey("www.seotools.example"))
        Assert.Equal(4, site.PageRank)

        ' The cached value is changed to 9 so that a second read of the same host would show by
        ' overwriting it.
        Utilities.GlobalRanks("www.seotools.example") = 9
        Dim again As New SiteInfo
        again.SiteName = "www.seotools.example"
        again.CheckPageRank()
        WaitFor(Function() again.proc.Status = WebProcessStatus.DataReady)
        ' Pump lets any handlers queued after DataReady run before the cache is checked; the 9
        ' remaining shows the host was not written again.
        Pump()
        Assert.Equal(9, Utilities.GlobalRanks("www.seotools.example"))
    End Sub

    <Fact>
    Public Sub SerpCrawlerListsTheGoogleResultsOfAKeyword()
        NewStore()
        UseWeb()
        Using f As New SERPCrawler, user As New User
            f.Show()
            f.lblKey.Text = "seo tools"
            f.Button1.PerformClick()
            ' The crawler reports its end with a message box whose text is "finito".
            WaitFor(Function() user.Messages.Contains("finito"))
            ' Results are listed by host, and a host appears once for each result it has.
            Assert.Equal({"www.seotools.example", "www.rankguide.example", "www.seoblog.example", "www.seotools.example", "www.seotools.example"},
                         f.lbGoogle.Items.Cast(Of SiteInfo).Select(Function(s) s.SiteName))
            ' A thousand results take pages of a hundred: the second page was asked for, and was empty.
            Assert.Contains("start=100", CType(FieldOf(f, "collector"), SERPCollector).wOP.proc.URL)

            f.lblKey.Text = "web hosting"
            f.Button1.PerformClick()
            WaitFor(Function() user.Messages.Count = 2)
            Assert.Equal("www.hostingplus.example", CType(f.lbGoogle.Items(0), SiteInfo).SiteName)

            ' The "&" in the keyword must reach the query encoded as %26, or it would split the
            ' query string.
            f.lblKey.Text = "q&a"
            f.Button1.PerformClick()
            WaitFor(Function() user.Messages.Count = 3)
            Assert.Contains("q=q%26a&", CType(FieldOf(f, "collector"), SERPCollector).wOP.proc.URL)
        End Using
    End Sub

    <Fact>
    Public Sub UpdateCheckShowsANewVersionOrSaysTheFeedCannotBeRead()
        NewStore()
        UseWeb()
        Using main As New frmMain, user As New User
            main.Show()
            ' The values are captured inside the answer, because the form closes when its button
            ' is pressed.
            Dim title As String = Nothing, description As String = Nothing, image As Image = Nothing
            user.OnForm(Of newVerForm)(Sub(f)
                                           title = f.Text
                                           description = f.label1.Text
                                           image = f.img1.Image
                                           f.SimpleButton1.PerformClick()
                                       End Sub)
            main.mnuCheckUpdates.PerformClick()
            Assert.Equal("New version 1.1 available!", title)
            Assert.Equal("LanroVia 1.1" & vbCrLf & "- faster rank checks" & vbCrLf & "- paid links export", description)
            Assert.NotNull(image)

            ' A listener is started and stopped only to obtain a port that nothing listens on, so
            ' the update request fails to connect.
            Dim closed As New Sockets.TcpListener(IPAddress.Loopback, 0)
            closed.Start()
            WebRequest.DefaultWebProxy = New WebProxy("127.0.0.1", CType(closed.LocalEndpoint, IPEndPoint).Port)
            closed.Stop()
            main.mnuCheckUpdates.PerformClick()
            Assert.StartsWith("Unable to read the update information", user.Messages.Single())
        End Using
        ' DefaultWebProxy is process-wide, so it is pointed back at the local server for the tests
        ' that follow, which run one at a time.
        UseWeb()
    End Sub
End Class
