<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmProject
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
        Me.cbLang = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl
        Me.cbResults = New DevExpress.XtraEditors.ComboBoxEdit
        Me.chkPR = New DevExpress.XtraEditors.CheckEdit
        Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.ck3 = New DevExpress.XtraEditors.CheckEdit
        Me.ck2 = New DevExpress.XtraEditors.CheckEdit
        Me.ck1 = New DevExpress.XtraEditors.CheckEdit
        Me.txtKeys = New DevExpress.XtraEditors.MemoEdit
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.txtSites = New DevExpress.XtraEditors.MemoEdit
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl
        Me.txtName = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl
        Me.txtDescription = New DevExpress.XtraEditors.MemoEdit
        CType(Me.cbLang.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbResults.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkPR.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ck3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ck2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ck1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtKeys.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSites.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDescription.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cbLang
        '
        Me.cbLang.Location = New System.Drawing.Point(228, 379)
        Me.cbLang.Name = "cbLang"
        Me.cbLang.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cbLang.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cbLang.Size = New System.Drawing.Size(216, 20)
        Me.cbLang.TabIndex = 29
        '
        'LabelControl5
        '
        Me.LabelControl5.Location = New System.Drawing.Point(175, 382)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(47, 13)
        Me.LabelControl5.TabIndex = 28
        Me.LabelControl5.Text = "Language"
        '
        'LabelControl4
        '
        Me.LabelControl4.Location = New System.Drawing.Point(11, 382)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(59, 13)
        Me.LabelControl4.TabIndex = 27
        Me.LabelControl4.Text = "Results Limit"
        '
        'cbResults
        '
        Me.cbResults.EditValue = "100"
        Me.cbResults.Location = New System.Drawing.Point(76, 379)
        Me.cbResults.Name = "cbResults"
        Me.cbResults.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cbResults.Properties.Items.AddRange(New Object() {"100", "150", "200", "250", "300", "350", "400", "450", "500", "1000"})
        Me.cbResults.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cbResults.Size = New System.Drawing.Size(93, 20)
        Me.cbResults.TabIndex = 26
        '
        'chkPR
        '
        Me.chkPR.Location = New System.Drawing.Point(12, 355)
        Me.chkPR.Name = "chkPR"
        Me.chkPR.Properties.Caption = "Check PageRank (This task will run slower than normal results providing)"
        Me.chkPR.Size = New System.Drawing.Size(483, 18)
        Me.chkPR.TabIndex = 25
        '
        'SimpleButton2
        '
        Me.SimpleButton2.Location = New System.Drawing.Point(326, 415)
        Me.SimpleButton2.Name = "SimpleButton2"
        Me.SimpleButton2.Size = New System.Drawing.Size(75, 23)
        Me.SimpleButton2.TabIndex = 24
        Me.SimpleButton2.Text = "Cancel"
        '
        'SimpleButton1
        '
        Me.SimpleButton1.Location = New System.Drawing.Point(416, 415)
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Size = New System.Drawing.Size(75, 23)
        Me.SimpleButton1.TabIndex = 23
        Me.SimpleButton1.Text = "Save"
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(12, 336)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(149, 13)
        Me.LabelControl3.TabIndex = 22
        Me.LabelControl3.Text = "Check on these search engines"
        '
        'ck3
        '
        Me.ck3.Location = New System.Drawing.Point(296, 334)
        Me.ck3.Name = "ck3"
        Me.ck3.Properties.Caption = "Yahoo"
        Me.ck3.Size = New System.Drawing.Size(63, 18)
        Me.ck3.TabIndex = 21
        '
        'ck2
        '
        Me.ck2.Location = New System.Drawing.Point(238, 334)
        Me.ck2.Name = "ck2"
        Me.ck2.Properties.Caption = "MSN"
        Me.ck2.Size = New System.Drawing.Size(50, 18)
        Me.ck2.TabIndex = 20
        '
        'ck1
        '
        Me.ck1.Location = New System.Drawing.Point(171, 334)
        Me.ck1.Name = "ck1"
        Me.ck1.Properties.Caption = "Google"
        Me.ck1.Size = New System.Drawing.Size(63, 18)
        Me.ck1.TabIndex = 19
        '
        'txtKeys
        '
        Me.txtKeys.Location = New System.Drawing.Point(12, 257)
        Me.txtKeys.Name = "txtKeys"
        Me.txtKeys.Size = New System.Drawing.Size(483, 68)
        Me.txtKeys.TabIndex = 4
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(12, 238)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(223, 13)
        Me.LabelControl2.TabIndex = 17
        Me.LabelControl2.Text = "Enter a list of keywords to check (one per line)"
        '
        'txtSites
        '
        Me.txtSites.Location = New System.Drawing.Point(12, 160)
        Me.txtSites.Name = "txtSites"
        Me.txtSites.Size = New System.Drawing.Size(483, 69)
        Me.txtSites.TabIndex = 3
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(12, 141)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(262, 13)
        Me.LabelControl1.TabIndex = 15
        Me.LabelControl1.Text = "Enter a list of websites to check rankings (one per line)"
        '
        'LabelControl6
        '
        Me.LabelControl6.Location = New System.Drawing.Point(11, 9)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(64, 13)
        Me.LabelControl6.TabIndex = 30
        Me.LabelControl6.Text = "Project Name"
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(10, 25)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(485, 20)
        Me.txtName.TabIndex = 1
        '
        'LabelControl7
        '
        Me.LabelControl7.Location = New System.Drawing.Point(11, 47)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(90, 13)
        Me.LabelControl7.TabIndex = 32
        Me.LabelControl7.Text = "Project Description"
        '
        'txtDescription
        '
        Me.txtDescription.Location = New System.Drawing.Point(11, 66)
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Size = New System.Drawing.Size(484, 69)
        Me.txtDescription.TabIndex = 2
        '
        'frmProject
        '
        Me.ClientSize = New System.Drawing.Size(503, 450)
        Me.Controls.Add(Me.txtDescription)
        Me.Controls.Add(Me.LabelControl7)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.LabelControl6)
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
        Me.Name = "frmProject"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "frmProject"
        CType(Me.cbLang.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbResults.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkPR.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ck3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ck2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ck1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtKeys.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSites.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDescription.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cbLang As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cbResults As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents chkPR As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents SimpleButton2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents ck3 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ck2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ck1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents txtKeys As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtSites As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtName As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtDescription As DevExpress.XtraEditors.MemoEdit
End Class
