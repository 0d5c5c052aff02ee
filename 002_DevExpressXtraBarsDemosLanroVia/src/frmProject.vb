' Edits the settings of one SEO project in a dialog. On load it fills the language list from
' Languages. It then either creates a new SEOProject stamped with the current time or copies a
' project passed in through selProject into the controls. The OK button validates the input,
' copies it into the public fields and into selProject, saves the project and closes. Callers read
' isValid after the form closes to learn whether anything was saved.
Imports DevExpress.XtraEditors

Public Class frmProject

    ''' <summary>
    ''' Sites and keywords hold the comma lists rewritten one entry per line, so "a.com,b.com"
    ''' becomes "a.com" and "b.com" on separate lines, while selProject keeps the raw text.
    ''' </summary>
    Public sites As String
    Public keywords As String
    Public LimitResults As Integer = 100
    Public isPR As Boolean = False
    Public isGoogle As Boolean = False
    Public isMSN As Boolean = False
    Public isYahoo As Boolean = False
    Public isValid As Boolean = False
    ''' <summary>
    ''' Assign before showing the form to edit an existing project; if left Nothing, Load creates a
    ''' new one.
    ''' </summary>
    Public selProject As SEOProject = Nothing

    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        ' Cancel clears isValid so the caller treats the dialog as abandoned, even after an
        ' earlier failed OK.
        isValid = False
        Me.Close()
    End Sub

    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        ' Checks run in the order name, sites, keywords, engines; the first failure shows a
        ' message and keeps the form open with nothing saved.
        If txtName.Text = "" Then
            MessageBox.Show("Select the project Name")
            Exit Sub
        End If
        If txtSites.Text.Trim <> "" Then
            sites = txtSites.Text.Replace(",", vbCrLf)
            If txtKeys.Text.Trim <> "" Then
                keywords = txtKeys.Text.Replace(",", vbCrLf)
                If ck1.Checked Or ck2.Checked Or ck3.Checked Then
                    isGoogle = ck1.Checked
                    isMSN = ck2.Checked
                    isYahoo = ck3.Checked
                    isPR = chkPR.Checked
                    ' The selected item's text must parse as an integer, or Integer.Parse throws.
                    LimitResults = Integer.Parse(cbResults.SelectedItem.ToString)
                    isValid = True
                    selProject.Name = txtName.Text
                    selProject.Description = txtDescription.Text
                    selProject.KEYS = txtKeys.Text
                    selProject.URLS = txtSites.Text
                    ' The index lets Load reselect the same entry later, while the parsed value is
                    ' the actual limit.
                    selProject.LimitResultsIDX = cbResults.SelectedIndex
                    selProject.LimitResults = Integer.Parse(cbResults.SelectedItem.ToString)
                    selProject.isGoogle = ck1.Checked
                    selProject.isMSN = ck2.Checked
                    selProject.isYahoo = ck3.Checked
                    selProject.CheckPageRank = chkPR.Checked
                    If Not cbLang.SelectedItem Is Nothing Then
                        selProject.Language = CType(cbLang.SelectedItem, SEOLanguage)
                    Else
                        ' With no language picked, the first entry of Languages is used.
                        selProject.Language = CType(Languages(0), SEOLanguage)
                        XtraMessageBox.Show("The first language has been automatically choosen", "Language not selected", MessageBoxButtons.OK)
                    End If

                    selProject.Save()
                    Me.Close()
                Else
                    XtraMessageBox.Show("Please select at least one search engine", "Check data", MessageBoxButtons.OK, MessageBoxIcon.Question)
                End If
            Else
                XtraMessageBox.Show("Please write at least one keyword", "Check data", MessageBoxButtons.OK, MessageBoxIcon.Question)
            End If
        Else
            XtraMessageBox.Show("Please write at least one website URL", "Check data", MessageBoxButtons.OK, MessageBoxIcon.Question)
        End If
    End Sub

    Private Sub frmProject_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim l As SEOLanguage
        cbLang.Properties.Items.Clear()
        For Each l In Languages
            cbLang.Properties.Items.Add(l)
        Next

        ' A new project only gets its creation date here, and the results limit defaults to the
        ' first list entry.
        If selProject Is Nothing Then
            selProject = New SEOProject
            selProject.CreationDate = Now
            cbResults.SelectedIndex = 0
        Else
            txtName.Text = selProject.Name
            txtDescription.Text = selProject.Description
            txtKeys.Text = selProject.KEYS
            txtSites.Text = selProject.URLS
            cbResults.SelectedIndex = selProject.LimitResultsIDX
            ck1.Checked = selProject.isGoogle
            ck2.Checked = selProject.isMSN
            ck3.Checked = selProject.isYahoo
            chkPR.Checked = selProject.CheckPageRank
            If cbLang.Properties.Items.Count > 0 Then
                If Not selProject.Language Is Nothing Then
                    ' Any failure to reselect the stored language is ignored, leaving the list
                    ' unselected, so OK would then fall back to the first language.
                    Try
                        cbLang.SelectedItem = selProject.Language
                    Catch
                    End Try
                End If
            End If
        End If

    End Sub
End Class
