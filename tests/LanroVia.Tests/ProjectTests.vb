Imports DevExpress.Xpo

Public Class ProjectTests
    ''' <summary>
    ''' Fills the project dialog as a user does and saves it.
    ''' </summary>
    Friend Shared Function MakeProject(ByVal name As String, ByVal sites As String, ByVal keys As String, ByVal google As Boolean, ByVal msn As Boolean, ByVal yahoo As Boolean) As SEOProject
        Using f As New frmProject, user As New User
            f.Show()
            f.txtName.Text = name
            f.txtSites.Text = sites
            f.txtKeys.Text = keys
            f.ck1.Checked = google
            f.ck2.Checked = msn
            f.ck3.Checked = yahoo
            f.chkPR.Checked = True
            f.cbLang.SelectedIndex = 9
            f.SimpleButton1.PerformClick()
            Return f.selProject
        End Using
    End Function

    ''' <summary>
    ''' Returns the names in the list's own order, which lets the tests check the sorting.
    ''' </summary>
    Private Shared Function Listed(ByVal f As frmLoadPrj) As String()
        Return f.lbProj.Items.Cast(Of SEOProject).Select(Function(p) p.Name).ToArray()
    End Function

    ''' <summary>
    ''' Each click stops at the first empty field and adds one message. With only ck3 checked and no
    ''' language chosen, the last click fills in the first language, says so, saves, and opens the
    ''' competitors window.
    ''' </summary>
    <Fact>
    Public Sub ProjectsAreCheckedKeptListedEditedAndDeleted()
        Dim store As String = NewStore()
        UseWeb()
        Using main As New frmMain, user As New User
            main.Show()
            user.OnForm(Of frmProject)(
                Sub(f)
                    f.SimpleButton1.PerformClick()
                    f.txtName.Text = "Zeta"
                    f.SimpleButton1.PerformClick()
                    f.txtSites.Text = "www.seotools.example"
                    f.SimpleButton1.PerformClick()
                    f.txtKeys.Text = "seo tools"
                    f.SimpleButton1.PerformClick()
                    f.ck3.Checked = True
                    f.SimpleButton1.PerformClick()
                End Sub)
            main.mnuNewProject.PerformClick()
            Assert.Equal({"Select the project Name", "Please write at least one website URL", "Please write at least one keyword",
                          "Please select at least one search engine", "The first language has been automatically choosen"}, user.Messages)
            Dim window As frmCompetitors = main.MdiChildren.OfType(Of frmCompetitors).Single()
            ' The window is disposed only after its collectors report finished.
            WaitFor(Function() window.isFinished)
        End Using
        ' Alpha is made after Zeta but is listed before it, so the list is sorted by name.
        MakeProject("Alpha", "www.rankguide.example", "link building", True, False, False)

        ' A restart reads the store file again.
        Session.DefaultSession = New Session(store)
        ' The languages are loaded again through the new session.
        Utilities.Languages = SEOLanguage.LoadLanguages()
        Using main As New frmMain, user As New User
            main.Show()
            user.OnForm(Of frmLoadPrj)(Sub(f)
                                           Assert.Equal({"Alpha", "Zeta"}, Listed(f))
                                           ' Index 1 is Zeta. The edit dialog shows its stored
                                           ' values: ck1 off, ck3 on, and Arabic, the language
                                           ' that was picked for it automatically.
                                           f.lbProj.SelectedIndex = 1
                                           f.SimpleButton1.PerformClick()
                                       End Sub)
            Dim edited As String = Nothing
            user.OnForm(Of frmProject)(Sub(f)
                                           edited = f.txtName.Text & "|" & f.txtSites.Text & "|" & f.ck1.Checked & f.ck3.Checked & "|" & f.cbLang.Text
                                           ' Keys typed with LF alone become two keywords in the
                                           ' window. The later check shows they are stored joined
                                           ' by CRLF.
                                           f.txtKeys.Text = "seo tools" & vbLf & "keyword density"
                                           f.SimpleButton1.PerformClick()
                                       End Sub)
            main.mnuEditProject.PerformClick()
            Assert.Equal("Zeta|www.seotools.example|FalseTrue|Arabic", edited)
            Dim window As frmCompetitors = main.MdiChildren.OfType(Of frmCompetitors).Single()
            Assert.Equal({"seo tools", "keyword density"}, window.KEYS.Cast(Of String)())
            WaitFor(Function() window.isFinished)
        End Using

        Session.DefaultSession = New Session(store)
        Using f As New frmLoadPrj, user As New User
            f.Show()
            Assert.Equal("seo tools" & vbCrLf & "keyword density", f.lbProj.Items.Cast(Of SEOProject).Last().KEYS)
            user.MessageAnswer = DialogResult.Yes
            ' Index 0 is Alpha; once Yes is answered, only Zeta is left in the list and in the
            ' store.
            f.lbProj.SelectedIndex = 0
            f.SimpleButton3.PerformClick()
            Assert.Equal({"Zeta"}, Listed(f))
        End Using
        Session.DefaultSession = New Session(store)
        Assert.Equal(1, New XPCollection(GetType(SEOProject), Nothing).Count)
    End Sub
End Class
