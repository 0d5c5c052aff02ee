Imports DevExpress.Xpo

Public Class ProjectWindowTests
    ''' <summary>
    ''' Three sites, one per CRLF line; their order sets the order of the collectors and of the
    ''' summary rows.
    ''' </summary>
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

    ''' <summary>
    ''' One string per collector: name, engine, keyword, previous "&gt;" current result, then the
    ''' change.
    ''' </summary>
    Private Shared Function Summary(ByVal window As frmCompetitors) As String()
        Return window.processes.Cast(Of SERPCollector).Select(Function(p) p.name & "|" & p.Engine & "|" & p.Keyword & "|" & p.lastResult & ">" & p.result & "|" & p.Change).ToArray()
    End Function

    ''' <summary>
    ''' Three sites, two keywords and two engines (Yahoo unchecked) make twelve collectors, ordered
    ''' by site, then keyword, then engine. On a first run the last result is 0, so the change
    ''' equals the result.
    ''' </summary>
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
            ' Collector 4 is rankguide with google and "seo tools", the same engine and keyword as
            ' collector 0, so both share one Links object.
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

            ' On reopening, the saved result becomes the last one. Row 6 goes 3>3 with change 0,
            ' and row 8 stays 0>0.
            window = Open(main, user, "Ranks")
            Assert.Equal("www.rankguide.example|google|keyword density|3>3|0", Summary(window)(6))
            Assert.Equal("www.hostingplus.example|google|seo tools|0>0|0", Summary(window)(8))

            ' A collector run again after a save leaves results that are not saved.
            main.mnuSaveResults.PerformClick()
            Dim again As SERPCollector = window.processes(0)
            ' Column 7 of row 0 is the action cell; clicking it runs the first collector again.
            Raise(FieldOf(window.g1, "table"), "OnCellContentClick", New DataGridViewCellEventArgs(7, 0))
            WaitFor(Function() again.status = OperationStatus.Readed)
            Assert.False(window.CanClose)
        End Using
    End Sub

    <Fact>
    Public Sub ProjectWindowShowsTheCompetitorsOfTheFocusedRowAndActsOnThem()
        NewStore()
        UseWeb()
        ProjectTests.MakeProject("Lists", "www.rankguide.example", "seo tools", True, True, True)
        Using main As New frmMain, user As New User
            main.Show()
            Dim window As frmCompetitors = Open(main, user, "Lists")
            Dim table As DataGridView = FieldOf(window.g1, "table")
            table.CurrentCell = table(0, 2)
            Pump()
            Assert.Same(CType(window.processes(0), SERPCollector).Links, window.lbGoogle.DataSource)
            Assert.Same(CType(window.processes(2), SERPCollector).Links, window.lbYahoo.DataSource)
            Assert.Same(window.TabComp.TabPages(2), window.TabComp.SelectedTabPage)
            Assert.Same(window.XtraTabControl1.TabPages(2), window.XtraTabControl1.SelectedTabPage)

            ' Item 1, the project's own site, is drawn with some strongly red pixels. A selected
            ' item is painted at x=290 with the given highlight color.
            Using picture As New Bitmap(300, 20), g As Graphics = Graphics.FromImage(picture)
                Dim row As New Rectangle(0, 0, 300, 20)
                Raise(window.lbYahoo, "OnDrawItem", New DrawItemEventArgs(g, window.lbYahoo.Font, row, 1, DrawItemState.None))
                Dim pixels = Enumerable.Range(0, 300).SelectMany(Function(x) Enumerable.Range(0, 20).Select(Function(y) picture.GetPixel(x, y))).ToList()
                Assert.Contains(pixels, Function(c) c.R > 200 AndAlso c.G < 60 AndAlso c.B < 60)
                Raise(window.lbYahoo, "OnDrawItem", New DrawItemEventArgs(g, window.lbYahoo.Font, row, 0, DrawItemState.Selected))
                Assert.Equal(Color.FromArgb(253, 192, 47).ToArgb(), picture.GetPixel(290, 10).ToArgb())
            End Using

            Dim links = CType(window.processes(2), SERPCollector).Links.Cast(Of SiteInfo)()
            ' Waits until every Yahoo link carries its site's global rank. Selecting index 1 then
            ' shows position 2, one more than the index, and the bar shows rank 3.
            WaitFor(Function() links.All(Function(s) Utilities.GlobalRanks.ContainsKey(s.SiteName) AndAlso s.PageRank = CInt(Utilities.GlobalRanks(s.SiteName))))
            window.lbYahoo.SelectedIndex = 1
            Assert.Equal("Site Name : www.rankguide.example", window.lbSitoYahoo.Text)
            Assert.Equal("Position : 2", window.lbPosYahoo.Text)
            Assert.Equal(3, window.prBarYahoo.Position)

            Raise(window.lbYahoo, "OnMouseDown", New MouseEventArgs(MouseButtons.Right, 1, 5, 5, 0))
            CType(FieldOf(window.PopupMenu1, "strip"), ContextMenuStrip).Items(0).PerformClick()
            Dim analysis As frmAnaliseHTML = main.MdiChildren.OfType(Of frmAnaliseHTML).Single()
            Assert.Equal("http://www.rankguide.example/", analysis.SiteToCheck)
            ' The analysis reports to its window from its own thread: it ends before the window closes.
            WaitFor(Function() CType(FieldOf(analysis, "stats"), PageAnaliser).wOP.status = OperationStatus.Readed)

            Dim google As SERPCollector = window.processes(0)
            ' The action reads Restart for a finished collector and Stop as soon as the click is
            ' handled; the run then ends with the same result, 2.
            Assert.Equal("Restart", google.ActionByStatus)
            Raise(table, "OnCellContentClick", New DataGridViewCellEventArgs(7, 0))
            Assert.Equal("Stop", google.ActionByStatus)
            WaitFor(Function() google.status = OperationStatus.Readed)
            Assert.Equal(2, google.result)
        End Using
    End Sub

    <Fact>
    Public Sub ExportResultsWritesTheFormatsOfTheEditionWithoutProgressAndAction()
        NewStore()
        UseWeb()
        ProjectTests.MakeProject("Export", "www.seotools.example", "seo tools", True, False, False)
        Dim folder As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N"))).FullName
        Using main As New frmMain, user As New User
            main.Show()
            Dim window As frmCompetitors = Open(main, user, "Export")
            For Each file As String In {"results.html", "results.txt"}
                user.OnFileDialog(Path.Combine(folder, file), If(file.EndsWith("html"), 1, 2))
                window.SimpleButton4.PerformClick()
            Next
            Assert.Contains("<tr><th>Site</th><th>Engine</th><th>Keyword</th><th>Last</th><th>Result</th><th>Change</th></tr>" & vbCrLf &
                            "<tr><td>www.seotools.example</td><td>google</td><td>seo tools</td><td>0</td><td>1</td><td>1</td></tr>",
                            File.ReadAllText(Path.Combine(folder, "results.html")))
            Assert.Equal("Site" & vbTab & "Engine" & vbTab & "Keyword" & vbTab & "Last" & vbTab & "Result" & vbTab & "Change" & vbCrLf &
                         "www.seotools.example" & vbTab & "google" & vbTab & "seo tools" & vbTab & "0" & vbTab & "1" & vbTab & "1" & vbCrLf,
                         File.ReadAllText(Path.Combine(folder, "results.txt")))
            Assert.True(window.Progress.Visible AndAlso window.userAction.Visible)

            ' Clearing FreeVer allows indices 2 to 4, which map to pdf, rtf and xls by index minus
            ' 2. The checks read the PDF signature, an RTF table cell, and the sheet's sixth
            ' header cell and first data cell.
            Utilities.FreeVer = False
            For index As Integer = 2 To 4
                user.OnFileDialog(Path.Combine(folder, "results." & {"pdf", "rtf", "xls"}(index - 2)), index)
                window.SimpleButton4.PerformClick()
            Next
            Assert.Equal("%PDF", File.ReadAllText(Path.Combine(folder, "results.pdf")).Substring(0, 4))
            Assert.Contains("\intbl www.seotools.example\cell", File.ReadAllText(Path.Combine(folder, "results.rtf")))
            Using stream As New FileStream(Path.Combine(folder, "results.xls"), FileMode.Open)
                Dim sheet = New NPOI.HSSF.UserModel.HSSFWorkbook(stream).GetSheetAt(0)
                Assert.Equal("Change", sheet.GetRow(0).GetCell(5).StringCellValue)
                Assert.Equal("www.seotools.example", sheet.GetRow(1).GetCell(0).StringCellValue)
            End Using
        End Using
    End Sub
End Class
