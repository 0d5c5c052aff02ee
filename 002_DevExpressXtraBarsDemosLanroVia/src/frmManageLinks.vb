' Shows the paid links of one site in grid g1 and, in GridPayments, the payments of whichever link
' row was last clicked, with running totals for that link and for the whole site. The caller must
' set theSite before the form loads. The mouse-down handlers on the two grids fill selLink and
' selPay, and the add and delete buttons depend on those selections. Every add or delete saves the
' object that owns the changed collection, then rebuilds the total labels. Two buttons export
' either grid to a file.
Imports DevExpress.XtraEditors

Public Class frmManageLinks
    Public theSite As SiteLinked
    Public selLink As PaidLink
    Public selPay As LinkPayment

    ''' <summary>
    ''' With no site set, the grid stays unbound and the caption and total are left as designed.
    ''' </summary>
    Private Sub frmManageLinks_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not theSite Is Nothing Then
            Me.Text = "Manage links for " & theSite.ToString
            g1.DataSource = theSite.Links
            fulltot.Text = "Total paid :  " & LinksTotal().ToString("C")
        End If
    End Sub

    ''' <summary>
    ''' Adds a link through the AddPaidLink dialog. A Nothing thelink after the dialog closes means
    ''' no link was created, so nothing is added or saved.
    ''' </summary>
    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        Dim frm As New AddPaidLink
        frm.refSiteLinked = theSite
        frm.ShowDialog()
        If Not frm.thelink Is Nothing Then
            theSite.Links.Add(frm.thelink)
            theSite.Save()
            fulltot.Text = "Total paid :  " & LinksTotal().ToString("C")
        End If
        frm.Dispose()
    End Sub

    Private Sub g1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles g1.Click

    End Sub

    ''' <summary>
    ''' Selection is tracked on mouse down by hit-testing the click point. A click on a header or on
    ''' empty space is not InRow, so the previous link and its payments stay shown.
    ''' </summary>
    Private Sub g1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles g1.MouseDown
        Dim hi As DevExpress.XtraGrid.Views.Grid.ViewInfo.GridHitInfo
        hi = GridView1.CalcHitInfo(New Point(e.X, e.Y))
        If hi.InRow Then
            Dim slk As PaidLink = CType(Me.GridView1.GetRow(hi.RowHandle), PaidLink)
            Me.GridPayments.DataSource = slk.Payments
            tot.Text = "Total paid :  " & slk.TotalPaid.ToString("C")
            selLink = slk
        End If
    End Sub

    ''' <summary>
    ''' Adds a payment to the selected link and saves that link. Both totals are refreshed because
    ''' the link's TotalPaid feeds the site-wide sum.
    ''' </summary>
    Private Sub SimpleButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton3.Click
        If selLink Is Nothing Then
            XtraMessageBox.Show("Select a link to add a payment", "ERROR")
        Else
            Dim frm As New addPayment
            frm.ShowDialog()
            If Not frm.thePayment Is Nothing Then
                selLink.Payments.Add(frm.thePayment)
                selLink.Save()
                tot.Text = "Total paid :  " & selLink.TotalPaid.ToString("C")
                fulltot.Text = "Total paid :  " & LinksTotal().ToString("C")
            End If
            frm.Dispose()
        End If
    End Sub
    ''' <summary>
    ''' Sums TotalPaid over the rows of GridView1 by row handle 0 to RowCount-1, so it follows what
    ''' the grid holds rather than reading theSite.Links directly. With no rows the loop does not
    ''' run and the result is 0, which shows as a zero currency amount.
    ''' </summary>
    Private Function LinksTotal() As Double
        Dim tot As Double
        For n As Integer = 0 To (Me.GridView1.RowCount - 1)
            Dim link As PaidLink = CType(GridView1.GetRow(n), PaidLink)
            tot = tot + link.TotalPaid
        Next
        Return tot
    End Function

    ''' <summary>
    ''' Only picks the payment to delete. The shown payments list is driven by the link grid.
    ''' </summary>
    Private Sub GridPayments_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GridPayments.MouseDown
        Dim hi As DevExpress.XtraGrid.Views.Grid.ViewInfo.GridHitInfo
        hi = GridView2.CalcHitInfo(New Point(e.X, e.Y))
        If hi.InRow Then
            selPay = CType(Me.GridView2.GetRow(hi.RowHandle), LinkPayment)
        End If
    End Sub

    ''' <summary>
    ''' Deleting a payment needs both a link and a payment picked. The payment is removed from the
    ''' selected link's Payments, and the link is saved.
    ''' </summary>
    Private Sub SimpleButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton4.Click
        If selLink Is Nothing Then
            XtraMessageBox.Show("Select a link to delete payments", "ERROR")
        ElseIf selPay Is Nothing Then
            XtraMessageBox.Show("Select the payment to delete", "ERROR")
        Else
            If XtraMessageBox.Show("Are you sure you want to delete this payment?", "ATTENTION", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
                selLink.Payments.Remove(selPay)
                selLink.Save()
                ' Cleared so that a second click cannot try to remove the same payment again.
                selPay = Nothing
                tot.Text = "Total paid :  " & selLink.TotalPaid.ToString("C")
                fulltot.Text = "Total paid :  " & LinksTotal().ToString("C")
            End If
        End If
    End Sub

    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        If selLink Is Nothing Then
            XtraMessageBox.Show("Select the link to delete first", "ERROR")
        Else
            If XtraMessageBox.Show("Are you sure you want to delete the link and all it's payments?", "ATTENTION", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
                ' The link is removed from the site's collection and the site is saved, which also
                ' drops the link's payments from the saved data.
                theSite.Links.Remove(selLink)
                theSite.Save()
                fulltot.Text = "Total paid :  " & LinksTotal().ToString("C")
                ' The payments grid was bound to the removed link's Payments, so it is unbound
                ' here, and no link is selected any more.
                GridPayments.DataSource = Nothing
                selLink = Nothing
                selPay = Nothing
            End If
        End If
    End Sub

    ''' <summary>
    ''' Exports the links grid. The file type comes from the filter index, so the indexes in the
    ''' Select Case match the five-entry filter.
    ''' </summary>
    Private Sub SimpleButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton5.Click
        Dim sdlg As New SaveFileDialog
        If Utilities.FreeVer Then
            sdlg.Filter = "HTML Document (*.html)|*.html|Text File (*.txt)|*.txt"
        Else
            sdlg.Filter = "HTML Document (*.html)|*.html|Adobe PDF Document (*.PDF)|*.pdf|RTF Document (*.rtf)|*.rtf|Excel Document (*.xls)|*.xls|Text File (*.txt)|*.txt"
        End If
        sdlg.ShowDialog()
        ' An empty FileName is taken to mean no file was chosen, because the dialog result itself
        ' is not checked.
        If Not sdlg.FileName = "" Then
            If sdlg.CheckPathExists Then
                ' When FreeVer is set, the filter has only two entries, so index 2 means Text. For
                ' example, picking Text gives index 2, which is rewritten to 5 and reaches
                ' ExportToText, while HTML stays at index 1.
                If Utilities.FreeVer AndAlso sdlg.FilterIndex > 1 Then
                    sdlg.FilterIndex = 5
                End If
                Select Case sdlg.FilterIndex
                    Case 1
                        g1.ExportToHtml(sdlg.FileName)
                    Case 2
                        g1.ExportToPdf(sdlg.FileName)
                    Case 3
                        g1.ExportToRtf(sdlg.FileName)
                    Case 4
                        g1.ExportToXls(sdlg.FileName)
                    Case 5
                        g1.ExportToText(sdlg.FileName)
                End Select
            Else
                XtraMessageBox.Show("Wrong path", "ERROR!")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same export flow as the links grid, applied to GridPayments, which holds only the payments
    ''' of the link last clicked.
    ''' </summary>
    Private Sub SimpleButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton6.Click
        Dim sdlg As New SaveFileDialog
        If Utilities.FreeVer Then
            sdlg.Filter = "HTML Document (*.html)|*.html|Text File (*.txt)|*.txt"
        Else
            sdlg.Filter = "HTML Document (*.html)|*.html|Adobe PDF Document (*.PDF)|*.pdf|RTF Document (*.rtf)|*.rtf|Excel Document (*.xls)|*.xls|Text File (*.txt)|*.txt"
        End If
        sdlg.ShowDialog()
        If Not sdlg.FileName = "" Then
            If sdlg.CheckPathExists Then
                ' The same two-entry filter mapping applies here, so index 2 under FreeVer becomes
                ' 5 for text export.
                If Utilities.FreeVer AndAlso sdlg.FilterIndex > 1 Then
                    sdlg.FilterIndex = 5
                End If
                Select Case sdlg.FilterIndex
                    Case 1
                        Me.GridPayments.ExportToHtml(sdlg.FileName)
                    Case 2
                        Me.GridPayments.ExportToPdf(sdlg.FileName)
                    Case 3
                        Me.GridPayments.ExportToRtf(sdlg.FileName)
                    Case 4
                        Me.GridPayments.ExportToXls(sdlg.FileName)
                    Case 5
                        Me.GridPayments.ExportToText(sdlg.FileName)
                End Select
            Else
                XtraMessageBox.Show("Wrong path", "ERROR!")
            End If

        End If
    End Sub


End Class
