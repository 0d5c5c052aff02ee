Imports DevExpress.Xpo
Imports System.ComponentModel
Imports System.Windows.Forms
Imports DevExpress.Xpo.DB
Imports DevExpress.Xpo.DB.Helpers
Imports DevExpress.Data.Filtering
Imports DevExpress.Xpo.Helpers


Public Class SiteLinked
    Inherits XPObject
    Public URL, Name As String
    ''' <summary>
    ''' This is the aggregated one side of PaidLinksForSite. Each PaidLink.Site points back here,
    ''' and the links are deleted along with the site.
    ''' </summary>
    <Aggregated, Association("PaidLinksForSite", GetType(PaidLink))> Public ReadOnly Property Links() As XPCollection
        Get
            Return GetCollection("Links")
        End Get
    End Property

    Public Sub New()

    End Sub

    ''' <summary>
    ''' Shows the site as "Name - URL".
    ''' </summary>
    Public Overrides Function ToString() As String
        Return Me.Name + " - " + Me.URL
    End Function
End Class
