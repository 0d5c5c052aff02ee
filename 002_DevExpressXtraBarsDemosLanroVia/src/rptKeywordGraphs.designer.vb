<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class rptKeywordGraphs
  Inherits DevExpress.XtraReports.UI.XtraReport

  'Required by the Report Designer
  Private components As System.ComponentModel.IContainer

  'NOTE: The following procedure is required by the Report Designer
  'It can be modified using the Report Designer.  
  'Do not modify it using the code editor.
  <System.Diagnostics.DebuggerNonUserCode()> _
  Protected Overrides Sub Dispose(ByVal disposing As Boolean)
    If disposing AndAlso Not (components Is Nothing) Then
      components.Dispose()
    End If
    MyBase.Dispose(disposing)
  End Sub

  'NOTE: The following procedure is required by the Report Designer
  'It can be modified using the Report Designer.  
  'Do not modify it using the code editor.
  <System.Diagnostics.DebuggerStepThrough()> _
  Private Sub InitializeComponent()
    Dim XyDiagram1 As DevExpress.XtraCharts.XYDiagram = New DevExpress.XtraCharts.XYDiagram()
    Dim Series1 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
    Dim LineSeriesView1 As DevExpress.XtraCharts.LineSeriesView = New DevExpress.XtraCharts.LineSeriesView()
    Dim LineSeriesView2 As DevExpress.XtraCharts.LineSeriesView = New DevExpress.XtraCharts.LineSeriesView()
    Dim ChartTitle1 As DevExpress.XtraCharts.ChartTitle = New DevExpress.XtraCharts.ChartTitle()
    Dim XyDiagram2 As DevExpress.XtraCharts.XYDiagram = New DevExpress.XtraCharts.XYDiagram()
    Dim Series2 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
    Dim LineSeriesView3 As DevExpress.XtraCharts.LineSeriesView = New DevExpress.XtraCharts.LineSeriesView()
    Dim LineSeriesView4 As DevExpress.XtraCharts.LineSeriesView = New DevExpress.XtraCharts.LineSeriesView()
    Dim ChartTitle2 As DevExpress.XtraCharts.ChartTitle = New DevExpress.XtraCharts.ChartTitle()
    Dim XyDiagram3 As DevExpress.XtraCharts.XYDiagram = New DevExpress.XtraCharts.XYDiagram()
    Dim Series3 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
    Dim LineSeriesView5 As DevExpress.XtraCharts.LineSeriesView = New DevExpress.XtraCharts.LineSeriesView()
    Dim LineSeriesView6 As DevExpress.XtraCharts.LineSeriesView = New DevExpress.XtraCharts.LineSeriesView()
    Dim ChartTitle3 As DevExpress.XtraCharts.ChartTitle = New DevExpress.XtraCharts.ChartTitle()
    Me.Detail = New DevExpress.XtraReports.UI.DetailBand()
    Me.googleCh = New DevExpress.XtraReports.UI.XRChart()
    Me.txtKey = New DevExpress.XtraReports.UI.XRLabel()
    Me.PageHeader = New DevExpress.XtraReports.UI.PageHeaderBand()
    Me.XrLabel1 = New DevExpress.XtraReports.UI.XRLabel()
    Me.XrLabel2 = New DevExpress.XtraReports.UI.XRLabel()
    Me.MSNCh = New DevExpress.XtraReports.UI.XRChart()
    Me.YahooCh = New DevExpress.XtraReports.UI.XRChart()
    CType(Me.googleCh, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(XyDiagram1, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Series1, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(LineSeriesView1, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(LineSeriesView2, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.MSNCh, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(XyDiagram2, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Series2, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(LineSeriesView3, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(LineSeriesView4, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.YahooCh, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(XyDiagram3, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Series3, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(LineSeriesView5, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(LineSeriesView6, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
    '
    'Detail
    '
    Me.Detail.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.YahooCh, Me.MSNCh, Me.XrLabel2, Me.googleCh, Me.txtKey})
    Me.Detail.Height = 1066
    Me.Detail.Name = "Detail"
    '
    'googleCh
    '
    XyDiagram1.AxisY.Range.SideMarginsEnabled = True
    XyDiagram1.AxisY.Reverse = True
    XyDiagram1.AxisX.GridLines.Visible = True
    XyDiagram1.AxisX.Label.Angle = -45
    XyDiagram1.AxisX.Range.SideMarginsEnabled = True
    XyDiagram1.AxisX.DateTimeOptions.FormatString = "dd/MM/yyyy"
    XyDiagram1.AxisX.Tickmarks.MinorVisible = False
    XyDiagram1.AxisX.Title.Alignment = System.Drawing.StringAlignment.Near
    Me.googleCh.Diagram = XyDiagram1
    Me.googleCh.Location = New System.Drawing.Point(8, 42)
    Me.googleCh.Name = "googleCh"
    Me.googleCh.ParentStyleUsing.UseBackColor = False
    Me.googleCh.ParentStyleUsing.UseBorderColor = False
    Me.googleCh.ParentStyleUsing.UseBorders = False
    Series1.PointOptionsTypeName = "PointOptions"
    Series1.View = LineSeriesView1
    Series1.Name = "Series 1"
    Me.googleCh.Series.AddRange(New DevExpress.XtraCharts.Series() {Series1})
    Me.googleCh.SeriesDataMember = ""
    Me.googleCh.SeriesTemplate.PointOptionsTypeName = "PointOptions"
    Me.googleCh.SeriesTemplate.View = LineSeriesView2
    Me.googleCh.SeriesTemplate.ValueDataMembersSerializable = "Table1.Position"
    Me.googleCh.Size = New System.Drawing.Size(634, 233)
    ChartTitle1.Text = "Google Ranking"
    Me.googleCh.Titles.AddRange(New DevExpress.XtraCharts.ChartTitle() {ChartTitle1})
    '
    'txtKey
    '
    Me.txtKey.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold)
    Me.txtKey.Location = New System.Drawing.Point(100, 8)
    Me.txtKey.Name = "txtKey"
    Me.txtKey.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
    Me.txtKey.ParentStyleUsing.UseFont = False
    Me.txtKey.Size = New System.Drawing.Size(300, 25)
    Me.txtKey.Text = "txtKey"
    '
    'PageHeader
    '
    Me.PageHeader.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrLabel1})
    Me.PageHeader.Height = 41
    Me.PageHeader.Name = "PageHeader"
    '
    'XrLabel1
    '
    Me.XrLabel1.Font = New System.Drawing.Font("Verdana", 20.0!)
    Me.XrLabel1.Location = New System.Drawing.Point(0, 0)
    Me.XrLabel1.Name = "XrLabel1"
    Me.XrLabel1.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
    Me.XrLabel1.ParentStyleUsing.UseFont = False
    Me.XrLabel1.Size = New System.Drawing.Size(242, 34)
    Me.XrLabel1.Text = "Keywords Trend"
    '
    'XrLabel2
    '
    Me.XrLabel2.Font = New System.Drawing.Font("Verdana", 9.75!)
    Me.XrLabel2.Location = New System.Drawing.Point(8, 10)
    Me.XrLabel2.Name = "XrLabel2"
    Me.XrLabel2.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
    Me.XrLabel2.ParentStyleUsing.UseFont = False
    Me.XrLabel2.Size = New System.Drawing.Size(92, 17)
    Me.XrLabel2.Text = "KEYWORD:"
    '
    'MSNCh
    '
    XyDiagram2.AxisY.Range.SideMarginsEnabled = True
    XyDiagram2.AxisY.Reverse = True
    XyDiagram2.AxisX.GridLines.Visible = True
    XyDiagram2.AxisX.Label.Angle = -45
    XyDiagram2.AxisX.Range.SideMarginsEnabled = True
    XyDiagram2.AxisX.DateTimeOptions.FormatString = "dd/MM/yyyy"
    XyDiagram2.AxisX.Tickmarks.MinorVisible = False
    XyDiagram2.AxisX.Title.Alignment = System.Drawing.StringAlignment.Near
    Me.MSNCh.Diagram = XyDiagram2
    Me.MSNCh.Location = New System.Drawing.Point(8, 283)
    Me.MSNCh.Name = "MSNCh"
    Me.MSNCh.ParentStyleUsing.UseBackColor = False
    Me.MSNCh.ParentStyleUsing.UseBorderColor = False
    Me.MSNCh.ParentStyleUsing.UseBorders = False
    Series2.PointOptionsTypeName = "PointOptions"
    Series2.View = LineSeriesView3
    Series2.Name = "Series 1"
    Me.MSNCh.Series.AddRange(New DevExpress.XtraCharts.Series() {Series2})
    Me.MSNCh.SeriesDataMember = ""
    Me.MSNCh.SeriesTemplate.PointOptionsTypeName = "PointOptions"
    Me.MSNCh.SeriesTemplate.View = LineSeriesView4
    Me.MSNCh.SeriesTemplate.ValueDataMembersSerializable = "Table1.Position"
    Me.MSNCh.Size = New System.Drawing.Size(634, 233)
    ChartTitle2.Text = "MSN Ranking"
    Me.MSNCh.Titles.AddRange(New DevExpress.XtraCharts.ChartTitle() {ChartTitle2})
    '
    'YahooCh
    '
    XyDiagram3.AxisY.Range.SideMarginsEnabled = True
    XyDiagram3.AxisY.Reverse = True
    XyDiagram3.AxisX.GridLines.Visible = True
    XyDiagram3.AxisX.Label.Angle = -45
    XyDiagram3.AxisX.Range.SideMarginsEnabled = True
    XyDiagram3.AxisX.DateTimeOptions.FormatString = "dd/MM/yyyy"
    XyDiagram3.AxisX.Tickmarks.MinorVisible = False
    XyDiagram3.AxisX.Title.Alignment = System.Drawing.StringAlignment.Near
    Me.YahooCh.Diagram = XyDiagram3
    Me.YahooCh.Location = New System.Drawing.Point(8, 525)
    Me.YahooCh.Name = "YahooCh"
    Me.YahooCh.ParentStyleUsing.UseBackColor = False
    Me.YahooCh.ParentStyleUsing.UseBorderColor = False
    Me.YahooCh.ParentStyleUsing.UseBorders = False
    Series3.PointOptionsTypeName = "PointOptions"
    Series3.View = LineSeriesView5
    Series3.Name = "Series 1"
    Me.YahooCh.Series.AddRange(New DevExpress.XtraCharts.Series() {Series3})
    Me.YahooCh.SeriesDataMember = ""
    Me.YahooCh.SeriesTemplate.PointOptionsTypeName = "PointOptions"
    Me.YahooCh.SeriesTemplate.View = LineSeriesView6
    Me.YahooCh.SeriesTemplate.ValueDataMembersSerializable = "Table1.Position"
    Me.YahooCh.Size = New System.Drawing.Size(634, 233)
    ChartTitle3.Text = "Yahoo Ranking"
    Me.YahooCh.Titles.AddRange(New DevExpress.XtraCharts.ChartTitle() {ChartTitle3})
    '
    'rptKeywordGraphs
    '
    Me.Bands.AddRange(New DevExpress.XtraReports.UI.Band() {Me.Detail, Me.PageHeader})
    Me.ShrinkSubReportIconArea = False
    CType(XyDiagram1, System.ComponentModel.ISupportInitialize).EndInit()
    CType(LineSeriesView1, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Series1, System.ComponentModel.ISupportInitialize).EndInit()
    CType(LineSeriesView2, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.googleCh, System.ComponentModel.ISupportInitialize).EndInit()
    CType(XyDiagram2, System.ComponentModel.ISupportInitialize).EndInit()
    CType(LineSeriesView3, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Series2, System.ComponentModel.ISupportInitialize).EndInit()
    CType(LineSeriesView4, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.MSNCh, System.ComponentModel.ISupportInitialize).EndInit()
    CType(XyDiagram3, System.ComponentModel.ISupportInitialize).EndInit()
    CType(LineSeriesView5, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Series3, System.ComponentModel.ISupportInitialize).EndInit()
    CType(LineSeriesView6, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.YahooCh, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

  End Sub
  Friend WithEvents Detail As DevExpress.XtraReports.UI.DetailBand
  Friend WithEvents PageHeader As DevExpress.XtraReports.UI.PageHeaderBand
  Friend WithEvents XrLabel1 As DevExpress.XtraReports.UI.XRLabel
  Friend WithEvents txtKey As DevExpress.XtraReports.UI.XRLabel
  Friend WithEvents googleCh As DevExpress.XtraReports.UI.XRChart
  Friend WithEvents XrLabel2 As DevExpress.XtraReports.UI.XRLabel
  Friend WithEvents YahooCh As DevExpress.XtraReports.UI.XRChart
  Friend WithEvents MSNCh As DevExpress.XtraReports.UI.XRChart

End Class
