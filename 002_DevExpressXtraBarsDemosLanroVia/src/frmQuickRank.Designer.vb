<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmQuickRank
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
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.txtSites = New DevExpress.XtraEditors.MemoEdit
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.txtKeys = New DevExpress.XtraEditors.MemoEdit
        Me.ck1 = New DevExpress.XtraEditors.CheckEdit
        Me.ck2 = New DevExpress.XtraEditors.CheckEdit
        Me.ck3 = New DevExpress.XtraEditors.CheckEdit
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton
        Me.chkPR = New DevExpress.XtraEditors.CheckEdit
        Me.cbResults = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl
        Me.cbLang = New DevExpress.XtraEditors.ComboBoxEdit
        CType(Me.txtSites.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtKeys.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ck1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ck2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ck3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkPR.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbResults.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbLang.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(12, 12)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(262, 13)
        Me.LabelControl1.TabIndex = 0
        Me.LabelControl1.Text = "Enter a list of websites to check rankings (one per line)"
        '
        'txtSites
        '
        Me.txtSites.Location = New System.Drawing.Point(12, 31)
        Me.txtSites.Name = "txtSites"
        Me.txtSites.Size = New System.Drawing.Size(483, 69)
        Me.txtSites.TabIndex = 1
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(12, 109)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(223, 13)
        Me.LabelControl2.TabIndex = 2
        Me.LabelControl2.Text = "Enter a list of keywords to check (one per line)"
        '
        'txtKeys
        '
        Me.txtKeys.Location = New System.Drawing.Point(12, 128)
        Me.txtKeys.Name = "txtKeys"
        Me.txtKeys.Size = New System.Drawing.Size(483, 68)
        Me.txtKeys.TabIndex = 3
        '
        'ck1
        '
        Me.ck1.Location = New System.Drawing.Point(171, 205)
        Me.ck1.Name = "ck1"
        Me.ck1.Properties.Caption = "Google"
        Me.ck1.Size = New System.Drawing.Size(63, 18)
        Me.ck1.TabIndex = 4
        '
        'ck2
        '
        Me.ck2.Location = New System.Drawing.Point(238, 205)
        Me.ck2.Name = "ck2"
        Me.ck2.Properties.Caption = "MSN"
        Me.ck2.Size = New System.Drawing.Size(50, 18)
        Me.ck2.TabIndex = 5
        '
        'ck3
        '
        Me.ck3.Location = New System.Drawing.Point(296, 205)
        Me.ck3.Name = "ck3"
        Me.ck3.Properties.Caption = "Yahoo"
        Me.ck3.Size = New System.Drawing.Size(63, 18)
        Me.ck3.TabIndex = 6
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(12, 207)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(149, 13)
        Me.LabelControl3.TabIndex = 7
        Me.LabelControl3.Text = "Check on these search engines"
        '
        'SimpleButton1
        '
        Me.SimpleButton1.Location = New System.Drawing.Point(420, 314)
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Size = New System.Drawing.Size(75, 23)
        Me.SimpleButton1.TabIndex = 8
        Me.SimpleButton1.Text = "Start"
        '
        'SimpleButton2
        '
        Me.SimpleButton2.Location = New System.Drawing.Point(330, 314)
        Me.SimpleButton2.Name = "SimpleButton2"
        Me.SimpleButton2.Size = New System.Drawing.Size(75, 23)
        Me.SimpleButton2.TabIndex = 9
        Me.SimpleButton2.Text = "Cancel"
        '
        'chkPR
        '
        Me.chkPR.Location = New System.Drawing.Point(12, 226)
        Me.chkPR.Name = "chkPR"
        Me.chkPR.Properties.Caption = "Check PageRank (This task will run slower than normal results providing)"
        Me.chkPR.Size = New System.Drawing.Size(483, 18)
        Me.chkPR.TabIndex = 10
        '
        'cbResults
        '
        Me.cbResults.EditValue = "100"
        Me.cbResults.Location = New System.Drawing.Point(76, 250)
        Me.cbResults.Name = "cbResults"
        Me.cbResults.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cbResults.Properties.Items.AddRange(New Object() {"100", "150", "200", "250", "300", "350", "400", "450", "500", "1000"})
        Me.cbResults.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.cbResults.Size = New System.Drawing.Size(93, 20)
        Me.cbResults.TabIndex = 11
        '
        'LabelControl4
        '
        Me.LabelControl4.Location = New System.Drawing.Point(11, 253)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(59, 13)
        Me.LabelControl4.TabIndex = 12
        Me.LabelControl4.Text = "Results Limit"
        '
        'LabelControl5
        '
        Me.LabelControl5.Location = New System.Drawing.Point(175, 253)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(47, 13)
        Me.LabelControl5.TabIndex = 13
        Me.LabelControl5.Text = "Language"
        '
        'cbLang
        '
        Me.cbLang.EditValue = "100"
        Me.cbLang.Location = New System.Drawing.Point(228, 250)
        Me.cbLang.Name = "cbLang"
        Me.cbLang.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cbLang.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.cbLang.Size = New System.Drawing.Size(208, 20)
        Me.cbLang.TabIndex = 14
        '
        'frmQuickRank
        '
        Me.ClientSize = New System.Drawing.Size(507, 349)
        Me.Controls.Add(Me.cbLang)
        Me.Controls.Add(Me.LabelControl5)
        Me.Controls.Add(Me.LabelControl4)
        Me.Controls.Add(Me.cbResults)
        Me.Controls.Add(Me.chkPR)
        Me.Controls.Add(Me.SimpleButton2)
        Me.Controls.Add(Me.SimpleButton1)
        Me.Controls.Add(Me.LabelControl3)
        Me.Controls.Add(Me.ck3)
        Me.Controls.Add(Me.ck2)
        Me.Controls.Add(Me.ck1)
        Me.Controls.Add(Me.txtKeys)
        Me.Controls.Add(Me.LabelControl2)
        Me.Controls.Add(Me.txtSites)
        Me.Controls.Add(Me.LabelControl1)
        Me.Name = "frmQuickRank"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Chek where your sites are ranked"
        CType(Me.txtSites.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtKeys.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ck1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ck2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ck3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkPR.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbResults.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbLang.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtSites As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtKeys As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents ck1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ck2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ck3 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents chkPR As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents cbResults As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cbLang As DevExpress.XtraEditors.ComboBoxEdit
End Class
