' Declares the controls of an XtraForm: popup menus of bar buttons for the Google, MSN and Yahoo
' charts, the MSN and Yahoo ChartControls, and grid columns, date editors, buttons and layout
' items. Public fields let a caller give the form a result limit, a uniqueness flag, a
' SERPCollector, an SEOProject and an SEOLanguage. Private AxisRange fields hold an X and a Y
' range for each of the three charts. The form's components container is released on disposal.
Imports System.ComponentModel
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraCharts
Imports DevExpress.XtraPrinting

<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmCompetitors
    Inherits DevExpress.XtraEditors.XtraForm

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend WithEvents lets other parts of this partial class attach handlers to these items with
    ''' Handles clauses.
    ''' </summary>
    Friend WithEvents btnResetGoogle As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents GoogleChartMenu As DevExpress.XtraBars.PopupMenu
    Friend WithEvents btnExportImageGoogle As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnGoogleExportHTML As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnMSNClearZoom As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnMSNExportImage As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents MSNChart As DevExpress.XtraCharts.ChartControl
    Friend WithEvents YahooChart As DevExpress.XtraCharts.ChartControl
    Friend WithEvents btnClearMSN As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents MSNChartMenu As DevExpress.XtraBars.PopupMenu
    Friend WithEvents btnExportImageMSN As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnClearYahoo As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnExportImageYahoo As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents YahooChartMenu As DevExpress.XtraBars.PopupMenu
    Friend WithEvents SplitterItem2 As DevExpress.XtraLayout.SplitterItem
    Friend WithEvents PanelControl7 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents SimpleButton5 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton4 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LayoutControlItem4 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents SimpleButton6 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LastPosition As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Change As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents PanelControl8 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents SimpleButton7 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents DateEdit2 As DevExpress.XtraEditors.DateEdit
    Friend WithEvents DateEdit1 As DevExpress.XtraEditors.DateEdit
    Friend WithEvents LayoutControlItem5 As DevExpress.XtraLayout.LayoutControlItem

    Private _sites As String
    Private _keywords As String

    Public LimitResults As Int32
    Public isUniqueURL As Boolean


    Public SelSERP As SERPCollector

    Public refProject As SEOProject

    Public selLanguage As SEOLanguage


    ''' <summary>
    ''' Six AxisRange fields, an X and a Y for each of the Google, MSN and Yahoo charts, kept at
    ''' form level so they persist between handler calls.
    ''' </summary>
    Private GoogledefaultRangeX As AxisRange
    Private GoogledefaultRangeY As AxisRange

    Private MSNdefaultRangeX As AxisRange
    Private MSNdefaultRangeY As AxisRange

    Private YahoodefaultRangeX As AxisRange
    Private YahoodefaultRangeY As AxisRange

    Private lastGraphKey As String

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The components container is disposed only when disposing is True, so on the finalizer
        ' path (False) it is left alone. The Nothing check covers a form that never created the
        ' container.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs on both paths so the XtraForm releases its own resources.
        MyBase.Dispose(disposing)
    End Sub

End Class
