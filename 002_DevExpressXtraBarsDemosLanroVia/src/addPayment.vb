''' <summary>
''' Dialog that validates the price and recipient, builds a LinkPayment and exposes it through
''' thePayment before closing.
''' </summary>
Public Class addPayment

    ''' <summary>
    ''' Stays Nothing unless a validated payment was built, so callers can tell a cancelled dialog
    ''' after it closes.
    ''' </summary>
    Public thePayment As LinkPayment = Nothing

    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        Dim MyPayment As New LinkPayment
        MyPayment.PaymentDate = paydate.DateTime
        MyPayment.ExpireDate = expdate.DateTime
        ' Checked before CDbl so non-numeric input shows a message instead of throwing.
        If Not IsNumeric(txtprice.Text) Then
            DevExpress.XtraEditors.XtraMessageBox.Show("Please select a numeric value for the paid amount", "ERROR!")
            Exit Sub
        End If

        MyPayment.Price = CDbl(txtprice.Text)

        ' A failed check exits with the form open and thePayment untouched.
        If txtto.Text = "" Then
            DevExpress.XtraEditors.XtraMessageBox.Show("Please write who received the payment", "ERROR!")
            Exit Sub
        End If
        MyPayment.PaidTo = txtto.Text

        thePayment = MyPayment

        Me.Close()
    End Sub

    Private Sub addPayment_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
