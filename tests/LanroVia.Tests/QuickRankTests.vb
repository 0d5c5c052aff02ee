
''' <summary>
''' Runs the quick-rank dialog from the main menu and one collector on its own. The dialog's handler
''' is set before the menu click that opens it. Each click with input missing adds one message, and
''' the valid click opens a progress window whose grid rows are collectors, one per site, keyword
''' and engine. After Restart the dialog shows the values last used, and the search-query dialog
''' shows a query for each of the three engines. The collector test stops a run from its progress
''' event and runs it again with StartSingle.
''' </summary>
Public Class QuickRankTests
    <Fact>
    Public Sub QuickRankChecksItsInputRemembersItAndRanksEachSiteOnEachEngine()
        NewStore()
        UseWeb()
        NewUser()
        Using main As New frmMain, user As New User
            main.Show()
            user.OnForm(Of frmQuickRank)(
                Sub(q)
                    q.txtSites.Text = ""
                    q.SimpleButton1.PerformClick()
                    q.txtSites.Text = "www.seotools.example" & vbLf & "www.hostingplus.example"
                    q.txtKeys.Text = ""
                    q.SimpleButton1.PerformClick()
                    q.txtKeys.Text = "seo tools,keyword density"
                    q.ck1.Checked = False
                    q.SimpleButton1.PerformClick()
                    q.ck1.Checked = True
                    q.ck3.Checked = True
                    q.cbLang.SelectedIndex = 9
                    q.SimpleButton1.PerformClick()
                End Sub)
            main.mnuQuickRank.PerformClick()
            Assert.Equal({"Please write at least one website URL", "Please write at least one keyword", "Please select at least one search engine"}, user.Messages)

            Dim progress As frmProgress = main.MdiChildren.OfType(Of frmProgress).Single()
            ' Two sites, two comma-separated keywords and two engines (Google and Yahoo) give
            ' eight rows, ordered by site, then keyword, then engine. Language index 9 yields the
            ' code "en".
            Dim rows = Enumerable.Range(0, progress.GridView1.RowCount).Select(Function(i) CType(progress.GridView1.GetRow(i), SERPCollector)).ToList()
            Assert.Equal(8, rows.Count)
            WaitFor(Function() rows.All(Function(r) r.Completed))
            Assert.Equal({"www.seotools.example - Google Ranking|seo tools|1", "www.seotools.example - Yahoo Ranking|seo tools|1",
                          "www.seotools.example - Google Ranking|keyword density|1", "www.seotools.example - Yahoo Ranking|keyword density|1",
                          "www.hostingplus.example - Google Ranking|seo tools|0", "www.hostingplus.example - Yahoo Ranking|seo tools|0",
                          "www.hostingplus.example - Google Ranking|keyword density|0", "www.hostingplus.example - Yahoo Ranking|keyword density|0"},
                         rows.Select(Function(r) r.name & "|" & r.selKeyword & "|" & r.result))
            Assert.Equal("en", rows(0).Language)

            Restart()
            Dim remembered As String = Nothing
            user.OnForm(Of frmQuickRank)(Sub(q)
                                             remembered = q.txtSites.Text & "|" & q.txtKeys.Text & "|" & q.ck1.Checked & q.ck2.Checked & q.ck3.Checked & "|" & q.cbLang.SelectedItem.ToString()
                                             q.SimpleButton2.PerformClick()
                                         End Sub)
            main.mnuQuickRank.PerformClick()
            ' The sites typed with LF come back joined by CRLF, and the checked engines and
            ' language are kept as chosen.
            Assert.Equal("www.seotools.example" & vbCrLf & "www.hostingplus.example|seo tools,keyword density|TrueFalseTrue|English", remembered)
            user.OnForm(Of frmConfigSearch)(Sub(f)
                                                remembered = f.GoogleQuery.Text & "|" & f.MSNQuery.Text & "|" & f.YahooQuery.Text
                                                f.SimpleButton2.PerformClick()
                                            End Sub)
            main.mnuSearchQueries.PerformClick()
            Assert.Matches("^http://www.google.com/search.+\|http://search.live.com/.+\|http://search.yahoo.com/.+$", remembered)
        End Using
    End Sub

    <Fact>
    Public Sub ACollectorStoppedBetweenPagesAsksForNoMoreAndReadsAgainWhenRestarted()
        NewStore()
        UseWeb()
        Dim collector As New SERPCollector With {.Engine = "google", .Keyword = "seo tools", .SiteToCheck = "www.nowhere.example", .ResultLimit = 300, .ExitWhenFound = False}
        Dim stopping As Boolean = True
        ' The user stops the run in the pause before the second page.
        AddHandler collector.ProgressChanged, Sub(s) If stopping Then collector.StopProcess()
        collector.Start()
        WaitFor(Function() collector.status = OperationStatus.Canceled)
        ' Pumping another 1.5 seconds must leave the status Canceled. The last request still asks
        ' from position 0, so no second page was fetched.
        Pump(1500)
        Assert.Equal(OperationStatus.Canceled, collector.status)
        Assert.True(collector.Completed)
        Assert.Contains("start=0&", collector.wOP.proc.URL)

        stopping = False
        ' With the handler now passive, StartSingle reads again until Completed, and the web
        ' operation ends Readed.
        collector.StartSingle()
        WaitFor(Function() collector.Completed)
        Assert.Equal(OperationStatus.Readed, collector.wOP.status)
    End Sub
End Class
