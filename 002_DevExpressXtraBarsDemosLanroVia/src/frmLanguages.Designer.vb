<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLanguages
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.gLang = New DevExpress.XtraGrid.GridControl
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.colLang = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colGoogle = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colMSN = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colYahoo = New DevExpress.XtraGrid.Columns.GridColumn
        CType(Me.gLang, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'gLang
        '
        Me.gLang.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'gLang.EmbeddedNavigator
        '
        Me.gLang.EmbeddedNavigator.Name = ""
        Me.gLang.Location = New System.Drawing.Point(0, 0)
        Me.gLang.MainView = Me.GridView1
        Me.gLang.Name = "gLang"
        Me.gLang.Size = New System.Drawing.Size(684, 519)
        Me.gLang.TabIndex = 0
        Me.gLang.UseEmbeddedNavigator = True
        Me.gLang.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
        Me.GridView1.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colLang, Me.colGoogle, Me.colMSN, Me.colYahoo})
        Me.GridView1.GridControl = Me.gLang
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsView.NewItemRowPosition = DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.Bottom
        '
        'colLang
        '
        Me.colLang.Caption = "Language"
        Me.colLang.FieldName = "LanguageName"
        Me.colLang.Name = "colLang"
        Me.colLang.Visible = True
        Me.colLang.VisibleIndex = 0
        '
        'colGoogle
        '
        Me.colGoogle.Caption = "Google Code"
        Me.colGoogle.FieldName = "GoogleCode"
        Me.colGoogle.Name = "colGoogle"
        Me.colGoogle.Visible = True
        Me.colGoogle.VisibleIndex = 1
        '
        'colMSN
        '
        Me.colMSN.Caption = "MSN Code"
        Me.colMSN.FieldName = "MSNCode"
        Me.colMSN.Name = "colMSN"
        Me.colMSN.Visible = True
        Me.colMSN.VisibleIndex = 2
        '
        'colYahoo
        '
        Me.colYahoo.Caption = "Yahoo Code"
        Me.colYahoo.FieldName = "YahooCode"
        Me.colYahoo.Name = "colYahoo"
        Me.colYahoo.Visible = True
        Me.colYahoo.VisibleIndex = 3
        '
        'frmLanguages
        '
        Me.ClientSize = New System.Drawing.Size(684, 519)
        Me.Controls.Add(Me.gLang)
        Me.Name = "frmLanguages"
        Me.Text = "frmLanguages"
        CType(Me.gLang, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents gLang As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colLang As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colGoogle As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colMSN As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colYahoo As DevExpress.XtraGrid.Columns.GridColumn
End Class
