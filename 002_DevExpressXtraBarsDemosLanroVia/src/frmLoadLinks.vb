' A picker dialog that lists every stored SiteLinked record sorted by Name and lets the user
' choose one, delete one, or create one through frmNewLinkedSite. The chosen site is handed back
' through the public selSite field, which the caller reads once the dialog has closed. LoadSites
' builds the list when the form loads and rebuilds it after a delete or a successful add.
Imports DevExpress.XtraEditors
Imports DevExpress.Xpo

Public Class frmLoadLinks
    ''' <summary>
    ''' This stays Nothing unless a site is confirmed by SimpleButton3 or a double-click;
    ''' SimpleButton4 resets it to Nothing, so Nothing tells the caller no site was chosen.
    ''' </summary>
    Public selSite As SiteLinked = Nothing
    Private Sub frmLoadLinks_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        LoadSites()
    End Sub

    Private Sub LoadSites()
        ' Nothing criteria selects all SiteLinked objects, and Reload makes the collection fetch
        ' from the data store again, so deletions and new sites show up.
        Dim x As New XPCollection(GetType(SiteLinked), Nothing, New SortProperty("Name", DevExpress.Xpo.DB.SortingDirection.Ascending))
        x.Reload()
        lbProj.DataSource = x
    End Sub

    Private Sub SimpleButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton3.Click
        If lbProj.SelectedIndex > -1 Then
            selSite = lbProj.SelectedItem
            Me.Close()
        Else
            XtraMessageBox.Show(Me, "Select the site to manage links", "Alert", Windows.Forms.MessageBoxButtons.OK)
        End If
    End Sub

    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        If lbProj.SelectedIndex > -1 Then
            If XtraMessageBox.Show(Me, "Are you sure to delete the site " & DirectCast(lbProj.SelectedItem, SiteLinked).Name & "?", "Alert", Windows.Forms.MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
                ' The deleted object may still sit in the bound collection, so the selection is
                ' cleared and the list rebuilt next.
                DirectCast(lbProj.SelectedItem, SiteLinked).Delete()
                lbProj.SelectedIndex = -1
                LoadSites()
            End If
        Else
            XtraMessageBox.Show(Me, "Please select the site to delete", "Alert", Windows.Forms.MessageBoxButtons.OK)
        End If
    End Sub

    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        Dim f As New frmNewLinkedSite

        f.ShowDialog()

        ' The new-site dialog sets result only when a site was created, so the list is rebuilt
        ' only then; Dispose is needed because a form shown with ShowDialog is not disposed when
        ' it closes.
        If Not f.result Is Nothing Then
            LoadSites()
        End If
        f.Dispose()
    End Sub

    Private Sub lbProj_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbProj.DoubleClick
        If lbProj.SelectedIndex > -1 Then
            selSite = lbProj.SelectedItem
            Me.Close()
        Else
            XtraMessageBox.Show(Me, "Select the site to manage links", "Alert", Windows.Forms.MessageBoxButtons.OK)
        End If
    End Sub

    Private Sub SimpleButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton4.Click
        selSite = Nothing
        Me.Close()
    End Sub
End Class
