' Shows search-ranking results for competitor sites. The grid's rows are SERPCollector objects,
' and focusing a row drives most of the view. The row is stored in SelSERP, and each engine's list
' box is bound to the Links of every collector with the same keyword. The matching tabs are
' selected, and BuildCharts plots that keyword's position history, queried from TheProject,
' between the two date editors. The list boxes draw their own items and highlight the focused
' row's checked site. Selecting an item fills detail labels and SelectedURL, which the popup menu
' and double-click use; the chart and grid buttons reset axis ranges or export files.
Imports System.ComponentModel
Imports System.Drawing.Drawing2D
Imports DevExpress.XtraEditors
Imports DevExpress.Xpo
Imports DevExpress.Utils
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.Data
Imports DevExpress.XtraCharts

Partial Public Class frmCompetitors
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Rebuilds all three engine charts for one keyword. Each collector whose Keyword matches adds
    ''' at most one line series, to the chart of its engine, so several collectors for the same
    ''' engine give several lines on one chart. A collector whose engine is not google, msn or yahoo
    ''' still gets a series built, but it is never added to any chart.
    ''' </summary>
    Private Sub BuildCharts(ByVal thekey As String)
        lastGraphKey = thekey
        ' Reset here because GetSerie raises maxPosition across every series built in this call, for
        ' all engines. A chart's Y ceiling is therefore the largest position seen so far in the
        ' loop, not only that chart's own maximum.
        maxPosition = 0
        ' Clearing all three charts first means an engine with no history for this keyword ends up
        ' with an empty chart rather than the previous keyword's lines.
        GoogleChart.Series.Clear()
        MSNChart.Series.Clear()
        YahooChart.Series.Clear()
        For i As Integer = 0 To processes.Count - 1
            Dim cl As SERPCollector = processes(i)
            If cl.Keyword = thekey Then

                ' The engine name is lower-cased so that both the query and the Select below match
                ' however the engine is capitalised.
                Dim xpc As XPCollection = TheProject.GetSiteStory(cl.SiteToCheck, cl.Engine.ToLower, thekey, DateEdit1.DateTime, DateEdit2.DateTime)
                ' A null or empty result is skipped entirely, which also protects GetSerie, since
                ' it reads xpc(0) for the series name.
                If Not xpc Is Nothing AndAlso xpc.Count > 0 Then


                    Dim ser As Series = GetSerie(xpc)
                    Select Case cl.Engine.ToLower
                        Case "google"
                            GoogleChart.Series.Add(ser)
                            CType(GoogleChart.Diagram, XYDiagram).AxisY.Range.MinValue = 0
                            ' The Y ceiling adds 20% headroom above the highest position. For
                            ' example, maxPosition 40 gives 40 + 40 / 5 = 48. If every position
                            ' seen is 0, the range becomes 0 to 0.
                            CType(GoogleChart.Diagram, XYDiagram).AxisY.Range.MaxValue = maxPosition + maxPosition / 5
                            ' The ranges are cloned right after the series and Y limits are set,
                            ' and the reset buttons assign them back to undo user zooming or
                            ' scrolling. Because the snapshot is retaken for each series added, it
                            ' holds the ranges as they stood after that engine's last series.
                            GoogledefaultRangeX = CType(CType(GoogleChart.Diagram, XYDiagram).AxisX.Range.Clone(), AxisRange)
                            GoogledefaultRangeY = CType(CType(GoogleChart.Diagram, XYDiagram).AxisY.Range.Clone(), AxisRange)
                        Case "msn"
                            MSNChart.Series.Add(ser)
                            CType(MSNChart.Diagram, XYDiagram).AxisY.Range.MinValue = 0
                            CType(MSNChart.Diagram, XYDiagram).AxisY.Range.MaxValue = maxPosition + maxPosition / 5
                            MSNdefaultRangeX = CType(CType(MSNChart.Diagram, XYDiagram).AxisX.Range.Clone(), AxisRange)
                            MSNdefaultRangeY = CType(CType(MSNChart.Diagram, XYDiagram).AxisY.Range.Clone(), AxisRange)
                        Case "yahoo"
                            YahooChart.Series.Add(ser)
                            CType(YahooChart.Diagram, XYDiagram).AxisY.Range.MinValue = 0
                            CType(YahooChart.Diagram, XYDiagram).AxisY.Range.MaxValue = maxPosition + maxPosition / 5
                            YahoodefaultRangeX = CType(CType(YahooChart.Diagram, XYDiagram).AxisX.Range.Clone(), AxisRange)
                            YahoodefaultRangeY = CType(CType(YahooChart.Diagram, XYDiagram).AxisY.Range.Clone(), AxisRange)
                    End Select


                End If
            End If
        Next

    End Sub
    ''' <summary>
    ''' Builds one line series named after the first row, with one point per row in collection
    ''' order. It also raises maxPosition to the largest position, which BuildCharts uses for the Y
    ''' axis.
    ''' </summary>
    Private Function GetSerie(ByVal xpc As XPCollection) As Series
        ' The series takes its display name from the first row. Every element is cast to
        ' SEOQueryResult, so any other element type throws here or in the loop.
        Dim serie As New Series(CType(xpc(0), SEOQueryResult).Name, ViewType.Line)
        CType(serie.Label, PointSeriesLabel).Angle = 45
        serie.PointOptions.ValueDateTimeOptions.Format = DateTimeFormat.MonthAndDay
        For Each qrs As SEOQueryResult In xpc
            ' The position is wrapped in a one-element array because SeriesPoint takes its values
            ' as a Double array.
            Dim vals As Double() = {qrs.Position}
            If vals(0) > maxPosition Then maxPosition = vals(0)
            ' The point's argument is the check date as short-date text, which depends on culture.
            ' Points follow the collection's order, so that order decides how the line is drawn.
            serie.Points.Add(New SeriesPoint(qrs.CheckDate.ToShortDateString, vals))
        Next
        Return serie
    End Function
    ''' <summary>
    ''' Opens the selected site's address through FullURL and Process.Start. Nothing happens when no
    ''' item is selected.
    ''' </summary>
    Private Sub lbGoogle_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbGoogle.DoubleClick
        If lbGoogle.SelectedIndex > -1 Then
            Dim si As SiteInfo = lbGoogle.SelectedItem
            Process.Start(FullURL(si.URL))
        End If
    End Sub

    ''' <summary>
    ''' Paints one item. A selected item gets backBrush3, a 3D border and bold black text. An
    ''' unselected item gets backBrush1 on even indexes and backBrush2 on odd ones. If a grid row is
    ''' focused, items containing its SiteToCheck are then drawn bold red and the rest plain black.
    ''' Each text is prefixed with a one-based number, so index 0 reads "1) ". With no focused row,
    ''' the background is filled but Handled stays False, leaving the text to the control's default
    ''' drawing.
    ''' </summary>
    Private Sub lbGoogle_DrawItem(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.ListBoxDrawItemEventArgs) Handles lbGoogle.DrawItem
        Dim itemText As String = lbGoogle.GetItemText(e.Index)

        ' This is a bit test on the state flags; any non-zero result means the Selected flag is
        ' set.
        If Not (e.State And DrawItemState.Selected) = 0 Then
            ' Indicate that the item is focused.
            e.Cache.FillRectangle(backBrush3, e.Bounds)
            ControlPaint.DrawBorder3D(e.Graphics, e.Bounds)
            ' The bold font is created per item, and Using disposes it once the string is drawn.
            Using bold As New Font(e.Appearance.Font.Name, e.Appearance.Font.Size, FontStyle.Bold)
                e.Cache.DrawString((e.Index + 1).ToString & ") " & itemText, bold, Brushes.Black, e.Bounds, e.Appearance.GetStringFormat)
            End Using
            e.Handled = True
        Else

            If e.Index Mod 2 = 0 Then
                e.Cache.FillRectangle(backBrush1, e.Bounds)
            Else
                e.Cache.FillRectangle(backBrush2, e.Bounds)
            End If
            If Not SelSERP Is Nothing Then
                Dim checksite As String = SelSERP.SiteToCheck
                ' The match is a case-insensitive substring test, so an item whose text merely
                ' contains the checked site is also highlighted.
                If itemText.ToLower.IndexOf(checksite.ToLower) > -1 Then
                    Using bold As New Font(e.Appearance.Font.Name, e.Appearance.Font.Size, FontStyle.Bold)
                        e.Cache.DrawString((e.Index + 1).ToString & ") " & itemText, bold, Brushes.Red, e.Bounds, e.Appearance.GetStringFormat)
                    End Using
                    e.Handled = True
                Else
                    e.Cache.DrawString((e.Index + 1).ToString & ") " & itemText, e.Appearance.Font, Brushes.Black, e.Bounds, e.Appearance.GetStringFormat)
                    e.Handled = True
                End If
            End If
        End If


    End Sub

    ''' <summary>
    ''' A right-click opens PopupMenu1 at the screen cursor but does not change the selection. The
    ''' menu therefore acts on whatever SelectedURL the last selection set.
    ''' </summary>
    Private Sub lbGoogle_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbGoogle.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then

            PopupMenu1.ShowPopup(Cursor.Position)

        End If
    End Sub

    ''' <summary>
    ''' Fills the Google detail labels from the chosen SiteInfo. SelectedURL is shared with the MSN
    ''' and Yahoo lists, so the most recent selection in any of the three is what BarButtonItem1
    ''' opens.
    ''' </summary>
    Private Sub lbGoogle_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbGoogle.SelectedIndexChanged
        If lbGoogle.SelectedIndex > -1 Then

            Dim si As SiteInfo = lbGoogle.SelectedItem
            lbSitoGoogle.Text = "Site Name : " & si.SiteName
            SelectedURL = si.URL
            lbPRGoogle.Text = "PageRank : " & si.PageRank.ToString
            lbPosGoogle.Text = "Position : " & si.Position.ToString
            lbBackGoogle.Text = "Backlinks : " & si.BackLinks.ToString
            lbKeyGoogle.Text = "Keyword : " & si.Keyword
            ' The progress bar shows PageRank directly as its position.
            prBarGoogle.Position = si.PageRank
        End If
    End Sub

    ''' <summary>
    ''' Same behaviour as the Google double-click, using the MSN list.
    ''' </summary>
    Private Sub lbMSN_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbMSN.DoubleClick
        If lbMSN.SelectedIndex > -1 Then
            Dim si As SiteInfo = lbMSN.SelectedItem
            Process.Start(FullURL(si.URL))
        End If
    End Sub

    ''' <summary>
    ''' Same painting rules as lbGoogle_DrawItem: numbering, alternating brushes, and a red
    ''' highlight for the focused row's checked site.
    ''' </summary>
    Private Sub lbMSN_DrawItem(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.ListBoxDrawItemEventArgs) Handles lbMSN.DrawItem
        Dim itemText As String = lbMSN.GetItemText(e.Index)

        If Not (e.State And DrawItemState.Selected) = 0 Then
            ' Indicate that the item is focused.
            e.Cache.FillRectangle(backBrush3, e.Bounds)
            ControlPaint.DrawBorder3D(e.Graphics, e.Bounds)
            Using bold As New Font(e.Appearance.Font.Name, e.Appearance.Font.Size, FontStyle.Bold)
                e.Cache.DrawString((e.Index + 1).ToString & ") " & itemText, bold, Brushes.Black, e.Bounds, e.Appearance.GetStringFormat)
            End Using
            e.Handled = True
        Else

            If e.Index Mod 2 = 0 Then
                e.Cache.FillRectangle(backBrush1, e.Bounds)
            Else
                e.Cache.FillRectangle(backBrush2, e.Bounds)
            End If
            If Not SelSERP Is Nothing Then
                Dim checksite As String = SelSERP.SiteToCheck
                If itemText.ToLower.IndexOf(checksite.ToLower) > -1 Then
                    Using bold As New Font(e.Appearance.Font.Name, e.Appearance.Font.Size, FontStyle.Bold)
                        e.Cache.DrawString((e.Index + 1).ToString & ") " & itemText, bold, Brushes.Red, e.Bounds, e.Appearance.GetStringFormat)
                    End Using
                    e.Handled = True
                Else
                    e.Cache.DrawString((e.Index + 1).ToString & ") " & itemText, e.Appearance.Font, Brushes.Black, e.Bounds, e.Appearance.GetStringFormat)
                    e.Handled = True
                End If
            End If
        End If


    End Sub

    ''' <summary>
    ''' Same as the Google right-click: the shared popup appears at the cursor without changing the
    ''' selection.
    ''' </summary>
    Private Sub lbMSN_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbMSN.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then

            PopupMenu1.ShowPopup(Cursor.Position)

        End If
    End Sub

    ''' <summary>
    ''' Fills the MSN labels and progress bar and overwrites the shared SelectedURL.
    ''' </summary>
    Private Sub lbMSN_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbMSN.SelectedIndexChanged
        If lbMSN.SelectedIndex > -1 Then

            Dim si As SiteInfo = lbMSN.SelectedItem
            lbSitoMSN.Text = "Site Name : " & si.SiteName
            SelectedURL = si.URL
            lbPRMSN.Text = "PageRank : " & si.PageRank.ToString
            lbPosMSN.Text = "Position : " & si.Position.ToString
            lbBackMSN.Text = "Backlinks : " & si.BackLinks.ToString
            lbKeyMSN.Text = "Keyword : " & si.Keyword
            prBarMSN.Position = si.PageRank
        End If
    End Sub

    ''' <summary>
    ''' Same behaviour as the Google double-click, using the Yahoo list.
    ''' </summary>
    Private Sub lbYahoo_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbYahoo.DoubleClick
        If lbYahoo.SelectedIndex > -1 Then
            Dim si As SiteInfo = lbYahoo.SelectedItem
            Process.Start(FullURL(si.URL))
        End If
    End Sub

    ''' <summary>
    ''' Same painting rules as lbGoogle_DrawItem, applied to the Yahoo list.
    ''' </summary>
    Private Sub lbYahoo_DrawItem(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.ListBoxDrawItemEventArgs) Handles lbYahoo.DrawItem
        Dim itemText As String = lbYahoo.GetItemText(e.Index)

        If Not (e.State And DrawItemState.Selected) = 0 Then
            ' Indicate that the item is focused.
            e.Cache.FillRectangle(backBrush3, e.Bounds)
            ControlPaint.DrawBorder3D(e.Graphics, e.Bounds)
            Using bold As New Font(e.Appearance.Font.Name, e.Appearance.Font.Size, FontStyle.Bold)
                e.Cache.DrawString((e.Index + 1).ToString & ") " & itemText, bold, Brushes.Black, e.Bounds, e.Appearance.GetStringFormat)
            End Using
            e.Handled = True
        Else

            If e.Index Mod 2 = 0 Then
                e.Cache.FillRectangle(backBrush1, e.Bounds)
            Else
                e.Cache.FillRectangle(backBrush2, e.Bounds)
            End If
            If Not SelSERP Is Nothing Then
                Dim checksite As String = SelSERP.SiteToCheck
                If itemText.ToLower.IndexOf(checksite.ToLower) > -1 Then
                    Using bold As New Font(e.Appearance.Font.Name, e.Appearance.Font.Size, FontStyle.Bold)
                        e.Cache.DrawString((e.Index + 1).ToString & ") " & itemText, bold, Brushes.Red, e.Bounds, e.Appearance.GetStringFormat)
                    End Using
                    e.Handled = True
                Else
                    e.Cache.DrawString((e.Index + 1).ToString & ") " & itemText, e.Appearance.Font, Brushes.Black, e.Bounds, e.Appearance.GetStringFormat)
                    e.Handled = True
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Same as the Google right-click, using the Yahoo list.
    ''' </summary>
    Private Sub lbYahoo_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbYahoo.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then

            PopupMenu1.ShowPopup(Cursor.Position)

        End If
    End Sub

    ''' <summary>
    ''' Fills the Yahoo labels and progress bar and overwrites the shared SelectedURL.
    ''' </summary>
    Private Sub lbYahoo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbYahoo.SelectedIndexChanged
        If lbYahoo.SelectedIndex > -1 Then
            Dim si As SiteInfo = lbYahoo.SelectedItem
            SelectedURL = si.URL
            lbSitoYahoo.Text = "Site Name : " & si.SiteName
            lbPRYahoo.Text = "PageRank : " & si.PageRank.ToString
            lbPosYahoo.Text = "Position : " & si.Position.ToString
            lbBackYahoo.Text = "Backlinks : " & si.BackLinks.ToString
            lbKeyYahoo.Text = "Keyword : " & si.Keyword
            prBarYahoo.Position = si.PageRank
        End If
    End Sub

    ''' <summary>
    ''' Returns False only when cond1 is True and cond2 is False. So (True, True) gives True, (True,
    ''' False) gives False, and (False, anything) gives True. In other words, an engine in use must
    ''' be done, while an engine not in use never holds things up.
    ''' </summary>
    Private Function CanProceed(ByVal cond1 As Boolean, ByVal cond2 As Boolean)
        If cond1 = True Then
            If cond2 = True Then
                Return True
            Else
                Return False
            End If
        Else
            Return True
        End If

    End Function
    Private Sub GridView1_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles GridView1.FocusedRowChanged
        ' GetRow yields Nothing when no row is focused. SelSERP is still updated, so the list
        ' boxes stop highlighting a site.
        Dim sr As SERPCollector = GridView1.GetRow(GridView1.FocusedRowHandle)
        SelSERP = sr
        ' With no focused row there is nothing to show.
        If sr Is Nothing Then Exit Sub
        Dim keyword As String = sr.Keyword
        Dim googledone As Boolean = False
        Dim yahoodone As Boolean = False
        Dim msndone As Boolean = False
        ' For every collector sharing the keyword, the list for its engine is bound to its Links
        ' only when it has any. An engine whose collectors have no links keeps whatever DataSource
        ' it had before.
        For Each cl As SERPCollector In processes
            If cl.Keyword = keyword Then
                Select Case cl.Engine.ToLower
                    Case "google"
                        If cl.Links.Count > 0 Then
                            googledone = True
                            lbGoogle.DataSource = cl.Links
                        End If
                    Case "yahoo"
                        If cl.Links.Count > 0 Then
                            yahoodone = True
                            lbYahoo.DataSource = cl.Links
                        End If
                    Case "msn"
                        If cl.Links.Count > 0 Then
                            msndone = True
                            lbMSN.DataSource = cl.Links
                        End If
                End Select
            End If
            ' The loop stops once every engine in use has been bound. For example, with isGoogle
            ' and isMSN True and isYahoo False, it exits as soon as both googledone and msndone
            ' are True.
            If CanProceed(isGoogle, googledone) And CanProceed(isYahoo, yahoodone) And CanProceed(isMSN, msndone) Then Exit For
        Next


        ' Both tab controls share one page order: google is 0, msn is 1 and yahoo is 2. The
        ' focused row's own engine decides which page is shown.
        Select Case sr.Engine.ToLower
            Case "google"
                TabComp.SelectedTabPage = TabComp.TabPages(0)
                XtraTabControl1.SelectedTabPage = XtraTabControl1.TabPages(0)
            Case "yahoo"
                TabComp.SelectedTabPage = TabComp.TabPages(2)
                XtraTabControl1.SelectedTabPage = XtraTabControl1.TabPages(2)
            Case "msn"
                TabComp.SelectedTabPage = TabComp.TabPages(1)
                XtraTabControl1.SelectedTabPage = XtraTabControl1.TabPages(1)
        End Select
        ' Charts are only built when TheProject exists, because BuildCharts queries it for site
        ' history.
        If Not TheProject Is Nothing Then BuildCharts(keyword)
    End Sub

    ''' <summary>
    ''' Opens the analysis for the last list selection from any engine. It does nothing while
    ''' SelectedURL is empty.
    ''' </summary>
    Private Sub BarButtonItem1_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem1.ItemClick
        If SelectedURL <> "" Then MainForm.OpenAnalisys(SelectedURL)
    End Sub

    ''' <summary>
    ''' The hyperlink's current text picks the action, compared in lower case. "stop" calls
    ''' StopProcess, while "start", "retry" and "restart" all call StartSingle; any other text does
    ''' nothing.
    ''' </summary>
    Private Sub RepositoryItemHyperLinkEdit1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RepositoryItemHyperLinkEdit1.Click
        Dim collector As SERPCollector = GridView1.GetRow(GridView1.FocusedRowHandle)
        Select Case CType(sender, HyperLinkEdit).Text.ToLower
            Case "stop"
                collector.StopProcess()
            Case "start"
                collector.StartSingle()
            Case "retry"
                collector.StartSingle()
            Case "restart"
                collector.StartSingle()
        End Select
    End Sub

    Private Sub GridView1_ShowingEditor(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles GridView1.ShowingEditor
        Dim GV As DevExpress.XtraGrid.Views.Grid.GridView = CType(sender, DevExpress.XtraGrid.Views.Grid.GridView)
        ' Only the column named "userAction" may open an editor. This keeps its hyperlink
        ' clickable while every other cell stays read-only.
        If GV.FocusedColumn.Name <> "userAction" Then e.Cancel = True
    End Sub

    ''' <summary>
    ''' Restores the Google axis ranges saved by BuildCharts. BeginInit and EndInit bracket both
    ''' Assign calls so the chart applies them together.
    ''' </summary>
    Private Sub btnResetGoogle_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnResetGoogle.ItemClick
        CType(GoogleChart, ISupportInitialize).BeginInit()
        CType(GoogleChart.Diagram, XYDiagram).AxisX.Range.Assign(GoogledefaultRangeX)
        CType(GoogleChart.Diagram, XYDiagram).AxisY.Range.Assign(GoogledefaultRangeY)
        CType(GoogleChart, ISupportInitialize).EndInit()
    End Sub
    ''' <summary>
    ''' The filter order maps FilterIndex 1, 2 and 3 to JPEG, BMP and GIF. A cancelled dialog leaves
    ''' FileName empty, so nothing is exported.
    ''' </summary>
    Private Sub btnExportImageGoogle_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnExportImageGoogle.ItemClick
        Dim sfd As New SaveFileDialog
        Dim fmt As Drawing.Imaging.ImageFormat
        sfd.Filter = "JPG Images (*.jpg)|*.jpg|BMP Images (*.bmp)|*.bmp|GIF Images (*.gif)|*.gif"
        sfd.ShowDialog()
        If sfd.FileName <> "" Then
            If sfd.CheckPathExists Then
                Select Case sfd.FilterIndex
                    Case 1
                        fmt = Drawing.Imaging.ImageFormat.Jpeg
                    Case 2
                        fmt = Drawing.Imaging.ImageFormat.Bmp
                    Case 3
                        fmt = Drawing.Imaging.ImageFormat.Gif
                End Select
                GoogleChart.ExportToImage(sfd.FileName, fmt)
            Else
                MessageBox.Show("Wrong path")
            End If
        End If
    End Sub
    ''' <summary>
    ''' Restores the MSN axis ranges saved by BuildCharts, in the same way as the Google reset.
    ''' </summary>
    Private Sub btnClearMSN_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnClearMSN.ItemClick
        CType(MSNChart, ISupportInitialize).BeginInit()
        CType(MSNChart.Diagram, XYDiagram).AxisX.Range.Assign(MSNdefaultRangeX)
        CType(MSNChart.Diagram, XYDiagram).AxisY.Range.Assign(MSNdefaultRangeY)
        CType(MSNChart, ISupportInitialize).EndInit()
    End Sub

    ''' <summary>
    ''' Exports the MSN chart using the same filter-to-format mapping as the Google export.
    ''' </summary>
    Private Sub btnExportImageMSN_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnExportImageMSN.ItemClick
        Dim sfd As New SaveFileDialog
        Dim fmt As Drawing.Imaging.ImageFormat
        sfd.Filter = "JPG Images (*.jpg)|*.jpg|BMP Images (*.bmp)|*.bmp|GIF Images (*.gif)|*.gif"
        sfd.ShowDialog()
        If sfd.FileName <> "" Then
            If sfd.CheckPathExists Then
                Select Case sfd.FilterIndex
                    Case 1
                        fmt = Drawing.Imaging.ImageFormat.Jpeg
                    Case 2
                        fmt = Drawing.Imaging.ImageFormat.Bmp
                    Case 3
                        fmt = Drawing.Imaging.ImageFormat.Gif
                End Select
                MSNChart.ExportToImage(sfd.FileName, fmt)
            Else
                MessageBox.Show("Wrong path")
            End If
        End If
    End Sub
    ''' <summary>
    ''' Restores the Yahoo axis ranges saved by BuildCharts, in the same way as the Google reset.
    ''' </summary>
    Private Sub btnClearYahoo_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnClearYahoo.ItemClick
        CType(YahooChart, ISupportInitialize).BeginInit()
        CType(YahooChart.Diagram, XYDiagram).AxisX.Range.Assign(YahoodefaultRangeX)
        CType(YahooChart.Diagram, XYDiagram).AxisY.Range.Assign(YahoodefaultRangeY)
        CType(YahooChart, ISupportInitialize).EndInit()
    End Sub
    ''' <summary>
    ''' Exports the Yahoo chart using the same filter-to-format mapping as the Google export.
    ''' </summary>
    Private Sub btnExportImageYahoo_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnExportImageYahoo.ItemClick
        Dim sfd As New SaveFileDialog
        Dim fmt As Drawing.Imaging.ImageFormat
        sfd.Filter = "JPG Images (*.jpg)|*.jpg|BMP Images (*.bmp)|*.bmp|GIF Images (*.gif)|*.gif"
        sfd.ShowDialog()
        If sfd.FileName <> "" Then
            If sfd.CheckPathExists Then
                Select Case sfd.FilterIndex
                    Case 1
                        fmt = Drawing.Imaging.ImageFormat.Jpeg
                    Case 2
                        fmt = Drawing.Imaging.ImageFormat.Bmp
                    Case 3
                        fmt = Drawing.Imaging.ImageFormat.Gif
                End Select
                YahooChart.ExportToImage(sfd.FileName, fmt)
            Else
                MessageBox.Show("Wrong path")
            End If
        End If
    End Sub

    Private Sub SimpleButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        g1.Print()
    End Sub

    ''' <summary>
    ''' Exports grid g1 to a file. The full filter list offers HTML, PDF, RTF, Excel and Text, while
    ''' FreeVer offers only HTML and Text.
    ''' </summary>
    Private Sub SimpleButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton4.Click
        Dim sfd As New SaveFileDialog
        If FreeVer Then
            sfd.Filter = "HTML Document (*.html)|*.html|Text File (*.txt)|*.txt"
        Else
            sfd.Filter = "HTML Document (*.html)|*.html|" & _
                        "Adobe PDF Document (*.PDF)|*.pdf|" & _
                        "RTF Document (*.rtf)|*.rtf|" & _
                        "Excel Document (*.xls)|*.xls|" & _
                        "Text File (*.txt)|*.txt"
        End If
        sfd.ShowDialog()

        If sfd.FileName <> "" Then
            If sfd.CheckPathExists Then

                ' The Select below numbers its cases by the full filter list. In the free list,
                ' index 2 is Text, which would otherwise reach the PDF case; it is Text's index 5.
                If FreeVer AndAlso sfd.FilterIndex > 1 Then
                    sfd.FilterIndex = 5
                End If
                ' The Progress and userAction columns are hidden during the export so that the
                ' exported file leaves them out.
                Progress.Visible = False
                userAction.Visible = False
                Select Case sfd.FilterIndex
                    Case 1
                        g1.ExportToHtml(sfd.FileName)
                    Case 2
                        g1.ExportToPdf(sfd.FileName)
                    Case 3
                        g1.ExportToRtf(sfd.FileName)
                    Case 4
                        g1.ExportToXls(sfd.FileName)
                    Case 5
                        g1.ExportToText(sfd.FileName)
                End Select
            Else
                MessageBox.Show("Wrong path")
            End If
        End If
        ' These lines sit outside both If blocks, so the two columns are shown again after a
        ' cancelled dialog or a bad path as well as after an export.
        Progress.Visible = True
        userAction.Visible = True
    End Sub

End Class
