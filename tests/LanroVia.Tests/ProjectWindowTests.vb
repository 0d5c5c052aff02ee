Imports DevExpress.Xpo

Public Class ProjectWindowTests
    Private Const Sites As String = "www.seotools.example" & vbCrLf & "www.rankguide.example" & vbCrLf & "www.hostingplus.example"

    ''' <summary>
    ''' Opens a project from the main window, as the user does, and waits for its collectors.
    ''' </summary>
    Friend Shared Function Open(ByVal main As frmMain, ByVal user As User, ByVal name As String) As frmCompetitors
        user.OnForm(Of frmLoadPrj)(Sub(f)
                                       f.lbProj.SelectedIndex = f.lbProj.Items.Cast(Of SEOProject).ToList().FindIndex(Function(p) p.Name = name)
                                       f.SimpleButton1.PerformClick()
                                   End Sub)
        main.mnuOpenProject.PerformClick()
        Dim window As frmCompetitors = main.ActiveMdiChild
        WaitFor(Function() window.isFinished)
        Return window
    End Function

    Private Shared Function Summary(ByVal window As frmCompetitors) As String()
        Return window.processes.Cast(Of SERPCollector).Select(Function(p) p.name & "|" & p.Engine & "|" & p.Keyword & "|" & p.lastResult & ">" & p.result & "|" & p.Change).ToArray()
    End Function

    <Fact>
    Public Sub ProjectWindowRanksTheSitesSavesTheResultsAndShowsThemNextTime()
        NewStore()
        UseWeb()
        ProjectTests.MakeProject("Ranks", Sites, "seo tools" & vbCrLf & "keyword density", True, True, False)
        Using main As New frmMain, user As New User
            main.Show()
            Dim window As frmCompetitors = Open(main, user, "Ranks")
            Assert.Equal({"www.seotools.example|google|seo tools|0>1|1", "www.seotools.example|msn|seo tools|0>1|1",
                          "www.seotools.example|google|keyword density|0>1|1", "www.seotools.example|msn|keyword density|0>1|1",
                          "www.rankguide.example|google|seo tools|0>2|2", "www.rankguide.example|msn|seo tools|0>2|2",
                          "www.rankguide.example|google|keyword density|0>3|3", "www.rankguide.example|msn|keyword density|0>3|3",
                          "www.hostingplus.example|google|seo tools|0>0|0", "www.hostingplus.example|msn|seo tools|0>0|0",
                          "www.hostingplus.example|google|keyword density|0>0|0", "www.hostingplus.example|msn|keyword density|0>0|0"}, Summary(window))
            ' Later sites read the first site's results instead of asking again.
            Dim first As SERPCollector = window.processes(0)
            Assert.Same(first.Links, CType(window.processes(4), SERPCollector).Links)
            WaitFor(Function() Utilities.GlobalRanks.Count = 3)
            Assert.Equal(4, Utilities.GlobalRanks("www.seotools.example"))
            Assert.Equal(3, Utilities.GlobalRanks("www.rankguide.example"))
            Assert.Equal(0, Utilities.GlobalRanks("www.seoblog.example"))
            WaitFor(Function() first.Links.Cast(Of SiteInfo).All(Function(s) s.PageRank = CInt(Utilities.GlobalRanks(s.SiteName))))

            Assert.False(window.CanClose)
            main.mnuSaveResults.PerformClick()
            Assert.Equal({"Saved"}, user.Messages)
            Assert.True(window.CanClose)
            Assert.Equal(8, New XPCollection(GetType(SEOQueryResult), Nothing).Count)
            Assert.Equal(3, window.refProject.GetLastPosition("www.rankguide.example", "msn", "keyword density"))
            window.Close()

            window = Open(main, user, "Ranks")
            Assert.Equal("www.rankguide.example|google|keyword density|3>3|0", Summary(window)(6))
            Assert.Equal("www.hostingplus.example|google|seo tools|0>0|0", Summary(window)(8))
        End Using
    End Sub
End Class
