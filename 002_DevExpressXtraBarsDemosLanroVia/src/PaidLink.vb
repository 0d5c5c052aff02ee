Imports DevExpress.Xpo
Imports System.ComponentModel
Imports System.Windows.Forms
Imports DevExpress.Xpo.DB
Imports DevExpress.Xpo.DB.Helpers
Imports DevExpress.Data.Filtering
Imports DevExpress.Xpo.Helpers


Public Class PaidLink
    Inherits XPObject
    <Association("PaidLinksForSite")> Public Site As SiteLinked
    Public Name, AnchorText, URL, TargetURL As String

    Public Sub New()

    End Sub

    ''' <summary>
    ''' Aggregated marks the payments as owned by the link, so XPO deletes them together with it.
    ''' </summary>
    <Aggregated, Association("PaymentPerLink", GetType(LinkPayment))> Public ReadOnly Property Payments() As XPCollection
        Get
            Return GetCollection("Payments")
        End Get
    End Property
    ''' <summary>
    ''' Takes ExpireDate from the payment with the highest Oid, which is the most recently created
    ''' one, not the one with the latest expiry. For example, if Oid 5 expires earlier than Oid 3,
    ''' Oid 5's date is returned. With no payments the result is a default Date.
    ''' </summary>
    Public ReadOnly Property ExpireDate() As Date
        Get
            Dim dt As Date
            Dim crit As BinaryOperator
            crit = New BinaryOperator("Link.Oid", Me.Oid)
            ' Each read runs a new query against the default session instead of going through the
            ' Payments collection.
            Dim coll As New DevExpress.Xpo.XPCollection(GetType(LinkPayment), crit, New SortProperty("Oid", SortingDirection.Descending))
            coll.TopReturnedObjects = 1
            If coll.Count > 0 Then
                dt = DirectCast(coll.Object(0), LinkPayment).ExpireDate
            Else
                dt = New Date
            End If
            Return dt

        End Get
    End Property

    ''' <summary>
    ''' Adds up Price over every payment whose Link is this object. Payments of 10.5 and 20 give
    ''' 30.5, and no payments give 0.
    ''' </summary>
    Public ReadOnly Property TotalPaid() As Double
        Get
            Dim crit As BinaryOperator = New BinaryOperator("Link.Oid", Me.Oid)
            Dim out As Double
            Dim coll As New DevExpress.Xpo.XPCollection(GetType(LinkPayment), crit, New SortProperty() {})
            Dim payment_i As LinkPayment
            For Each payment_i In coll
                out = out + payment_i.Price
            Next
            Return out
        End Get
    End Property
End Class
