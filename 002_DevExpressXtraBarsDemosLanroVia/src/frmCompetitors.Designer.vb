Partial Class frmCompetitors
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificabile nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim XyDiagram1 As DevExpress.XtraCharts.XYDiagram = New DevExpress.XtraCharts.XYDiagram
        Dim Series1 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series
        Dim PointSeriesLabel1 As DevExpress.XtraCharts.PointSeriesLabel = New DevExpress.XtraCharts.PointSeriesLabel
        Dim LineSeriesView1 As DevExpress.XtraCharts.LineSeriesView = New DevExpress.XtraCharts.LineSeriesView
        Dim LineSeriesView2 As DevExpress.XtraCharts.LineSeriesView = New DevExpress.XtraCharts.LineSeriesView
        Dim XyDiagram2 As DevExpress.XtraCharts.XYDiagram = New DevExpress.XtraCharts.XYDiagram
        Dim Series2 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series
        Dim PointSeriesLabel2 As DevExpress.XtraCharts.PointSeriesLabel = New DevExpress.XtraCharts.PointSeriesLabel
        Dim LineSeriesView3 As DevExpress.XtraCharts.LineSeriesView = New DevExpress.XtraCharts.LineSeriesView
        Dim LineSeriesView4 As DevExpress.XtraCharts.LineSeriesView = New DevExpress.XtraCharts.LineSeriesView
        Dim XyDiagram3 As DevExpress.XtraCharts.XYDiagram = New DevExpress.XtraCharts.XYDiagram
        Dim Series3 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series
        Dim PointSeriesLabel3 As DevExpress.XtraCharts.PointSeriesLabel = New DevExpress.XtraCharts.PointSeriesLabel
        Dim LineSeriesView5 As DevExpress.XtraCharts.LineSeriesView = New DevExpress.XtraCharts.LineSeriesView
        Dim LineSeriesView6 As DevExpress.XtraCharts.LineSeriesView = New DevExpress.XtraCharts.LineSeriesView
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCompetitors))
        Me.LayoutControl1 = New DevExpress.XtraLayout.LayoutControl
        Me.PanelControl8 = New DevExpress.XtraEditors.PanelControl
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.SimpleButton7 = New DevExpress.XtraEditors.SimpleButton
        Me.DateEdit2 = New DevExpress.XtraEditors.DateEdit
        Me.DateEdit1 = New DevExpress.XtraEditors.DateEdit
        Me.PanelControl7 = New DevExpress.XtraEditors.PanelControl
        Me.SimpleButton6 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton5 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton4 = New DevExpress.XtraEditors.SimpleButton
        Me.XtraTabControl1 = New DevExpress.XtraTab.XtraTabControl
        Me.tabGGoogle = New DevExpress.XtraTab.XtraTabPage
        Me.GoogleChart = New DevExpress.XtraCharts.ChartControl
        Me.tabGMSN = New DevExpress.XtraTab.XtraTabPage
        Me.MSNChart = New DevExpress.XtraCharts.ChartControl
        Me.tabGYahoo = New DevExpress.XtraTab.XtraTabPage
        Me.YahooChart = New DevExpress.XtraCharts.ChartControl
        Me.TabComp = New DevExpress.XtraTab.XtraTabControl
        Me.GoogleTAB = New DevExpress.XtraTab.XtraTabPage
        Me.lbGoogle = New DevExpress.XtraEditors.ListBoxControl
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl
        Me.gpInfo = New DevExpress.XtraEditors.GroupControl
        Me.prBarGoogle = New DevExpress.XtraEditors.ProgressBarControl
        Me.lbKeyGoogle = New DevExpress.XtraEditors.LabelControl
        Me.lbPRGoogle = New DevExpress.XtraEditors.LabelControl
        Me.lbBackGoogle = New DevExpress.XtraEditors.LabelControl
        Me.lbPosGoogle = New DevExpress.XtraEditors.LabelControl
        Me.lbSitoGoogle = New DevExpress.XtraEditors.LabelControl
        Me.PanelControl4 = New DevExpress.XtraEditors.PanelControl
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton
        Me.MSNTab = New DevExpress.XtraTab.XtraTabPage
        Me.lbMSN = New DevExpress.XtraEditors.ListBoxControl
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl
        Me.prBarMSN = New DevExpress.XtraEditors.ProgressBarControl
        Me.lbKeyMSN = New DevExpress.XtraEditors.LabelControl
        Me.lbPRMSN = New DevExpress.XtraEditors.LabelControl
        Me.lbBackMSN = New DevExpress.XtraEditors.LabelControl
        Me.lbPosMSN = New DevExpress.XtraEditors.LabelControl
        Me.lbSitoMSN = New DevExpress.XtraEditors.LabelControl
        Me.PanelControl5 = New DevExpress.XtraEditors.PanelControl
        Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton
        Me.YahooTAB = New DevExpress.XtraTab.XtraTabPage
        Me.lbYahoo = New DevExpress.XtraEditors.ListBoxControl
        Me.PanelControl3 = New DevExpress.XtraEditors.PanelControl
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl
        Me.prBarYahoo = New DevExpress.XtraEditors.ProgressBarControl
        Me.lbKeyYahoo = New DevExpress.XtraEditors.LabelControl
        Me.lbPRYahoo = New DevExpress.XtraEditors.LabelControl
        Me.lbBackYahoo = New DevExpress.XtraEditors.LabelControl
        Me.lbPosYahoo = New DevExpress.XtraEditors.LabelControl
        Me.lbSitoYahoo = New DevExpress.XtraEditors.LabelControl
        Me.PanelControl6 = New DevExpress.XtraEditors.PanelControl
        Me.SimpleButton3 = New DevExpress.XtraEditors.SimpleButton
        Me.g1 = New DevExpress.XtraGrid.GridControl
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.Action = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Engine = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colKey = New DevExpress.XtraGrid.Columns.GridColumn
        Me.LastPosition = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Result = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Change = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Progress = New DevExpress.XtraGrid.Columns.GridColumn
        Me.pb = New DevExpress.XtraEditors.Repository.RepositoryItemProgressBar
        Me.userAction = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemHyperLinkEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemHyperLinkEdit
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem3 = New DevExpress.XtraLayout.LayoutControlItem
        Me.SplitterItem1 = New DevExpress.XtraLayout.SplitterItem
        Me.SplitterItem2 = New DevExpress.XtraLayout.SplitterItem
        Me.LayoutControlItem4 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem5 = New DevExpress.XtraLayout.LayoutControlItem
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.GoogleChartMenu = New DevExpress.XtraBars.PopupMenu(Me.components)
        Me.btnResetGoogle = New DevExpress.XtraBars.BarButtonItem
        Me.btnExportImageGoogle = New DevExpress.XtraBars.BarButtonItem
        Me.MSNChartMenu = New DevExpress.XtraBars.PopupMenu(Me.components)
        Me.btnClearMSN = New DevExpress.XtraBars.BarButtonItem
        Me.btnExportImageMSN = New DevExpress.XtraBars.BarButtonItem
        Me.YahooChartMenu = New DevExpress.XtraBars.PopupMenu(Me.components)
        Me.btnClearYahoo = New DevExpress.XtraBars.BarButtonItem
        Me.btnExportImageYahoo = New DevExpress.XtraBars.BarButtonItem
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl
        Me.imageCollection1 = New DevExpress.Utils.ImageCollection(Me.components)
        Me.btnAnalise = New DevExpress.XtraBars.BarButtonItem
        Me.BarButtonItem1 = New DevExpress.XtraBars.BarButtonItem
        Me.btnGoogleExportHTML = New DevExpress.XtraBars.BarButtonItem
        Me.btnMSNClearZoom = New DevExpress.XtraBars.BarButtonItem
        Me.btnMSNExportImage = New DevExpress.XtraBars.BarButtonItem
        Me.PopupMenu1 = New DevExpress.XtraBars.PopupMenu(Me.components)
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl1.SuspendLayout()
        CType(Me.PanelControl8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl8.SuspendLayout()
        CType(Me.DateEdit2.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DateEdit2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DateEdit1.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DateEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl7.SuspendLayout()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabControl1.SuspendLayout()
        Me.tabGGoogle.SuspendLayout()
        CType(Me.GoogleChart, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(XyDiagram1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(PointSeriesLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(LineSeriesView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(LineSeriesView2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabGMSN.SuspendLayout()
        CType(Me.MSNChart, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(XyDiagram2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(PointSeriesLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(LineSeriesView3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(LineSeriesView4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabGYahoo.SuspendLayout()
        CType(Me.YahooChart, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(XyDiagram3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(PointSeriesLabel3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(LineSeriesView5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(LineSeriesView6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TabComp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabComp.SuspendLayout()
        Me.GoogleTAB.SuspendLayout()
        CType(Me.lbGoogle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.gpInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gpInfo.SuspendLayout()
        CType(Me.prBarGoogle.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl4.SuspendLayout()
        Me.MSNTab.SuspendLayout()
        CType(Me.lbMSN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.prBarMSN.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl5.SuspendLayout()
        Me.YahooTAB.SuspendLayout()
        CType(Me.lbYahoo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl3.SuspendLayout()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        CType(Me.prBarYahoo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl6.SuspendLayout()
        CType(Me.g1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemHyperLinkEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitterItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitterItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GoogleChartMenu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MSNChartMenu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.YahooChartMenu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imageCollection1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupMenu1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LayoutControl1
        '
        Me.LayoutControl1.Controls.Add(Me.PanelControl8)
        Me.LayoutControl1.Controls.Add(Me.PanelControl7)
        Me.LayoutControl1.Controls.Add(Me.XtraTabControl1)
        Me.LayoutControl1.Controls.Add(Me.TabComp)
        Me.LayoutControl1.Controls.Add(Me.g1)
        Me.LayoutControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControl1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControl1.Name = "LayoutControl1"
        Me.LayoutControl1.Root = Me.LayoutControlGroup1
        Me.LayoutControl1.Size = New System.Drawing.Size(850, 592)
        Me.LayoutControl1.TabIndex = 0
        Me.LayoutControl1.Text = "LayoutControl1"
        '
        'PanelControl8
        '
        Me.PanelControl8.Controls.Add(Me.LabelControl2)
        Me.PanelControl8.Controls.Add(Me.LabelControl1)
        Me.PanelControl8.Controls.Add(Me.SimpleButton7)
        Me.PanelControl8.Controls.Add(Me.DateEdit2)
        Me.PanelControl8.Controls.Add(Me.DateEdit1)
        Me.PanelControl8.Location = New System.Drawing.Point(71, 402)
        Me.PanelControl8.Name = "PanelControl8"
        Me.PanelControl8.Size = New System.Drawing.Size(524, 20)
        Me.PanelControl8.TabIndex = 9
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(167, 5)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(12, 13)
        Me.LabelControl2.TabIndex = 4
        Me.LabelControl2.Text = "To"
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(5, 3)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(24, 13)
        Me.LabelControl1.TabIndex = 3
        Me.LabelControl1.Text = "From"
        '
        'SimpleButton7
        '
        Me.SimpleButton7.Location = New System.Drawing.Point(321, 0)
        Me.SimpleButton7.Name = "SimpleButton7"
        Me.SimpleButton7.Size = New System.Drawing.Size(75, 20)
        Me.SimpleButton7.TabIndex = 2
        Me.SimpleButton7.Text = "Apply"
        '
        'DateEdit2
        '
        Me.DateEdit2.EditValue = Nothing
        Me.DateEdit2.Location = New System.Drawing.Point(185, 0)
        Me.DateEdit2.Name = "DateEdit2"
        Me.DateEdit2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.DateEdit2.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.DateEdit2.Size = New System.Drawing.Size(121, 20)
        Me.DateEdit2.TabIndex = 1
        '
        'DateEdit1
        '
        Me.DateEdit1.EditValue = Nothing
        Me.DateEdit1.Location = New System.Drawing.Point(35, 0)
        Me.DateEdit1.Name = "DateEdit1"
        Me.DateEdit1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.DateEdit1.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.DateEdit1.Size = New System.Drawing.Size(126, 20)
        Me.DateEdit1.TabIndex = 0
        '
        'PanelControl7
        '
        Me.PanelControl7.Controls.Add(Me.SimpleButton6)
        Me.PanelControl7.Controls.Add(Me.SimpleButton5)
        Me.PanelControl7.Controls.Add(Me.SimpleButton4)
        Me.PanelControl7.Location = New System.Drawing.Point(7, 7)
        Me.PanelControl7.Name = "PanelControl7"
        Me.PanelControl7.Size = New System.Drawing.Size(588, 27)
        Me.PanelControl7.TabIndex = 8
        '
        'SimpleButton6
        '
        Me.SimpleButton6.Dock = System.Windows.Forms.DockStyle.Left
        Me.SimpleButton6.Location = New System.Drawing.Point(190, 2)
        Me.SimpleButton6.Name = "SimpleButton6"
        Me.SimpleButton6.Size = New System.Drawing.Size(94, 23)
        Me.SimpleButton6.TabIndex = 2
        Me.SimpleButton6.Text = "Export Charts"
        Me.SimpleButton6.Visible = False
        '
        'SimpleButton5
        '
        Me.SimpleButton5.Dock = System.Windows.Forms.DockStyle.Left
        Me.SimpleButton5.Location = New System.Drawing.Point(96, 2)
        Me.SimpleButton5.Name = "SimpleButton5"
        Me.SimpleButton5.Size = New System.Drawing.Size(94, 23)
        Me.SimpleButton5.TabIndex = 1
        Me.SimpleButton5.Text = "Print Results"
        Me.SimpleButton5.Visible = False
        '
        'SimpleButton4
        '
        Me.SimpleButton4.Dock = System.Windows.Forms.DockStyle.Left
        Me.SimpleButton4.Location = New System.Drawing.Point(2, 2)
        Me.SimpleButton4.Name = "SimpleButton4"
        Me.SimpleButton4.Size = New System.Drawing.Size(94, 23)
        Me.SimpleButton4.TabIndex = 0
        Me.SimpleButton4.Text = "Export Results"
        '
        'XtraTabControl1
        '
        Me.XtraTabControl1.Location = New System.Drawing.Point(7, 433)
        Me.XtraTabControl1.Name = "XtraTabControl1"
        Me.XtraTabControl1.SelectedTabPage = Me.tabGGoogle
        Me.XtraTabControl1.Size = New System.Drawing.Size(588, 153)
        Me.XtraTabControl1.TabIndex = 6
        Me.XtraTabControl1.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.tabGGoogle, Me.tabGMSN, Me.tabGYahoo})
        Me.XtraTabControl1.Text = "Analisys Graphs"
        '
        'tabGGoogle
        '
        Me.tabGGoogle.Controls.Add(Me.GoogleChart)
        Me.tabGGoogle.Name = "tabGGoogle"
        Me.tabGGoogle.Size = New System.Drawing.Size(579, 123)
        Me.tabGGoogle.Text = "Google"
        '
        'GoogleChart
        '
        Me.GoogleChart.AppearanceName = "Chameleon"
        XyDiagram1.EnableScrolling = True
        XyDiagram1.EnableZooming = True
        XyDiagram1.AxisY.Range.SideMarginsEnabled = True
        XyDiagram1.AxisY.Range.MaxValueSerializable = "6.83560668794732"
        XyDiagram1.AxisY.Range.Auto = False
        XyDiagram1.AxisY.Range.MinValueSerializable = "0"
        XyDiagram1.AxisY.NumericOptions.Format = DevExpress.XtraCharts.NumericFormat.Number
        XyDiagram1.AxisY.NumericOptions.Precision = 0
        XyDiagram1.AxisY.Title.Visible = True
        XyDiagram1.AxisY.Title.Text = "Google Ranking"
        XyDiagram1.AxisY.Title.Font = New System.Drawing.Font("Tahoma", 10.0!)
        XyDiagram1.AxisY.MinorCount = 1
        XyDiagram1.AxisY.Reverse = True
        XyDiagram1.AxisX.Label.Angle = -45
        XyDiagram1.AxisX.Label.Antialiasing = True
        XyDiagram1.AxisX.Range.SideMarginsEnabled = True
        XyDiagram1.AxisX.Interlaced = True
        XyDiagram1.AxisX.Title.Text = "Check Date"
        XyDiagram1.Shadow.Size = 4
        XyDiagram1.Shadow.Visible = True
        Me.GoogleChart.Diagram = XyDiagram1
        Me.GoogleChart.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GoogleChart.Location = New System.Drawing.Point(0, 0)
        Me.GoogleChart.Name = "GoogleChart"
        Me.BarManager1.SetPopupContextMenu(Me.GoogleChart, Me.GoogleChartMenu)
        Me.GoogleChart.RuntimeSelection = True
        PointSeriesLabel1.Angle = 310
        PointSeriesLabel1.Shadow.Visible = True
        PointSeriesLabel1.HiddenSerializableString = "to be serialized"
        Series1.Label = PointSeriesLabel1
        Series1.PointOptionsTypeName = "PointOptions"
        Series1.ArgumentScaleType = DevExpress.XtraCharts.ScaleType.DateTime
        Series1.Name = "Series 1"
        LineSeriesView1.Shadow.Visible = True
        Series1.View = LineSeriesView1
        Me.GoogleChart.SeriesSerializable = New DevExpress.XtraCharts.Series() {Series1}
        Me.GoogleChart.SeriesTemplate.PointOptionsTypeName = "PointOptions"
        Me.GoogleChart.SeriesTemplate.View = LineSeriesView2
        Me.GoogleChart.Size = New System.Drawing.Size(579, 123)
        Me.GoogleChart.TabIndex = 0
        '
        'tabGMSN
        '
        Me.tabGMSN.Controls.Add(Me.MSNChart)
        Me.tabGMSN.Name = "tabGMSN"
        Me.tabGMSN.Size = New System.Drawing.Size(579, 122)
        Me.tabGMSN.Text = "MSN"
        '
        'MSNChart
        '
        Me.MSNChart.AppearanceName = "Chameleon"
        XyDiagram2.EnableScrolling = True
        XyDiagram2.EnableZooming = True
        XyDiagram2.AxisY.Range.SideMarginsEnabled = True
        XyDiagram2.AxisY.NumericOptions.Format = DevExpress.XtraCharts.NumericFormat.Number
        XyDiagram2.AxisY.NumericOptions.Precision = 0
        XyDiagram2.AxisY.Title.Visible = True
        XyDiagram2.AxisY.Title.Text = "MSN Ranking"
        XyDiagram2.AxisY.Title.Font = New System.Drawing.Font("Tahoma", 10.0!)
        XyDiagram2.AxisY.MinorCount = 1
        XyDiagram2.AxisY.Reverse = True
        XyDiagram2.AxisX.Label.Angle = -45
        XyDiagram2.AxisX.Label.Antialiasing = True
        XyDiagram2.AxisX.Range.SideMarginsEnabled = True
        XyDiagram2.AxisX.Interlaced = True
        XyDiagram2.AxisX.Title.Text = "Check Date"
        XyDiagram2.Shadow.Size = 4
        XyDiagram2.Shadow.Visible = True
        Me.MSNChart.Diagram = XyDiagram2
        Me.MSNChart.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MSNChart.Location = New System.Drawing.Point(0, 0)
        Me.MSNChart.Name = "MSNChart"
        Me.BarManager1.SetPopupContextMenu(Me.MSNChart, Me.MSNChartMenu)
        Me.MSNChart.RuntimeSelection = True
        PointSeriesLabel2.Angle = 310
        PointSeriesLabel2.Shadow.Visible = True
        PointSeriesLabel2.HiddenSerializableString = "to be serialized"
        Series2.Label = PointSeriesLabel2
        Series2.PointOptionsTypeName = "PointOptions"
        Series2.ArgumentScaleType = DevExpress.XtraCharts.ScaleType.DateTime
        Series2.Name = "Series 1"
        LineSeriesView3.Shadow.Visible = True
        Series2.View = LineSeriesView3
        Me.MSNChart.SeriesSerializable = New DevExpress.XtraCharts.Series() {Series2}
        Me.MSNChart.SeriesTemplate.PointOptionsTypeName = "PointOptions"
        Me.MSNChart.SeriesTemplate.View = LineSeriesView4
        Me.MSNChart.Size = New System.Drawing.Size(579, 122)
        Me.MSNChart.TabIndex = 1
        '
        'tabGYahoo
        '
        Me.tabGYahoo.Controls.Add(Me.YahooChart)
        Me.tabGYahoo.Name = "tabGYahoo"
        Me.tabGYahoo.Size = New System.Drawing.Size(579, 122)
        Me.tabGYahoo.Text = "Yahoo"
        '
        'YahooChart
        '
        Me.YahooChart.AppearanceName = "Chameleon"
        XyDiagram3.EnableScrolling = True
        XyDiagram3.EnableZooming = True
        XyDiagram3.AxisY.Range.SideMarginsEnabled = True
        XyDiagram3.AxisY.NumericOptions.Format = DevExpress.XtraCharts.NumericFormat.Number
        XyDiagram3.AxisY.NumericOptions.Precision = 0
        XyDiagram3.AxisY.Title.Visible = True
        XyDiagram3.AxisY.Title.Text = "Yahoo Ranking"
        XyDiagram3.AxisY.Title.Font = New System.Drawing.Font("Tahoma", 10.0!)
        XyDiagram3.AxisY.MinorCount = 1
        XyDiagram3.AxisY.Reverse = True
        XyDiagram3.AxisX.Label.Angle = -45
        XyDiagram3.AxisX.Label.Antialiasing = True
        XyDiagram3.AxisX.Range.SideMarginsEnabled = True
        XyDiagram3.AxisX.Interlaced = True
        XyDiagram3.AxisX.Title.Text = "Check Date"
        XyDiagram3.Shadow.Size = 4
        XyDiagram3.Shadow.Visible = True
        Me.YahooChart.Diagram = XyDiagram3
        Me.YahooChart.Dock = System.Windows.Forms.DockStyle.Fill
        Me.YahooChart.Location = New System.Drawing.Point(0, 0)
        Me.YahooChart.Name = "YahooChart"
        Me.BarManager1.SetPopupContextMenu(Me.YahooChart, Me.YahooChartMenu)
        Me.YahooChart.RuntimeSelection = True
        PointSeriesLabel3.Angle = 310
        PointSeriesLabel3.Shadow.Visible = True
        PointSeriesLabel3.HiddenSerializableString = "to be serialized"
        Series3.Label = PointSeriesLabel3
        Series3.PointOptionsTypeName = "PointOptions"
        Series3.ArgumentScaleType = DevExpress.XtraCharts.ScaleType.DateTime
        Series3.Name = "Series 1"
        LineSeriesView5.Shadow.Visible = True
        Series3.View = LineSeriesView5
        Me.YahooChart.SeriesSerializable = New DevExpress.XtraCharts.Series() {Series3}
        Me.YahooChart.SeriesTemplate.PointOptionsTypeName = "PointOptions"
        Me.YahooChart.SeriesTemplate.View = LineSeriesView6
        Me.YahooChart.Size = New System.Drawing.Size(579, 122)
        Me.YahooChart.TabIndex = 1
        '
        'TabComp
        '
        Me.TabComp.Location = New System.Drawing.Point(612, 7)
        Me.TabComp.Name = "TabComp"
        Me.TabComp.SelectedTabPage = Me.GoogleTAB
        Me.TabComp.Size = New System.Drawing.Size(232, 579)
        Me.TabComp.TabIndex = 5
        Me.TabComp.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.GoogleTAB, Me.MSNTab, Me.YahooTAB})
        Me.TabComp.Text = "Competitors analisys"
        '
        'GoogleTAB
        '
        Me.GoogleTAB.Controls.Add(Me.lbGoogle)
        Me.GoogleTAB.Controls.Add(Me.PanelControl1)
        Me.GoogleTAB.Name = "GoogleTAB"
        Me.GoogleTAB.Size = New System.Drawing.Size(223, 549)
        Me.GoogleTAB.Text = "Google"
        '
        'lbGoogle
        '
        Me.lbGoogle.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbGoogle.LeftCoord = 0
        Me.lbGoogle.Location = New System.Drawing.Point(0, 0)
        Me.lbGoogle.Name = "lbGoogle"
        Me.lbGoogle.Size = New System.Drawing.Size(223, 416)
        Me.lbGoogle.TabIndex = 1
        '
        'PanelControl1
        '
        Me.PanelControl1.Controls.Add(Me.gpInfo)
        Me.PanelControl1.Controls.Add(Me.PanelControl4)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelControl1.Location = New System.Drawing.Point(0, 416)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(223, 133)
        Me.PanelControl1.TabIndex = 0
        '
        'gpInfo
        '
        Me.gpInfo.Controls.Add(Me.prBarGoogle)
        Me.gpInfo.Controls.Add(Me.lbKeyGoogle)
        Me.gpInfo.Controls.Add(Me.lbPRGoogle)
        Me.gpInfo.Controls.Add(Me.lbBackGoogle)
        Me.gpInfo.Controls.Add(Me.lbPosGoogle)
        Me.gpInfo.Controls.Add(Me.lbSitoGoogle)
        Me.gpInfo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gpInfo.Location = New System.Drawing.Point(2, 2)
        Me.gpInfo.Name = "gpInfo"
        Me.gpInfo.Size = New System.Drawing.Size(219, 96)
        Me.gpInfo.TabIndex = 3
        Me.gpInfo.Text = "Site Infos"
        '
        'prBarGoogle
        '
        Me.prBarGoogle.Location = New System.Drawing.Point(159, 42)
        Me.prBarGoogle.Name = "prBarGoogle"
        Me.prBarGoogle.Properties.Maximum = 10
        Me.prBarGoogle.Size = New System.Drawing.Size(57, 18)
        Me.prBarGoogle.TabIndex = 5
        '
        'lbKeyGoogle
        '
        Me.lbKeyGoogle.Location = New System.Drawing.Point(5, 79)
        Me.lbKeyGoogle.Name = "lbKeyGoogle"
        Me.lbKeyGoogle.Size = New System.Drawing.Size(49, 13)
        Me.lbKeyGoogle.TabIndex = 4
        Me.lbKeyGoogle.Text = "Keyword :"
        '
        'lbPRGoogle
        '
        Me.lbPRGoogle.Location = New System.Drawing.Point(98, 42)
        Me.lbPRGoogle.Name = "lbPRGoogle"
        Me.lbPRGoogle.Size = New System.Drawing.Size(55, 13)
        Me.lbPRGoogle.TabIndex = 3
        Me.lbPRGoogle.Text = "PageRank :"
        '
        'lbBackGoogle
        '
        Me.lbBackGoogle.Location = New System.Drawing.Point(5, 61)
        Me.lbBackGoogle.Name = "lbBackGoogle"
        Me.lbBackGoogle.Size = New System.Drawing.Size(49, 13)
        Me.lbBackGoogle.TabIndex = 2
        Me.lbBackGoogle.Text = "Backlinks :"
        '
        'lbPosGoogle
        '
        Me.lbPosGoogle.Location = New System.Drawing.Point(5, 42)
        Me.lbPosGoogle.Name = "lbPosGoogle"
        Me.lbPosGoogle.Size = New System.Drawing.Size(44, 13)
        Me.lbPosGoogle.TabIndex = 1
        Me.lbPosGoogle.Text = "Position :"
        '
        'lbSitoGoogle
        '
        Me.lbSitoGoogle.Location = New System.Drawing.Point(5, 23)
        Me.lbSitoGoogle.Name = "lbSitoGoogle"
        Me.lbSitoGoogle.Size = New System.Drawing.Size(55, 13)
        Me.lbSitoGoogle.TabIndex = 0
        Me.lbSitoGoogle.Text = "Site Name :"
        '
        'PanelControl4
        '
        Me.PanelControl4.Controls.Add(Me.SimpleButton1)
        Me.PanelControl4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelControl4.Location = New System.Drawing.Point(2, 98)
        Me.PanelControl4.Name = "PanelControl4"
        Me.PanelControl4.Size = New System.Drawing.Size(219, 33)
        Me.PanelControl4.TabIndex = 2
        '
        'SimpleButton1
        '
        Me.SimpleButton1.Location = New System.Drawing.Point(127, 5)
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Size = New System.Drawing.Size(86, 23)
        Me.SimpleButton1.TabIndex = 0
        Me.SimpleButton1.Text = "Export Results"
        '
        'MSNTab
        '
        Me.MSNTab.Controls.Add(Me.lbMSN)
        Me.MSNTab.Controls.Add(Me.PanelControl2)
        Me.MSNTab.Name = "MSNTab"
        Me.MSNTab.Size = New System.Drawing.Size(223, 548)
        Me.MSNTab.Text = "MSN"
        '
        'lbMSN
        '
        Me.lbMSN.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbMSN.LeftCoord = 0
        Me.lbMSN.Location = New System.Drawing.Point(0, 0)
        Me.lbMSN.Name = "lbMSN"
        Me.lbMSN.Size = New System.Drawing.Size(223, 415)
        Me.lbMSN.TabIndex = 3
        '
        'PanelControl2
        '
        Me.PanelControl2.Controls.Add(Me.GroupControl1)
        Me.PanelControl2.Controls.Add(Me.PanelControl5)
        Me.PanelControl2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelControl2.Location = New System.Drawing.Point(0, 415)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(223, 133)
        Me.PanelControl2.TabIndex = 2
        '
        'GroupControl1
        '
        Me.GroupControl1.Controls.Add(Me.prBarMSN)
        Me.GroupControl1.Controls.Add(Me.lbKeyMSN)
        Me.GroupControl1.Controls.Add(Me.lbPRMSN)
        Me.GroupControl1.Controls.Add(Me.lbBackMSN)
        Me.GroupControl1.Controls.Add(Me.lbPosMSN)
        Me.GroupControl1.Controls.Add(Me.lbSitoMSN)
        Me.GroupControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl1.Location = New System.Drawing.Point(2, 2)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(219, 96)
        Me.GroupControl1.TabIndex = 3
        Me.GroupControl1.Text = "Site Infos"
        '
        'prBarMSN
        '
        Me.prBarMSN.Location = New System.Drawing.Point(197, 40)
        Me.prBarMSN.Name = "prBarMSN"
        Me.prBarMSN.Properties.Maximum = 10
        Me.prBarMSN.Size = New System.Drawing.Size(87, 18)
        Me.prBarMSN.TabIndex = 6
        '
        'lbKeyMSN
        '
        Me.lbKeyMSN.Location = New System.Drawing.Point(5, 80)
        Me.lbKeyMSN.Name = "lbKeyMSN"
        Me.lbKeyMSN.Size = New System.Drawing.Size(49, 13)
        Me.lbKeyMSN.TabIndex = 5
        Me.lbKeyMSN.Text = "Keyword :"
        '
        'lbPRMSN
        '
        Me.lbPRMSN.Location = New System.Drawing.Point(115, 42)
        Me.lbPRMSN.Name = "lbPRMSN"
        Me.lbPRMSN.Size = New System.Drawing.Size(55, 13)
        Me.lbPRMSN.TabIndex = 3
        Me.lbPRMSN.Text = "PageRank :"
        '
        'lbBackMSN
        '
        Me.lbBackMSN.Location = New System.Drawing.Point(5, 61)
        Me.lbBackMSN.Name = "lbBackMSN"
        Me.lbBackMSN.Size = New System.Drawing.Size(49, 13)
        Me.lbBackMSN.TabIndex = 2
        Me.lbBackMSN.Text = "Backlinks :"
        '
        'lbPosMSN
        '
        Me.lbPosMSN.Location = New System.Drawing.Point(5, 42)
        Me.lbPosMSN.Name = "lbPosMSN"
        Me.lbPosMSN.Size = New System.Drawing.Size(44, 13)
        Me.lbPosMSN.TabIndex = 1
        Me.lbPosMSN.Text = "Position :"
        '
        'lbSitoMSN
        '
        Me.lbSitoMSN.Location = New System.Drawing.Point(5, 23)
        Me.lbSitoMSN.Name = "lbSitoMSN"
        Me.lbSitoMSN.Size = New System.Drawing.Size(55, 13)
        Me.lbSitoMSN.TabIndex = 0
        Me.lbSitoMSN.Text = "Site Name :"
        '
        'PanelControl5
        '
        Me.PanelControl5.Controls.Add(Me.SimpleButton2)
        Me.PanelControl5.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelControl5.Location = New System.Drawing.Point(2, 98)
        Me.PanelControl5.Name = "PanelControl5"
        Me.PanelControl5.Size = New System.Drawing.Size(219, 33)
        Me.PanelControl5.TabIndex = 2
        '
        'SimpleButton2
        '
        Me.SimpleButton2.Location = New System.Drawing.Point(127, 5)
        Me.SimpleButton2.Name = "SimpleButton2"
        Me.SimpleButton2.Size = New System.Drawing.Size(86, 23)
        Me.SimpleButton2.TabIndex = 1
        Me.SimpleButton2.Text = "Export Results"
        '
        'YahooTAB
        '
        Me.YahooTAB.Controls.Add(Me.lbYahoo)
        Me.YahooTAB.Controls.Add(Me.PanelControl3)
        Me.YahooTAB.Name = "YahooTAB"
        Me.YahooTAB.Size = New System.Drawing.Size(223, 548)
        Me.YahooTAB.Text = "Yahoo"
        '
        'lbYahoo
        '
        Me.lbYahoo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbYahoo.LeftCoord = 0
        Me.lbYahoo.Location = New System.Drawing.Point(0, 0)
        Me.lbYahoo.Name = "lbYahoo"
        Me.lbYahoo.Size = New System.Drawing.Size(223, 415)
        Me.lbYahoo.TabIndex = 3
        '
        'PanelControl3
        '
        Me.PanelControl3.Controls.Add(Me.GroupControl2)
        Me.PanelControl3.Controls.Add(Me.PanelControl6)
        Me.PanelControl3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelControl3.Location = New System.Drawing.Point(0, 415)
        Me.PanelControl3.Name = "PanelControl3"
        Me.PanelControl3.Size = New System.Drawing.Size(223, 133)
        Me.PanelControl3.TabIndex = 2
        '
        'GroupControl2
        '
        Me.GroupControl2.Controls.Add(Me.prBarYahoo)
        Me.GroupControl2.Controls.Add(Me.lbKeyYahoo)
        Me.GroupControl2.Controls.Add(Me.lbPRYahoo)
        Me.GroupControl2.Controls.Add(Me.lbBackYahoo)
        Me.GroupControl2.Controls.Add(Me.lbPosYahoo)
        Me.GroupControl2.Controls.Add(Me.lbSitoYahoo)
        Me.GroupControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl2.Location = New System.Drawing.Point(2, 2)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(219, 96)
        Me.GroupControl2.TabIndex = 3
        Me.GroupControl2.Text = "Site Infos"
        '
        'prBarYahoo
        '
        Me.prBarYahoo.Location = New System.Drawing.Point(197, 40)
        Me.prBarYahoo.Name = "prBarYahoo"
        Me.prBarYahoo.Properties.Maximum = 10
        Me.prBarYahoo.Size = New System.Drawing.Size(87, 18)
        Me.prBarYahoo.TabIndex = 6
        '
        'lbKeyYahoo
        '
        Me.lbKeyYahoo.Location = New System.Drawing.Point(5, 80)
        Me.lbKeyYahoo.Name = "lbKeyYahoo"
        Me.lbKeyYahoo.Size = New System.Drawing.Size(49, 13)
        Me.lbKeyYahoo.TabIndex = 5
        Me.lbKeyYahoo.Text = "Keyword :"
        '
        'lbPRYahoo
        '
        Me.lbPRYahoo.Location = New System.Drawing.Point(115, 42)
        Me.lbPRYahoo.Name = "lbPRYahoo"
        Me.lbPRYahoo.Size = New System.Drawing.Size(55, 13)
        Me.lbPRYahoo.TabIndex = 3
        Me.lbPRYahoo.Text = "PageRank :"
        '
        'lbBackYahoo
        '
        Me.lbBackYahoo.Location = New System.Drawing.Point(5, 61)
        Me.lbBackYahoo.Name = "lbBackYahoo"
        Me.lbBackYahoo.Size = New System.Drawing.Size(49, 13)
        Me.lbBackYahoo.TabIndex = 2
        Me.lbBackYahoo.Text = "Backlinks :"
        '
        'lbPosYahoo
        '
        Me.lbPosYahoo.Location = New System.Drawing.Point(5, 42)
        Me.lbPosYahoo.Name = "lbPosYahoo"
        Me.lbPosYahoo.Size = New System.Drawing.Size(44, 13)
        Me.lbPosYahoo.TabIndex = 1
        Me.lbPosYahoo.Text = "Position :"
        '
        'lbSitoYahoo
        '
        Me.lbSitoYahoo.Location = New System.Drawing.Point(5, 23)
        Me.lbSitoYahoo.Name = "lbSitoYahoo"
        Me.lbSitoYahoo.Size = New System.Drawing.Size(55, 13)
        Me.lbSitoYahoo.TabIndex = 0
        Me.lbSitoYahoo.Text = "Site Name :"
        '
        'PanelControl6
        '
        Me.PanelControl6.Controls.Add(Me.SimpleButton3)
        Me.PanelControl6.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelControl6.Location = New System.Drawing.Point(2, 98)
        Me.PanelControl6.Name = "PanelControl6"
        Me.PanelControl6.Size = New System.Drawing.Size(219, 33)
        Me.PanelControl6.TabIndex = 2
        '
        'SimpleButton3
        '
        Me.SimpleButton3.Location = New System.Drawing.Point(127, 5)
        Me.SimpleButton3.Name = "SimpleButton3"
        Me.SimpleButton3.Size = New System.Drawing.Size(86, 23)
        Me.SimpleButton3.TabIndex = 1
        Me.SimpleButton3.Text = "Export Results"
        '
        'g1
        '
        Me.g1.EmbeddedNavigator.Name = ""
        Me.g1.Location = New System.Drawing.Point(7, 45)
        Me.g1.MainView = Me.GridView1
        Me.g1.Name = "g1"
        Me.g1.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.pb, Me.RepositoryItemHyperLinkEdit1})
        Me.g1.Size = New System.Drawing.Size(588, 340)
        Me.g1.TabIndex = 4
        Me.g1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
        Me.GridView1.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.Action, Me.Engine, Me.colKey, Me.LastPosition, Me.Result, Me.Change, Me.Progress, Me.userAction})
        Me.GridView1.GridControl = Me.g1
        Me.GridView1.Name = "GridView1"
        '
        'Action
        '
        Me.Action.Caption = "Site"
        Me.Action.FieldName = "name"
        Me.Action.Name = "Action"
        Me.Action.Visible = True
        Me.Action.VisibleIndex = 0
        Me.Action.Width = 109
        '
        'Engine
        '
        Me.Engine.Caption = "Engine"
        Me.Engine.FieldName = "EngineName"
        Me.Engine.Name = "Engine"
        Me.Engine.Visible = True
        Me.Engine.VisibleIndex = 1
        Me.Engine.Width = 51
        '
        'colKey
        '
        Me.colKey.Caption = "Keyword"
        Me.colKey.FieldName = "selKeyword"
        Me.colKey.Name = "colKey"
        Me.colKey.Visible = True
        Me.colKey.VisibleIndex = 2
        Me.colKey.Width = 77
        '
        'LastPosition
        '
        Me.LastPosition.Caption = "Last"
        Me.LastPosition.FieldName = "lastResult"
        Me.LastPosition.Name = "LastPosition"
        Me.LastPosition.Visible = True
        Me.LastPosition.VisibleIndex = 3
        Me.LastPosition.Width = 52
        '
        'Result
        '
        Me.Result.Caption = "Result"
        Me.Result.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Result.FieldName = "result"
        Me.Result.Name = "Result"
        Me.Result.SortMode = DevExpress.XtraGrid.ColumnSortMode.Value
        Me.Result.UnboundType = DevExpress.Data.UnboundColumnType.Integer
        Me.Result.Visible = True
        Me.Result.VisibleIndex = 4
        Me.Result.Width = 55
        '
        'Change
        '
        Me.Change.Caption = "Change"
        Me.Change.FieldName = "Change"
        Me.Change.Name = "Change"
        Me.Change.Visible = True
        Me.Change.VisibleIndex = 5
        '
        'Progress
        '
        Me.Progress.Caption = "Progress"
        Me.Progress.ColumnEdit = Me.pb
        Me.Progress.FieldName = "progress"
        Me.Progress.Name = "Progress"
        Me.Progress.Visible = True
        Me.Progress.VisibleIndex = 6
        Me.Progress.Width = 107
        '
        'pb
        '
        Me.pb.Name = "pb"
        Me.pb.ShowTitle = True
        Me.pb.Step = 1
        '
        'userAction
        '
        Me.userAction.Caption = "Action"
        Me.userAction.ColumnEdit = Me.RepositoryItemHyperLinkEdit1
        Me.userAction.FieldName = "ActionByStatus"
        Me.userAction.Name = "userAction"
        Me.userAction.Visible = True
        Me.userAction.VisibleIndex = 7
        Me.userAction.Width = 47
        '
        'RepositoryItemHyperLinkEdit1
        '
        Me.RepositoryItemHyperLinkEdit1.AutoHeight = False
        Me.RepositoryItemHyperLinkEdit1.Name = "RepositoryItemHyperLinkEdit1"
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.CustomizationFormText = "LayoutControlGroup1"
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem1, Me.LayoutControlItem2, Me.LayoutControlItem3, Me.SplitterItem1, Me.SplitterItem2, Me.LayoutControlItem4, Me.LayoutControlItem5})
        Me.LayoutControlGroup1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup1.Name = "LayoutControlGroup1"
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(850, 592)
        Me.LayoutControlGroup1.Spacing = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.LayoutControlGroup1.Text = "LayoutControlGroup1"
        Me.LayoutControlGroup1.TextVisible = False
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.g1
        Me.LayoutControlItem1.CustomizationFormText = "LayoutControlItem1"
        Me.LayoutControlItem1.Location = New System.Drawing.Point(0, 38)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(599, 351)
        Me.LayoutControlItem1.Text = "LayoutControlItem1"
        Me.LayoutControlItem1.TextLocation = DevExpress.Utils.Locations.Left
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem1.TextToControlDistance = 0
        Me.LayoutControlItem1.TextVisible = False
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.TabComp
        Me.LayoutControlItem2.CustomizationFormText = "LayoutControlItem2"
        Me.LayoutControlItem2.Location = New System.Drawing.Point(605, 0)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(243, 590)
        Me.LayoutControlItem2.Text = "LayoutControlItem2"
        Me.LayoutControlItem2.TextLocation = DevExpress.Utils.Locations.Left
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem2.TextToControlDistance = 0
        Me.LayoutControlItem2.TextVisible = False
        '
        'LayoutControlItem3
        '
        Me.LayoutControlItem3.Control = Me.XtraTabControl1
        Me.LayoutControlItem3.CustomizationFormText = "LayoutControlItem3"
        Me.LayoutControlItem3.Location = New System.Drawing.Point(0, 426)
        Me.LayoutControlItem3.Name = "LayoutControlItem3"
        Me.LayoutControlItem3.Size = New System.Drawing.Size(599, 164)
        Me.LayoutControlItem3.Text = "LayoutControlItem3"
        Me.LayoutControlItem3.TextLocation = DevExpress.Utils.Locations.Left
        Me.LayoutControlItem3.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem3.TextToControlDistance = 0
        Me.LayoutControlItem3.TextVisible = False
        '
        'SplitterItem1
        '
        Me.SplitterItem1.CustomizationFormText = "SplitterItem1"
        Me.SplitterItem1.Location = New System.Drawing.Point(0, 389)
        Me.SplitterItem1.Name = "SplitterItem1"
        Me.SplitterItem1.Size = New System.Drawing.Size(599, 6)
        '
        'SplitterItem2
        '
        Me.SplitterItem2.CustomizationFormText = "SplitterItem2"
        Me.SplitterItem2.Location = New System.Drawing.Point(599, 0)
        Me.SplitterItem2.Name = "SplitterItem2"
        Me.SplitterItem2.Size = New System.Drawing.Size(6, 590)
        '
        'LayoutControlItem4
        '
        Me.LayoutControlItem4.Control = Me.PanelControl7
        Me.LayoutControlItem4.CustomizationFormText = "LayoutControlItem4"
        Me.LayoutControlItem4.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem4.MaxSize = New System.Drawing.Size(0, 38)
        Me.LayoutControlItem4.MinSize = New System.Drawing.Size(111, 38)
        Me.LayoutControlItem4.Name = "LayoutControlItem4"
        Me.LayoutControlItem4.Size = New System.Drawing.Size(599, 38)
        Me.LayoutControlItem4.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem4.Text = "LayoutControlItem4"
        Me.LayoutControlItem4.TextLocation = DevExpress.Utils.Locations.Left
        Me.LayoutControlItem4.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem4.TextToControlDistance = 0
        Me.LayoutControlItem4.TextVisible = False
        '
        'LayoutControlItem5
        '
        Me.LayoutControlItem5.Control = Me.PanelControl8
        Me.LayoutControlItem5.CustomizationFormText = "Select dates"
        Me.LayoutControlItem5.Location = New System.Drawing.Point(0, 395)
        Me.LayoutControlItem5.MaxSize = New System.Drawing.Size(0, 31)
        Me.LayoutControlItem5.MinSize = New System.Drawing.Size(175, 31)
        Me.LayoutControlItem5.Name = "LayoutControlItem5"
        Me.LayoutControlItem5.Size = New System.Drawing.Size(599, 31)
        Me.LayoutControlItem5.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem5.Text = "Select dates"
        Me.LayoutControlItem5.TextLocation = DevExpress.Utils.Locations.Left
        Me.LayoutControlItem5.TextSize = New System.Drawing.Size(59, 20)
        '
        'BarManager1
        '
        Me.BarManager1.DockControls.Add(Me.barDockControlTop)
        Me.BarManager1.DockControls.Add(Me.barDockControlBottom)
        Me.BarManager1.DockControls.Add(Me.barDockControlLeft)
        Me.BarManager1.DockControls.Add(Me.barDockControlRight)
        Me.BarManager1.Form = Me
        Me.BarManager1.Images = Me.imageCollection1
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.btnAnalise, Me.BarButtonItem1, Me.btnResetGoogle, Me.btnExportImageGoogle, Me.btnGoogleExportHTML, Me.btnMSNClearZoom, Me.btnMSNExportImage, Me.btnClearMSN, Me.btnExportImageMSN, Me.btnClearYahoo, Me.btnExportImageYahoo})
        Me.BarManager1.MaxItemId = 11
        '
        'GoogleChartMenu
        '
        Me.GoogleChartMenu.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.btnResetGoogle), New DevExpress.XtraBars.LinkPersistInfo(Me.btnExportImageGoogle)})
        Me.GoogleChartMenu.Manager = Me.BarManager1
        Me.GoogleChartMenu.Name = "GoogleChartMenu"
        '
        'btnResetGoogle
        '
        Me.btnResetGoogle.Caption = "Clear zooming"
        Me.btnResetGoogle.Id = 2
        Me.btnResetGoogle.Name = "btnResetGoogle"
        '
        'btnExportImageGoogle
        '
        Me.btnExportImageGoogle.Caption = "Export to Image"
        Me.btnExportImageGoogle.Id = 3
        Me.btnExportImageGoogle.Name = "btnExportImageGoogle"
        '
        'MSNChartMenu
        '
        Me.MSNChartMenu.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.btnClearMSN), New DevExpress.XtraBars.LinkPersistInfo(Me.btnExportImageMSN)})
        Me.MSNChartMenu.Manager = Me.BarManager1
        Me.MSNChartMenu.Name = "MSNChartMenu"
        '
        'btnClearMSN
        '
        Me.btnClearMSN.Caption = "Clear zooming"
        Me.btnClearMSN.Id = 7
        Me.btnClearMSN.Name = "btnClearMSN"
        '
        'btnExportImageMSN
        '
        Me.btnExportImageMSN.Caption = "Export to Image"
        Me.btnExportImageMSN.Id = 8
        Me.btnExportImageMSN.Name = "btnExportImageMSN"
        '
        'YahooChartMenu
        '
        Me.YahooChartMenu.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.btnClearYahoo), New DevExpress.XtraBars.LinkPersistInfo(Me.btnExportImageYahoo)})
        Me.YahooChartMenu.Manager = Me.BarManager1
        Me.YahooChartMenu.Name = "YahooChartMenu"
        '
        'btnClearYahoo
        '
        Me.btnClearYahoo.Caption = "Clear zooming"
        Me.btnClearYahoo.Id = 9
        Me.btnClearYahoo.Name = "btnClearYahoo"
        '
        'btnExportImageYahoo
        '
        Me.btnExportImageYahoo.Caption = "Export to Image"
        Me.btnExportImageYahoo.Id = 10
        Me.btnExportImageYahoo.Name = "btnExportImageYahoo"
        '
        'imageCollection1
        '
        Me.imageCollection1.ImageSize = New System.Drawing.Size(32, 32)
        Me.imageCollection1.ImageStream = CType(resources.GetObject("imageCollection1.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        '
        'btnAnalise
        '
        Me.btnAnalise.Caption = "Analise Site"
        Me.btnAnalise.Id = 0
        Me.btnAnalise.Name = "btnAnalise"
        '
        'BarButtonItem1
        '
        Me.BarButtonItem1.Caption = "Analise site"
        Me.BarButtonItem1.Id = 1
        Me.BarButtonItem1.ImageIndex = 11
        Me.BarButtonItem1.Name = "BarButtonItem1"
        Me.BarButtonItem1.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'btnGoogleExportHTML
        '
        Me.btnGoogleExportHTML.Caption = "Export to HTML"
        Me.btnGoogleExportHTML.Id = 4
        Me.btnGoogleExportHTML.Name = "btnGoogleExportHTML"
        '
        'btnMSNClearZoom
        '
        Me.btnMSNClearZoom.Caption = "Clear Zooming"
        Me.btnMSNClearZoom.Id = 5
        Me.btnMSNClearZoom.Name = "btnMSNClearZoom"
        '
        'btnMSNExportImage
        '
        Me.btnMSNExportImage.Caption = "Export to image"
        Me.btnMSNExportImage.Id = 6
        Me.btnMSNExportImage.Name = "btnMSNExportImage"
        '
        'PopupMenu1
        '
        Me.PopupMenu1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem1)})
        Me.PopupMenu1.Manager = Me.BarManager1
        Me.PopupMenu1.Name = "PopupMenu1"
        '
        'frmCompetitors
        '
        Me.ClientSize = New System.Drawing.Size(850, 592)
        Me.Controls.Add(Me.LayoutControl1)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.Name = "frmCompetitors"
        Me.Text = "frmCompetitors"
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl1.ResumeLayout(False)
        CType(Me.PanelControl8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl8.ResumeLayout(False)
        Me.PanelControl8.PerformLayout()
        CType(Me.DateEdit2.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DateEdit2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DateEdit1.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DateEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl7.ResumeLayout(False)
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabControl1.ResumeLayout(False)
        Me.tabGGoogle.ResumeLayout(False)
        CType(XyDiagram1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(PointSeriesLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(LineSeriesView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(LineSeriesView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GoogleChart, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabGMSN.ResumeLayout(False)
        CType(XyDiagram2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(PointSeriesLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(LineSeriesView3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(LineSeriesView4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MSNChart, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabGYahoo.ResumeLayout(False)
        CType(XyDiagram3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(PointSeriesLabel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(LineSeriesView5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(LineSeriesView6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.YahooChart, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TabComp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabComp.ResumeLayout(False)
        Me.GoogleTAB.ResumeLayout(False)
        CType(Me.lbGoogle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        CType(Me.gpInfo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gpInfo.ResumeLayout(False)
        Me.gpInfo.PerformLayout()
        CType(Me.prBarGoogle.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl4.ResumeLayout(False)
        Me.MSNTab.ResumeLayout(False)
        CType(Me.lbMSN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl2.ResumeLayout(False)
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.GroupControl1.PerformLayout()
        CType(Me.prBarMSN.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl5.ResumeLayout(False)
        Me.YahooTAB.ResumeLayout(False)
        CType(Me.lbYahoo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl3.ResumeLayout(False)
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        Me.GroupControl2.PerformLayout()
        CType(Me.prBarYahoo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl6.ResumeLayout(False)
        CType(Me.g1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemHyperLinkEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitterItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitterItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GoogleChartMenu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MSNChartMenu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.YahooChartMenu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imageCollection1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupMenu1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
