''' <summary>
''' On load, binds gLang to Utilities.Languages as its data source.
''' </summary>
Public Class frmLanguages

    Private Sub frmLanguages_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        gLang.DataSource = Utilities.Languages
    End Sub
End Class
