''' <summary>
''' Starts the main window on a fresh store and checks that it registers itself as the global main
''' form and that 35 languages are loaded. It then clicks the six commands that open MDI children
''' and checks that the children appear in click order. The remaining five commands open dialogs,
''' and an answer is queued on the User before each click. The User's timer finds that form when it
''' opens and presses a button on it, and the final count of six shows none of the five stayed open
''' as a child.
''' </summary>
Public Class StartTests
    <Fact>
    Public Sub MainWindowStartsAndItsCommandsOpenTheirScreens()
        NewStore()
        Using main As New frmMain, user As New User
            main.Show()
            Pump()
            Assert.Same(main, Global.DevExpress.XtraBars.Demos.LanroVia.Globals.MainForm)
            Assert.Equal(35, Utilities.Languages.Count)

            For Each command As ToolStripMenuItem In {main.mnuKeywordDensity, main.mnuPageAnalysis, main.mnuCloaking, main.mnuSERPCrawler, main.mnuLanguages, main.mnuNewDocument}
                command.PerformClick()
            Next
            Pump()
            Assert.Equal({"Form1", "frmAnaliseHTML", "Cloaking", "SERPCrawler", "frmLanguages", "frmPad"},
                         main.MdiChildren.Select(Function(f) f.GetType().Name).ToArray())

            user.OnForm(Of frmQuickRank)(Sub(f) f.SimpleButton2.PerformClick())
            main.mnuQuickRank.PerformClick()
            user.OnForm(Of frmProject)(Sub(f) f.SimpleButton2.PerformClick())
            main.mnuNewProject.PerformClick()
            user.OnForm(Of frmLoadPrj)(Sub(f) f.SimpleButton2.PerformClick())
            main.mnuOpenProject.PerformClick()
            user.OnForm(Of frmLoadLinks)(Sub(f) f.SimpleButton4.PerformClick())
            main.mnuPaidLinks.PerformClick()
            user.OnForm(Of frmConfigSearch)(Sub(f) f.SimpleButton2.PerformClick())
            main.mnuSearchQueries.PerformClick()
            Assert.Equal(6, main.MdiChildren.Length)
        End Using
    End Sub
End Class
