' A dialog for choosing a stored SEOProject: projects are listed sorted by Name, the description
' of the highlighted one appears in txtDesc, and the user can load or delete a project. The
' outcome goes back through isValid and selProject, which the caller checks after the form closes.
' A double-click runs the same path as the load button.
Imports DevExpress.XtraEditors
Imports DevExpress.Xpo

Public Class frmLoadPrj
    ''' <summary>
    ''' This is True only after a project is confirmed, and selProject is set at the same moment, so
    ''' callers should check isValid before using selProject.
    ''' </summary>
    Public isValid As Boolean = False
    Public selProject As SEOProject = Nothing
    Private Sub frmLoadPrj_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim x As New XPCollection(GetType(SEOProject), Nothing, New SortProperty("Name", DevExpress.Xpo.DB.SortingDirection.Ascending))

        lbProj.DataSource = x
    End Sub

    Private Sub lbProj_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbProj.DoubleClick
        SimpleButton1_Click(sender, e)
    End Sub

    Private Sub lbProj_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbProj.SelectedIndexChanged
        ' SelectedIndex is -1 when nothing is highlighted, for example after the list is rebound,
        ' and in that case txtDesc keeps its old text.
        If lbProj.SelectedIndex > -1 Then
            txtDesc.Text = DirectCast(lbProj.SelectedItem, SEOProject).Description
        End If
    End Sub

    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        isValid = False
        Me.Close()
    End Sub

    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        If lbProj.SelectedIndex > -1 Then
            selProject = lbProj.SelectedItem
            isValid = True
            Me.Close()
        Else
            MessageBox.Show("Select the project to load")
        End If
    End Sub

    Private Sub SimpleButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton3.Click
        If lbProj.SelectedIndex > -1 Then
            If XtraMessageBox.Show("Are you sure to delete the project?", "Delete Project", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
                Dim p As SEOProject
                p = lbProj.SelectedItem
                p.Delete()
                ' Binding a new collection rebuilds the list from the data store, so the deleted
                ' project no longer appears in it.
                Dim x As New XPCollection(GetType(SEOProject), Nothing, New SortProperty("Name", DevExpress.Xpo.DB.SortingDirection.Ascending))

                lbProj.DataSource = x
            End If
        Else
            XtraMessageBox.Show("Select a project to delete", "Error")
        End If
    End Sub
End Class
