''' <summary>
''' A dialog that collects a quick-rank request: websites, keywords, search engines, a result limit,
''' a language and a PR option. On load it restores the previous entries from My.Settings and fills
''' the language list from Utilities.Languages. Cancel clears isValid and closes. OK checks the
''' input in order (sites, then keywords, then at least one engine). It then copies the choices into
''' the public fields, sets isValid, saves the settings and closes.
''' </summary>
Public Class frmQuickRank

    Public sites As String
    Public keywords As String
    ''' <summary>
    ''' Stays 100 unless OK passes validation and parses the chosen count.
    ''' </summary>
    Public LimitResults As Integer = 100
    Public isPR As Boolean = False
    Public isGoogle As Boolean = False
    Public isMSN As Boolean = False
    Public isYahoo As Boolean = False
    Public isValid As Boolean = False
    Public selLanguage As SEOLanguage

    Private Sub frmQuickRank_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtSites.Text = My.Settings.LastSites
        txtKeys.Text = My.Settings.LastKeys

        ' Settings hold the combo index, not the count itself; OK writes that index back.
        cbResults.SelectedIndex = My.Settings.ResultsLimit

        ck1.Checked = My.Settings.GoogleSelected
        ck2.Checked = My.Settings.MSNSelected
        ck3.Checked = My.Settings.YahooSelected
        chkPR.Checked = My.Settings.PRCheck

        cbLang.Properties.Items.Clear()
        Dim L As SEOLanguage
        For Each L In Utilities.Languages
            cbLang.Properties.Items.Add(L)
        Next
        If cbLang.Properties.Items.Count > 0 Then
            ' A saved index is restored only if it still exists. For example, a saved 3 with three
            ' languages (indices 0–2) is skipped and no language is selected.
            If My.Settings.SelectedLanguage < cbLang.Properties.Items.Count Then
                cbLang.SelectedIndex = My.Settings.SelectedLanguage
            End If
        End If


    End Sub

    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        isValid = False
        Close()
    End Sub

    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        If txtSites.Text.Trim <> "" Then
            ' Commas become line breaks, so "a.com,b.com" yields two lines; the unconverted text
            ' is what gets saved.
            sites = txtSites.Text.Replace(",", vbCrLf)
            If txtKeys.Text.Trim <> "" Then
                keywords = txtKeys.Text.Replace(",", vbCrLf)
                ' The PR box alone does not count as an engine.
                If ck1.Checked Or ck2.Checked Or ck3.Checked Then
                    isGoogle = ck1.Checked
                    isMSN = ck2.Checked
                    isYahoo = ck3.Checked
                    isPR = chkPR.Checked
                    ' The items are numeric text; the selected item's text becomes the limit.
                    LimitResults = Integer.Parse(cbResults.SelectedItem.ToString)
                    selLanguage = cbLang.SelectedItem


                    isValid = True

                    My.Settings.LastKeys = txtKeys.Text
                    My.Settings.LastSites = txtSites.Text
                    My.Settings.ResultsLimit = cbResults.SelectedIndex

                    My.Settings.GoogleSelected = ck1.Checked
                    My.Settings.MSNSelected = ck2.Checked
                    My.Settings.YahooSelected = ck3.Checked
                    My.Settings.PRCheck = chkPR.Checked
                    My.Settings.SelectedLanguage = cbLang.SelectedIndex


                    My.Settings.Save()

                    Close()

                Else
                    DevExpress.XtraEditors.XtraMessageBox.Show("Please select at least one search engine", "Check data", MessageBoxButtons.OK, MessageBoxIcon.Question)
                End If
            Else
                DevExpress.XtraEditors.XtraMessageBox.Show("Please write at least one keyword", "Check data", MessageBoxButtons.OK, MessageBoxIcon.Question)
            End If
        Else
            DevExpress.XtraEditors.XtraMessageBox.Show("Please write at least one website URL", "Check data", MessageBoxButtons.OK, MessageBoxIcon.Question)
        End If
    End Sub


End Class
