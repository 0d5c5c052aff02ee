Imports System.IO.Compression
Imports System.Text.RegularExpressions
Imports DevExpress.Xpo
Imports DevExpress.XtraCharts

Public Class ChartTests
    ''' <summary>
    ''' A project with checks stored 20, 10 and 5 days ago.
    ''' </summary>
    Private Shared Function ProjectWithHistory(ByVal google As Boolean, ByVal yahoo As Boolean) As SEOProject
        Dim project As SEOProject = ProjectTests.MakeProject("History", "www.seotools.example" & vbCrLf & "www.rankguide.example", "seo tools", google, False, yahoo)
        Dim positions As New Dictionary(Of String, Integer()) From {
            {"www.seotools.example|google", {5, 3, 1}}, {"www.rankguide.example|google", {8, 6, 4}},
            {"www.seotools.example|yahoo", {2, 2, 2}}, {"www.rankguide.example|yahoo", {9, 7, 5}}}
        For Each pair In positions
            Dim days() As Integer = {20, 10, 5}
            For i As Integer = 0 To 2
                Dim result As New SEOQueryResult
                result.Name = pair.Key.Split("|"c)(0)
                result.Site = If(result.Name = "www.rankguide.example", "https://", "http://") & result.Name & "/"
                result.Engine = pair.Key.Split("|"c)(1)
                result.Keyword = "seo tools"
                result.Position = pair.Value(i)
                result.CheckDate = Today.AddDays(-days(i))
                project.Results.Add(result)
            Next
        Next
        project.Save()
        Return project
    End Function

    <Fact>
    Public Sub HistoryChartsShowEachSiteBetweenTheDatesAndComeBackFromZoom()
        NewStore()
        UseWeb()
        ProjectWithHistory(True, True)
        Utilities.FreeVer = False
        Using main As New frmMain, user As New User
            main.Show()
            Dim window As frmCompetitors = ProjectWindowTests.Open(main, user, "History")
            Dim table As DataGridView = FieldOf(window.g1, "table")
            table.CurrentCell = table(0, 1)
            Pump()
            Dim google As XYDiagram = window.GoogleChart.Diagram
            Assert.Equal({"www.seotools.example", "www.rankguide.example"}, window.GoogleChart.Series.Cast(Of Series).Select(Function(s) s.Name))
            Assert.Equal({4.0, 6.0, 8.0}.Reverse(), window.GoogleChart.Series(1).Points.Cast(Of SeriesPoint).Select(Function(p) p.Values(0)))
            Assert.Equal(9.6, CDbl(google.AxisY.Range.MaxValue), 6)
            Assert.Equal(2, window.YahooChart.Series.Count)
            Assert.Equal(10.8, CDbl(CType(window.YahooChart.Diagram, XYDiagram).AxisY.Range.MaxValue), 6)

            Raise(window.GoogleChart, "OnMouseWheel", New MouseEventArgs(MouseButtons.None, 0, 100, 100, 120))
            Assert.True(CDbl(google.AxisY.Range.MaxValue) < 9.0)
            window.btnResetGoogle.PerformClick()
            Assert.Equal(9.6, CDbl(google.AxisY.Range.MaxValue), 6)
            Assert.True(google.AxisX.Range.Auto)

            Dim image As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".jpg")
            user.OnFileDialog(image, 1)
            window.btnExportImageGoogle.PerformClick()
            Assert.Equal({&HFF, &HD8}, File.ReadAllBytes(image).Take(2).Select(Function(b) CInt(b)))

            window.DateEdit1.DateTime = Today.AddDays(-7)
            window.SimpleButton7.PerformClick()
            Assert.Equal(1, window.GoogleChart.Series(0).Points.Count)
        End Using
    End Sub

    <Fact>
    Public Sub KeywordReportWritesAPdfAKeywordWithTheChartsOfTheProjectsEngines()
        NewStore()
        UseWeb()
        ProjectWithHistory(False, True)
        Dim folder As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N"))).FullName
        Dim previous As String = Environment.CurrentDirectory
        Using main As New frmMain, user As New User
            main.Show()
            Dim window As frmCompetitors = ProjectWindowTests.Open(main, user, "History")
            Environment.CurrentDirectory = folder
            Try
                Raise(window.SimpleButton6, "OnClick", EventArgs.Empty)
            Finally
                Environment.CurrentDirectory = previous
            End Try
        End Using
        Dim report As String = Directory.GetFiles(folder, "*.pdf", SearchOption.AllDirectories).Single()
        Assert.EndsWith("seo tools.pdf", report)
        ' The pictures come in the order the report draws them: Yahoo, MSN, Google. Only a chart
        ' built from the results has a second series, drawn orange-red.
        Dim secondSeries = PdfImages(File.ReadAllBytes(report)).Select(
            Function(pixels) Enumerable.Range(0, pixels.Length \ 3).Count(Function(i) pixels(3 * i) > 230 AndAlso pixels(3 * i + 1) > 40 AndAlso pixels(3 * i + 1) < 100 AndAlso pixels(3 * i + 2) < 40)).ToList()
        Assert.Equal(3, secondSeries.Count)
        Assert.True(secondSeries(0) > 0)
        Assert.Equal(0, secondSeries(1))
        Assert.Equal(0, secondSeries(2))
    End Sub

    ''' <summary>
    ''' The RGB bytes of each picture of a PDF, in file order.
    ''' </summary>
    Private Shared Function PdfImages(ByVal pdf As Byte()) As List(Of Byte())
        Dim text As String = System.Text.Encoding.GetEncoding(28591).GetString(pdf)
        Dim result As New List(Of Byte())
        For Each m As Match In Regex.Matches(text, "/Subtype /Image[^>]*?/Length (\d+)[^>]*>>\s*stream\r?\n")
            ' The zlib header is two bytes; DeflateStream reads what follows.
            Using input As New MemoryStream(pdf, m.Index + m.Length + 2, CInt(m.Groups(1).Value) - 2),
                  inflater As New DeflateStream(input, CompressionMode.Decompress), output As New MemoryStream()
                inflater.CopyTo(output)
                result.Add(output.ToArray())
            End Using
        Next
        Return result
    End Function

    <Fact>
    Public Sub StoredResultsAreReadByDateAndByEngine()
        NewStore()
        Dim project As SEOProject = ProjectWithHistory(True, True)
        Dim newest As New SEOQueryResult
        newest.Name = "www.seotools.example"
        newest.Site = "http://www.seotools.example/"
        newest.Engine = "google"
        newest.Keyword = "seo tools"
        newest.Position = 7
        newest.CheckDate = Today.AddDays(-1)
        project.Results.Add(newest)
        project.Save()

        Assert.Equal(2, project.GetLastPosition("www.seotools.example", "yahoo", "seo tools"))
        Assert.Equal(7, project.GetLastPosition("www.seotools.example", "google", "seo tools"))
        Assert.Equal(0, project.GetLastPosition("www.hostingplus.example", "google", "seo tools"))
        Dim story = project.GetSiteStory("www.rankguide.example", "google", "seo tools", Today.AddDays(-12), Today)
        Assert.Equal({6, 4}, story.Cast(Of SEOQueryResult).Select(Function(r) r.Position))

        Dim collector As New SERPCollector
        collector.refProject = project
        collector.Keyword = "seo tools"
        Assert.Equal(7, collector.GoogleGraphData.Rows.Count)
        Assert.Equal(6, collector.YahooGraphData.Rows.Count)
        Assert.Equal(0, collector.MSNGraphData.Rows.Count)
        Assert.Equal("www.rankguide.example", collector.YahooGraphData.Rows(3)("Site"))
    End Sub
End Class
