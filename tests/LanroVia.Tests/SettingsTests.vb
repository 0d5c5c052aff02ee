Imports DevExpress.Xpo
Imports DevExpress.XtraBars.Demos.LanroVia.My

Public Class SettingsTests
    <Fact>
    Public Sub LanguagesAreSeededOnceListedAndAddedTo()
        Dim store As String = NewStore()
        Dim seeded As String = File.ReadAllText(store)
        Session.DefaultSession = New Session(store)
        Dim names = SEOLanguage.LoadLanguages().Cast(Of SEOLanguage).Select(Function(l) l.LanguageName).ToList()
        Assert.Equal(seeded, File.ReadAllText(store))
        Assert.Equal(35, names.Count)
        Assert.Equal(names.OrderBy(Function(n) n), names)
        Assert.Equal("de-DE", SEOLanguage.GetByName("German").MSNCode)

        Utilities.Languages = SEOLanguage.LoadLanguages()
        Using main As New frmMain
            main.Show()
            main.mnuLanguages.PerformClick()
            ' The grid's 35 rows start with Arabic; index 35 is the empty new row after them.
            Dim f As frmLanguages = main.MdiChildren.OfType(Of frmLanguages).Single()
            Assert.Equal(35, f.GridView1.RowCount)
            Assert.Equal("Arabic", CType(f.GridView1.GetRow(0), SEOLanguage).LanguageName)
            Dim table As DataGridView = FieldOf(f.gLang, "table")
            ' A new row left untouched adds no language.
            table.CurrentCell = table(0, 35)
            table.CurrentCell = table(0, 0)
            Pump()
            Assert.Equal(35, f.GridView1.RowCount)
            ' So is one whose editor was opened and left without typing.
            table.CurrentCell = table(0, 35)
            table.BeginEdit(True)
            table.EndEdit()
            table.CurrentCell = table(0, 0)
            Pump()
            Assert.Equal(35, f.GridView1.RowCount)
            ' Typing a name and leaving the row stores it, so a fresh session finds Klingon among
            ' 36 languages.
            table.CurrentCell = table(0, 35)
            table.BeginEdit(True)
            table.EditingControl.Text = "Klingon"
            table.EndEdit()
            table.CurrentCell = table(0, 0)
            Pump()
        End Using
        Session.DefaultSession = New Session(store)
        Assert.Equal("Klingon", SEOLanguage.GetByName("Klingon").LanguageName)
        Assert.Equal(36, SEOLanguage.LoadLanguages().Count)
    End Sub

    <Fact>
    Public Sub SearchEngineQueriesAreEditedAndKept()
        NewStore()
        Dim query As String = "http://www.google.com/search?q=<KEYWORD>&num=<PAGESIZE>&hl=<LANGUAGE>&start=<STARTPOS>"
        Try
            Using main As New frmMain, user As New User
                main.Show()
                user.OnForm(Of frmConfigSearch)(Sub(f)
                                                    f.GoogleQuery.Text = "discarded"
                                                    f.SimpleButton2.PerformClick()
                                                End Sub)
                main.mnuSearchQueries.PerformClick()
                Assert.StartsWith("http://www.google.com/search?q=<KEYWORD>&num=<PAGESIZE>&hl=<LANGUAGE>&lr=", MySettings.Default.GoogleQuery)
                user.OnForm(Of frmConfigSearch)(Sub(f)
                                                    f.GoogleQuery.Text = query
                                                    f.SimpleButton1.PerformClick()
                                                End Sub)
                main.mnuSearchQueries.PerformClick()
                Dim shown As String = Nothing
                user.OnForm(Of frmConfigSearch)(Sub(f)
                                                    shown = f.GoogleQuery.Text
                                                    f.SimpleButton2.PerformClick()
                                                End Sub)
                main.mnuSearchQueries.PerformClick()
                Assert.Equal(query, shown)
                Assert.Equal(query, MySettings.Default.GoogleQuery)
            End Using
        Finally
            ' Reset puts the settings back to their defaults so the saved query does not carry
            ' over into other tests.
            MySettings.Default.Reset()
        End Try
    End Sub

    <Fact>
    Public Sub NotepadDocumentsAreWrittenSavedReopenedAndClosedWithAQuestion()
        NewStore()
        Dim file As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".rtf")
        Using main As New frmMain, user As New User
            main.Show()
            main.mnuNewDocument.PerformClick()
            Dim pad As frmPad = main.ActiveMdiChild
            ' The title names the document and gains "*" once its text changes.
            Assert.Equal("LanroVia - Document 1", main.Text)
            pad.RTBMain.Text = "seo notes"
            Assert.Equal("LanroVia - Document 1*", main.Text)

            Raise(pad.RTBMain, "OnMouseUp", New MouseEventArgs(MouseButtons.Right, 1, 5, 5, 0))
            Assert.True(main.PadMenu.Visible)
            main.PadMenu.Close()
            ' Cutting the first four characters, "seo ", leaves "notes".
            pad.RTBMain.Select(0, 4)
            main.mnuCut.PerformClick()
            Assert.Equal("notes", pad.RTBMain.Text)

            user.OnFileDialog(file)
            ' After Save As the title shows the file path. A new, unchanged document then closes
            ' without a question, and the title returns to the saved file.
            main.mnuSaveDocumentAs.PerformClick()
            Assert.Equal("LanroVia - " & file, main.Text)
            main.mnuNewDocument.PerformClick()
            main.mnuCloseDocument.PerformClick()
            Assert.Equal("LanroVia - " & file, main.Text)

            pad.RTBMain.AppendText("!")
            ' The change makes closing ask first. Cancel keeps the pad open, and so does Yes with
            ' a cancelled save dialog. No closes it unsaved and resets the title to "LanroVia".
            user.MessageAnswer = DialogResult.Cancel
            main.mnuCloseDocument.PerformClick()
            Assert.Equal("Do you want to save the changes you made to " & file & "?", user.Messages.Single())
            Assert.False(pad.IsDisposed)
            user.MessageAnswer = DialogResult.Yes
            user.CancelFileDialog()
            main.mnuCloseDocument.PerformClick()
            Assert.False(pad.IsDisposed)
            user.MessageAnswer = DialogResult.No
            main.mnuCloseDocument.PerformClick()
            Assert.True(pad.IsDisposed)
            Assert.Equal("LanroVia", main.Text)

            user.OnFileDialog(file)
            ' Reopening shows the text as saved, without the "!", and unmodified; TrimEnd ignores
            ' any trailing line break.
            main.mnuOpenDocument.PerformClick()
            pad = main.ActiveMdiChild
            Assert.Equal("notes", pad.RTBMain.Text.TrimEnd())
            Assert.False(pad.Modified)
            Assert.Equal("LanroVia - " & file, main.Text)
        End Using
    End Sub
End Class
