' Dialog that collects a paid link's details and one payment, then adds that payment to the public
' PaidLink instance thelink. The caller must set refSiteLinked before the form loads, because Load
' reads its URL to prefill the target field. The click handler checks input in a fixed order, and
' the first empty or non-numeric field shows an error and leaves the form open.
Imports DevExpress.XtraEditors

Public Class AddPaidLink
    Public thelink As New PaidLink

    Public refSiteLinked As SiteLinked
    Private Sub AddPaidLink_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' If refSiteLinked is still Nothing here, this line throws a NullReferenceException; the
        ' prefilled target can still be edited by the user.
        txtTarget.Text = refSiteLinked.URL
    End Sub

    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click


        If txtSiteName.Text = "" Then
            DevExpress.XtraEditors.XtraMessageBox.Show("Please select a name for the linking site", "ERROR!")
            Exit Sub
        End If

        If txtAnchor.Text = "" Then
            DevExpress.XtraEditors.XtraMessageBox.Show("Please select the link anchor text", "ERROR!")
            Exit Sub
        End If

        If txtSiteUrl.Text = "" Then
            DevExpress.XtraEditors.XtraMessageBox.Show("Please select the URL for the linking site", "ERROR!")
            Exit Sub
        End If

        If txtTarget.Text = "" Then
            DevExpress.XtraEditors.XtraMessageBox.Show("Please select the target URL", "ERROR!")
            Exit Sub
        End If
        thelink.Name = txtSiteName.Text

        thelink.AnchorText = txtAnchor.Text
        thelink.URL = txtSiteUrl.Text

        thelink.TargetURL = txtTarget.Text

        'crea linkpayment
        Dim lp As New LinkPayment
        lp.PaymentDate = paydate.DateTime
        lp.ExpireDate = expdate.DateTime

        ' Checked first so that non-numeric text gets a message instead of a CDbl exception.
        If Not IsNumeric(txtprice.Text) Then
            DevExpress.XtraEditors.XtraMessageBox.Show("Please select a numeric value for the paid amount", "ERROR!")
            Exit Sub
        End If
        lp.Price = CDbl(txtprice.Text)

        If txtto.Text = "" Then
            DevExpress.XtraEditors.XtraMessageBox.Show("Please write who received the payment", "ERROR!")
            Exit Sub
        End If
        lp.PaidTo = txtto.Text

        ' Reached only when every check has passed, so each successful click appends exactly one
        ' payment and then closes the form.
        thelink.Payments.Add(lp)

        Me.Close()

    End Sub
End Class
