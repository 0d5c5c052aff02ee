''' <summary>
''' Collects a name and URL for a new linked site, saves it, and leaves it in result before closing;
''' cancelling leaves result as Nothing.
''' </summary>
Public Class frmNewLinkedSite

    Public result As SiteLinked = Nothing

    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        Dim s As New SiteLinked
        ' An empty field shows an error and keeps the dialog open. Text of only spaces passes.
        ' Nothing is saved until both checks pass.
        If txtName.Text <> "" Then
            s.Name = txtName.Text
        Else
            DevExpress.XtraEditors.XtraMessageBox.Show(Me, _
           "Please provide the site name", _
           "Error", MessageBoxButtons.OK)
            Exit Sub
        End If
        If txtURL.Text <> "" Then
            s.URL = txtURL.Text
        Else
            DevExpress.XtraEditors.XtraMessageBox.Show(Me, _
           "Please provide the site URL", _
           "Error", MessageBoxButtons.OK)
            Exit Sub
        End If
        s.Save()
        result = s
        Me.Close()
    End Sub

    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        result = Nothing
        Me.Close()
    End Sub
End Class
