Imports DevExpress.Xpo
Imports System.ComponentModel
Imports System.Windows.Forms
Imports DevExpress.Xpo.DB
Imports DevExpress.Xpo.DB.Helpers
Imports DevExpress.Data.Filtering
Imports DevExpress.Xpo.Helpers
Imports System.Data


Public Class SEOQueryResult
    Inherits XPObject
    ''' <summary>
    ''' This is the many side of ProjectResults, pointing back to the owning SEOProject.
    ''' </summary>
    <Association("ProjectResults")> Public Project As SEOProject
    <DbType("Text")> Public Name As String
    <DbType("Text")> Public Site As String
    Public Engine As String
    Public Position As Integer
    Public PageRank As Integer
    Public BackLinks As Integer
    Public Keyword As String
    Public CheckDate As Date
    Public Change As Integer

    Public ReadOnly Property BaseURL() As String
        Get
            If Site.IndexOf("/") > -1 Then
                Dim s As String = Me.Site.ToLower.Replace("http://", "").Replace("https://", "")
                If s.IndexOf("/") = -1 Then Return s
                Return (s.Substring(0, s.IndexOf("/")))
            Else
                Return Me.Site.ToLower.Replace("http://", "").Replace("https://", "")
            End If
        End Get
    End Property

    Public Sub New()
        MyBase.New()
    End Sub

    Public Sub New(ByVal session As DevExpress.Xpo.Session)
        MyBase.New(session)
    End Sub
End Class
