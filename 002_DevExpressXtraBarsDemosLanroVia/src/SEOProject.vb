Imports DevExpress.Xpo
Imports System.ComponentModel
Imports System.Windows.Forms
Imports DevExpress.Xpo.DB
Imports DevExpress.Xpo.DB.Helpers
Imports DevExpress.Data.Filtering
Imports DevExpress.Xpo.Helpers
Imports System.Data


Public Class SEOProject
    Inherits XPObject
    Public Name As String
    Public CreationDate As Date
    ''' <summary>
    ''' DbType("Text") maps this field, URLS and KEYS to a text column instead of XPO's default
    ''' length-limited string column.
    ''' </summary>
    <DbType("Text")> Public Description As String
    <DbType("Text")> Public URLS As String
    <DbType("Text")> Public KEYS As String
    Public isGoogle As Boolean
    Public isYahoo As Boolean
    Public isMSN As Boolean
    Public CheckPageRank As Boolean
    Public LimitResultsIDX As Integer
    Public LimitResults As Integer
    Public Language As SEOLanguage

    ''' <summary>
    ''' This is the one side of ProjectResults, and SEOQueryResult.Project is the other end. Unlike
    ''' the link associations, it is not marked Aggregated.
    ''' </summary>
    <Association("ProjectResults", GetType(SEOQueryResult))> _
    Public ReadOnly Property Results() As XPCollection
        Get
            Return GetCollection("Results")
        End Get
    End Property

    ''' <summary>
    ''' Returns every result of this project whose Name, Engine and Keyword equal the arguments,
    ''' oldest CheckDate first. theSite is compared with Name, not with Site.
    ''' </summary>
    Public Function GetSiteStoryOld(ByVal theSite As String, ByVal engine As String, ByVal keyword As String) As XPCollection
        Dim crit As DevExpress.Data.Filtering.GroupOperator
        crit = New DevExpress.Data.Filtering.GroupOperator
        crit = CriteriaOperator.And(crit, New DevExpress.Data.Filtering.BinaryOperator("Project", Me.Oid))
        crit = CriteriaOperator.And(crit, New DevExpress.Data.Filtering.BinaryOperator("Name", theSite))
        crit = CriteriaOperator.And(crit, New DevExpress.Data.Filtering.BinaryOperator("Engine", engine))
        crit = CriteriaOperator.And(crit, New DevExpress.Data.Filtering.BinaryOperator("Keyword", keyword))
        Return New XPCollection(GetType(SEOQueryResult), crit, New SortProperty("CheckDate", SortingDirection.Ascending))

    End Function

    ''' <summary>
    ''' Applies the same filter as GetSiteStoryOld and also keeps CheckDate between data1 and data2,
    ''' inclusive at both ends. If data2 carries a time of 00:00, a check stored at 14:00 on that
    ''' day is left out.
    ''' </summary>
    Public Function GetSiteStory(ByVal theSite As String, ByVal engine As String, ByVal keyword As String, ByVal data1 As Date, ByVal data2 As Date) As XPCollection
        Dim crit As DevExpress.Data.Filtering.GroupOperator
        crit = New DevExpress.Data.Filtering.GroupOperator
        crit = CriteriaOperator.And(crit, New DevExpress.Data.Filtering.BinaryOperator("Project", Me.Oid))
        crit = CriteriaOperator.And(crit, New DevExpress.Data.Filtering.BinaryOperator("Name", theSite))
        crit = CriteriaOperator.And(crit, New DevExpress.Data.Filtering.BinaryOperator("Engine", engine))
        crit = CriteriaOperator.And(crit, New DevExpress.Data.Filtering.BinaryOperator("Keyword", keyword))

        crit = CriteriaOperator.And(crit, New DevExpress.Data.Filtering.BinaryOperator("CheckDate", data1, DevExpress.Data.Filtering.BinaryOperatorType.GreaterOrEqual))
        crit = CriteriaOperator.And(crit, New DevExpress.Data.Filtering.BinaryOperator("CheckDate", data2, DevExpress.Data.Filtering.BinaryOperatorType.LessOrEqual))
        Return New XPCollection(GetType(SEOQueryResult), crit, New SortProperty("CheckDate", SortingDirection.Ascending))
    End Function

    ''' <summary>
    ''' Sorting newest first and setting TopReturnedObjects to 1 limit the collection to the single
    ''' latest matching check, or to nothing.
    ''' </summary>
    Public Function GetLastPositionRecord(ByVal theSite As String, ByVal engine As String, ByVal keyword As String) As XPCollection

        Dim crit As DevExpress.Data.Filtering.GroupOperator
        crit = New DevExpress.Data.Filtering.GroupOperator
        crit = CriteriaOperator.And(crit, New DevExpress.Data.Filtering.BinaryOperator("Project", Me.Oid))
        crit = CriteriaOperator.And(crit, New DevExpress.Data.Filtering.BinaryOperator("Name", theSite))
        crit = CriteriaOperator.And(crit, New DevExpress.Data.Filtering.BinaryOperator("Engine", engine))
        crit = CriteriaOperator.And(crit, New DevExpress.Data.Filtering.BinaryOperator("Keyword", keyword))
        Dim retval As New XPCollection(GetType(SEOQueryResult), crit, New SortProperty("CheckDate", SortingDirection.Descending))
        retval.TopReturnedObjects = 1
        Return retval
    End Function

    ''' <summary>
    ''' Returns the Position of the latest matching check. It returns 0 when there is none, so a
    ''' caller cannot tell "no check" apart from a stored Position of 0.
    ''' </summary>
    Public Function GetLastPosition(ByVal theSite As String, ByVal engine As String, ByVal keyword As String) As Integer
        Dim theRecord As XPCollection = GetLastPositionRecord(theSite, engine, keyword)
        If theRecord IsNot Nothing Then
            If theRecord.Count > 0 Then
                Return DirectCast(theRecord(0), SEOQueryResult).Position
            Else
                Return 0
            End If
        Else
            Return 0
        End If
    End Function

    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' This overload creates the project inside the given session. The parameterless constructor
    ''' relies on XPO's default session.
    ''' </summary>
    Public Sub New(ByVal session As DevExpress.Xpo.Session)
        MyBase.New(session)
    End Sub


    Public Overrides Function ToString() As String
        Return Me.Name
    End Function
End Class

''' <summary>
''' Holds three series lists plus a Keyword. The lists are created empty in the constructor so that
''' callers can Add to them right away.
''' </summary>
Public Class ChartReportByKeyword
    Public gSeries As ArrayList
    Public mSeries As ArrayList
    Public ySeries As ArrayList
    Public Keyword As String

    Public Sub New()
        gSeries = New ArrayList
        mSeries = New ArrayList
        ySeries = New ArrayList
    End Sub
End Class
