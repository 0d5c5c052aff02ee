<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.MainMenu = New System.Windows.Forms.MenuStrip
        Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuNewDocument = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuOpenDocument = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSaveDocumentAs = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuCloseDocument = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuExit = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuProject = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuNewProject = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuOpenProject = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuEditProject = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuRunProject = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuStopProject = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSaveResults = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuTools = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuKeywordDensity = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuPageAnalysis = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuCloaking = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuQuickRank = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSERPCrawler = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuPaidLinks = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSettings = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuLanguages = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSearchQueries = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelp = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuCheckUpdates = New System.Windows.Forms.ToolStripMenuItem
        Me.PadMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuCut = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuCopy = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuPaste = New System.Windows.Forms.ToolStripMenuItem
        Me.MainMenu.SuspendLayout()
        Me.PadMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'MainMenu
        '
        Me.MainMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuProject, Me.mnuTools, Me.mnuSettings, Me.mnuHelp})
        Me.MainMenu.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu.Name = "MainMenu"
        Me.MainMenu.Size = New System.Drawing.Size(984, 24)
        Me.MainMenu.TabIndex = 0
        '
        'mnuFile
        '
        Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuNewDocument, Me.mnuOpenDocument, Me.mnuSaveDocumentAs, Me.mnuCloseDocument, Me.mnuExit})
        Me.mnuFile.Name = "mnuFile"
        Me.mnuFile.Text = "&File"
        Me.mnuNewDocument.Name = "mnuNewDocument"
        Me.mnuNewDocument.Text = "&New document"
        Me.mnuOpenDocument.Name = "mnuOpenDocument"
        Me.mnuOpenDocument.Text = "&Open document..."
        Me.mnuSaveDocumentAs.Name = "mnuSaveDocumentAs"
        Me.mnuSaveDocumentAs.Text = "Save document &as..."
        Me.mnuCloseDocument.Name = "mnuCloseDocument"
        Me.mnuCloseDocument.Text = "&Close document"
        Me.mnuExit.Name = "mnuExit"
        Me.mnuExit.Text = "E&xit"
        '
        'mnuProject
        '
        Me.mnuProject.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuNewProject, Me.mnuOpenProject, Me.mnuEditProject, Me.mnuRunProject, Me.mnuStopProject, Me.mnuSaveResults})
        Me.mnuProject.Name = "mnuProject"
        Me.mnuProject.Text = "&Project"
        Me.mnuNewProject.Name = "mnuNewProject"
        Me.mnuNewProject.Text = "&New project..."
        Me.mnuOpenProject.Name = "mnuOpenProject"
        Me.mnuOpenProject.Text = "&Open project..."
        Me.mnuEditProject.Name = "mnuEditProject"
        Me.mnuEditProject.Text = "&Edit project..."
        Me.mnuRunProject.Name = "mnuRunProject"
        Me.mnuRunProject.Text = "&Run"
        Me.mnuStopProject.Name = "mnuStopProject"
        Me.mnuStopProject.Text = "&Stop"
        Me.mnuSaveResults.Name = "mnuSaveResults"
        Me.mnuSaveResults.Text = "Save &results"
        '
        'mnuTools
        '
        Me.mnuTools.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuKeywordDensity, Me.mnuPageAnalysis, Me.mnuCloaking, Me.mnuQuickRank, Me.mnuSERPCrawler, Me.mnuPaidLinks})
        Me.mnuTools.Name = "mnuTools"
        Me.mnuTools.Text = "&Tools"
        Me.mnuKeywordDensity.Name = "mnuKeywordDensity"
        Me.mnuKeywordDensity.Text = "&Keyword density"
        Me.mnuPageAnalysis.Name = "mnuPageAnalysis"
        Me.mnuPageAnalysis.Text = "&Page analysis"
        Me.mnuCloaking.Name = "mnuCloaking"
        Me.mnuCloaking.Text = "&Cloaking check"
        Me.mnuQuickRank.Name = "mnuQuickRank"
        Me.mnuQuickRank.Text = "&Quick rank..."
        Me.mnuSERPCrawler.Name = "mnuSERPCrawler"
        Me.mnuSERPCrawler.Text = "&SERP crawler"
        Me.mnuPaidLinks.Name = "mnuPaidLinks"
        Me.mnuPaidLinks.Text = "Paid &links..."
        '
        'mnuSettings
        '
        Me.mnuSettings.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuLanguages, Me.mnuSearchQueries})
        Me.mnuSettings.Name = "mnuSettings"
        Me.mnuSettings.Text = "&Settings"
        Me.mnuLanguages.Name = "mnuLanguages"
        Me.mnuLanguages.Text = "&Languages"
        Me.mnuSearchQueries.Name = "mnuSearchQueries"
        Me.mnuSearchQueries.Text = "&Search engine queries..."
        '
        'mnuHelp
        '
        Me.mnuHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuCheckUpdates})
        Me.mnuHelp.Name = "mnuHelp"
        Me.mnuHelp.Text = "&Help"
        Me.mnuCheckUpdates.Name = "mnuCheckUpdates"
        Me.mnuCheckUpdates.Text = "Check for &updates"
        '
        'PadMenu
        '
        Me.PadMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuCut, Me.mnuCopy, Me.mnuPaste})
        Me.PadMenu.Name = "PadMenu"
        Me.mnuCut.Name = "mnuCut"
        Me.mnuCut.Text = "Cu&t"
        Me.mnuCopy.Name = "mnuCopy"
        Me.mnuCopy.Text = "&Copy"
        Me.mnuPaste.Name = "mnuPaste"
        Me.mnuPaste.Text = "&Paste"
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(984, 700)
        Me.Controls.Add(Me.MainMenu)
        Me.IsMdiContainer = True
        Me.MainMenuStrip = Me.MainMenu
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "LanroVia"
        Me.MainMenu.ResumeLayout(False)
        Me.MainMenu.PerformLayout()
        Me.PadMenu.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MainMenu As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuNewDocument As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuOpenDocument As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSaveDocumentAs As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCloseDocument As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuProject As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuNewProject As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuOpenProject As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuEditProject As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRunProject As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuStopProject As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSaveResults As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTools As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuKeywordDensity As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPageAnalysis As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCloaking As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuQuickRank As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSERPCrawler As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPaidLinks As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSettings As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuLanguages As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSearchQueries As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCheckUpdates As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PadMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuCut As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPaste As System.Windows.Forms.ToolStripMenuItem
End Class
