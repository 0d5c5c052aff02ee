<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmProgress
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.g1 = New DevExpress.XtraGrid.GridControl()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.Action = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Status = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Progress = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.pb = New DevExpress.XtraEditors.Repository.RepositoryItemProgressBar()
        Me.Result = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colKey = New DevExpress.XtraGrid.Columns.GridColumn()
        CType(Me.g1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'g1
        '
        Me.g1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.g1.EmbeddedNavigator.Name = ""
        Me.g1.Location = New System.Drawing.Point(0, 0)
        Me.g1.MainView = Me.GridView1
        Me.g1.Name = "g1"
        Me.g1.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.pb})
        Me.g1.Size = New System.Drawing.Size(679, 588)
        Me.g1.TabIndex = 0
        Me.g1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
        Me.GridView1.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.Action, Me.Status, Me.Progress, Me.Result, Me.colKey})
        Me.GridView1.GridControl = Me.g1
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsBehavior.Editable = False
        '
        'Action
        '
        Me.Action.Caption = "Action"
        Me.Action.FieldName = "name"
        Me.Action.Name = "Action"
        Me.Action.Visible = True
        Me.Action.VisibleIndex = 0
        Me.Action.Width = 303
        '
        'Status
        '
        Me.Status.Caption = "Status"
        Me.Status.FieldName = "status"
        Me.Status.Name = "Status"
        Me.Status.Visible = True
        Me.Status.VisibleIndex = 2
        Me.Status.Width = 103
        '
        'Progress
        '
        Me.Progress.Caption = "Progress"
        Me.Progress.ColumnEdit = Me.pb
        Me.Progress.FieldName = "progress"
        Me.Progress.Name = "Progress"
        Me.Progress.Visible = True
        Me.Progress.VisibleIndex = 4
        Me.Progress.Width = 252
        '
        'pb
        '
        Me.pb.Name = "pb"
        Me.pb.Step = 1
        '
        'Result
        '
        Me.Result.Caption = "Result"
        Me.Result.FieldName = "result"
        Me.Result.Name = "Result"
        Me.Result.Visible = True
        Me.Result.VisibleIndex = 3
        '
        'colKey
        '
        Me.colKey.Caption = "Keyword"
        Me.colKey.FieldName = "selKeyword"
        Me.colKey.Name = "colKey"
        Me.colKey.Visible = True
        Me.colKey.VisibleIndex = 1
        '
        'frmProgress
        '
        Me.ClientSize = New System.Drawing.Size(679, 588)
        Me.Controls.Add(Me.g1)
        Me.Name = "frmProgress"
        Me.Text = "Check Ranking for your site"
        CType(Me.g1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents g1 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents Action As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Status As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Progress As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents pb As DevExpress.XtraEditors.Repository.RepositoryItemProgressBar
    Friend WithEvents Result As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colKey As DevExpress.XtraGrid.Columns.GridColumn
End Class
