''' <summary>
''' Runs one rank check for each site, keyword and chosen search engine, and shows their progress in
''' grid g1. Sites and Keywords split CRLF text into URLS and KEYS. On load, a SERPCollector is
''' built for each combination whose engine flag is set, and all of them share one list bound to the
''' grid. Each engine starts its first unfinished collector, and every DataReaded notice starts that
''' engine's next one. The lists, flags, selLanguage and LimitResults must be set before the form
''' loads.
''' </summary>
Public Class frmProgress

    Private _sites As String
    Private _keywords As String
    Public Property Sites() As String
        Get
            Return _sites
        End Get
        Set(ByVal Value As String)
            _sites = Value
            ' Only CRLF separates entries; blank lines are dropped and entries are kept untrimmed.
            ' Example: "a.com" CRLF CRLF "b.com" gives two URLs.
            Dim listSites() As String = Value.Split(New String() {vbCrLf}, StringSplitOptions.None)
            URLS.Clear()
            For Each entry As String In listSites
                If entry.Trim <> "" Then
                    URLS.Add(entry)
                End If
            Next
        End Set
    End Property
    Public Property Keywords() As String
        Get
            Return _keywords
        End Get
        Set(ByVal Value As String)
            _keywords = Value
            ' Splits the same way as Sites: CRLF only, blank entries dropped, the rest kept as
            ' typed.
            Dim listKeywords() As String = Value.Split(New String() {vbCrLf}, StringSplitOptions.None)
            KEYS.Clear()
            For Each entry As String In listKeywords
                If entry.Trim <> "" Then
                    KEYS.Add(entry)
                End If
            Next
        End Set
    End Property

    Public isGoogle As Boolean = False
    Public isMSN As Boolean = False
    Public isYahoo As Boolean = False
    ''' <summary>
    ''' Each setter clears and refills its own list, so setting Sites or Keywords again replaces the
    ''' earlier entries.
    ''' </summary>
    Public URLS As New ArrayList
    Public KEYS As New ArrayList

    Public selLanguage As SEOLanguage
    Public LimitResults As Integer

    ''' <summary>
    ''' Holds every collector built at load and is the grid's data source, so its order is both the
    ''' row order and the start order within an engine.
    ''' </summary>
    Private processes As New ArrayList

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub frmProgress_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim item As SERPCollector
        processes.Clear()
        ' Collectors are ordered by site, then keyword, then Google, MSN, Yahoo. For example, 2
        ' sites, 3 keywords and Google plus Yahoo make 12 collectors.
        For c1 As Integer = 0 To URLS.Count - 1
            For c2 As Integer = 0 To KEYS.Count - 1
                If isGoogle Then
                    item = New SERPCollector()
                    item.name = URLS(c1).ToString & " - Google Ranking"
                    item.Engine = "google"
                    item.Keyword = KEYS(c2).ToString
                    item.Language = selLanguage.GoogleCode
                    item.SiteToCheck = URLS(c1).ToString
                    item.ResultLimit = LimitResults
                    AddHandler item.ProgressChanged, AddressOf Me.RefreshResults
                    AddHandler item.DataReaded, AddressOf Me.DataReaded
                    processes.Add(item)
                End If

                If isMSN Then
                    item = New SERPCollector()
                    item.name = URLS(c1).ToString & " - MSN Ranking"
                    item.Engine = "msn"
                    item.Keyword = KEYS(c2).ToString
                    item.Language = selLanguage.MSNCode
                    item.SiteToCheck = URLS(c1).ToString
                    item.ResultLimit = LimitResults
                    AddHandler item.ProgressChanged, AddressOf Me.RefreshResults
                    AddHandler item.DataReaded, AddressOf Me.DataReaded
                    processes.Add(item)
                End If

                If isYahoo Then
                    item = New SERPCollector()
                    item.name = URLS(c1).ToString & " - Yahoo Ranking"
                    item.Engine = "yahoo"
                    item.Keyword = KEYS(c2).ToString
                    item.Language = selLanguage.YahooCode
                    item.SiteToCheck = URLS(c1).ToString
                    item.ResultLimit = LimitResults
                    AddHandler item.ProgressChanged, AddressOf Me.RefreshResults
                    AddHandler item.DataReaded, AddressOf Me.DataReaded
                    processes.Add(item)
                End If
            Next
        Next

        g1.DataSource = processes

        ' Starts at most one collector for each engine; an engine with no collectors is skipped.
        StartProcess("google")
        StartProcess("yahoo")
        StartProcess("msn")

    End Sub

    Private Sub StartProcess(ByVal engine As String)
        For Each collector As SERPCollector In processes
            ' The engine match ignores case, and Exit For limits each call to starting one
            ' collector.
            If collector.Engine.ToLower = engine.ToLower AndAlso Not collector.Completed Then
                collector.Start()
                Exit For
            End If
        Next
    End Sub


    ''' <summary>
    ''' Any exception from the grid refresh is swallowed here rather than passed back to the
    ''' collector that raised the notice.
    ''' </summary>
    Public Sub RefreshResults(ByVal sender As Object)
        Try
            g1.RefreshDataSource()
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Chains the queue: the sender's engine gets its next unfinished collector, and if none remain
    ''' nothing starts.
    ''' </summary>
    Public Sub DataReaded(ByVal sender As Object)
        StartProcess(CType(sender, SERPCollector).Engine.ToLower)
    End Sub

    Private Sub g1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles g1.Click

    End Sub
End Class
