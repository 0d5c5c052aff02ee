Imports DevExpress.Xpo
Imports System.Windows.Forms
Imports DevExpress.Xpo.DB
Imports DevExpress.Xpo.DB.Helpers
Imports DevExpress.Data.Filtering
Imports DevExpress.Xpo.Helpers


Public Class LinkPayment
    Inherits XPObject
    ''' <summary>
    ''' This is the many side of PaymentPerLink. PaidLink.Payments lists these records, and
    ''' ExpireDate and TotalPaid query them by Link.Oid.
    ''' </summary>
    <Association("PaymentPerLink")> Public Link As PaidLink
    Public PaymentDate, ExpireDate As Date
    Public Price As Double
    Public PaidTo As String

    Public Sub New()

    End Sub
End Class
