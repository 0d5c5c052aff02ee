''' <summary>
''' Collects the result links for one keyword on one search engine, page by page, and records the
''' position where SiteToCheck first appears. Start resets the run, works out how many pages
''' ResultLimit needs, fills a URL template from My.Settings and hands it to wOP. Each
''' wOP.DataReaded runs AddResults on the page text, then either asks for the next page after a
''' pause or ends the run by setting status and Completed and raising DataReaded. With UseResults
''' and a ReferenceSERP holding links, Start reuses that collector's links and sends no query. The
''' GraphData properties load stored SEOQueryResult records through XPO into a table of positions
''' over time.
''' </summary>
Public Class SERPCollector
    Public refProject As SEOProject
    Public WithEvents wOP As New WebOperation
    Public Engine As String
    ''' <summary>
    ''' Only matters together with StoreResults: each stored link then gets its PageRank from
    ''' Utilities.GlobalRanks or from CheckPageRank.
    ''' </summary>
    Public isPR As Boolean = False
    ''' <summary>
    ''' Start sets this to 100 for each of the three engines; it also sets the page count, the start
    ''' offsets and the progress formula.
    ''' </summary>
    Dim PageSize As Integer = 100
    Public ResultLimit As Integer = 100
    Public Keyword As String
    Public SiteToCheck As String
    ''' <summary>
    ''' One-based position of the first link containing SiteToCheck; 0 means not found yet, and
    ''' Start resets it.
    ''' </summary>
    Public SitePosition As Integer = 0
    Public PageRank As Integer = 0
    ''' <summary>
    ''' When true, a match stops the scan of the current page and no further page is requested.
    ''' </summary>
    Public ExitWhenFound As Boolean = True
    Public Language As String = "it"
    Dim queries As Integer = 1
    Dim queriesDone As Integer = 0
    Public _status As OperationStatus = OperationStatus.Idle
    Public _name As String
    Public _progress As Integer = 0
    ''' <summary>
    ''' When lastResult is above 0, Change is lastResult minus result, so moving from 8 to 5 gives
    ''' 3; otherwise Change equals result.
    ''' </summary>
    Public _result As Integer = 0
    Public _lastResult As Integer = 0
    Public _change As Integer = 0
    Public Event ProgressChanged(ByVal sender As Object)
    Public Event DataReaded(ByVal sender As Object)
    Public Links As New ArrayList
    ''' <summary>
    ''' Position number for the first link of the next page, carried across pages so numbering
    ''' continues; Start resets it to 1.
    ''' </summary>
    Private LinkPos As Integer = 1
    ''' <summary>
    ''' Only when true does AddResults add SiteInfo entries to Links; otherwise only the position of
    ''' the site is tracked.
    ''' </summary>
    Public StoreResults As Boolean = False
    Public Completed As Boolean = False
    Public isRunning As Boolean = False
    Public _QueryString As String = ""
    ''' <summary>
    ''' With ReferenceSERP set, Start takes that collector's links instead of querying the engine.
    ''' </summary>
    Public UseResults As Boolean = False
    Public ReferenceSERP As SERPCollector
    ''' <summary>
    ''' Set by StartSingle; it makes wOP_DataReaded end the run after the first page.
    ''' </summary>
    Public isSingleProcess As Boolean = False
    ''' <summary>
    ''' Filters on project Oid, Keyword and engine "google", sorted by CheckDate ascending so rows
    ''' come out in date order; with no records the table has its four columns and no rows.
    ''' </summary>
    Public ReadOnly Property GoogleGraphData() As DataTable
        Get
            Dim dt As New DataTable("Table1")
            dt.Columns.Add("Keyword", GetType(String))
            dt.Columns.Add("Date", GetType(String))
            dt.Columns.Add("Site", GetType(String))
            dt.Columns.Add("Position", GetType(Integer))
            Dim go As New DevExpress.Data.Filtering.GroupOperator
            go = DevExpress.Data.Filtering.GroupOperator.And(go, New DevExpress.Data.Filtering.BinaryOperator("Project", refProject.Oid, DevExpress.Data.Filtering.BinaryOperatorType.Equal))
            go = DevExpress.Data.Filtering.GroupOperator.And(go, New DevExpress.Data.Filtering.BinaryOperator("Keyword", Keyword, DevExpress.Data.Filtering.BinaryOperatorType.Equal))
            go = DevExpress.Data.Filtering.GroupOperator.And(go, New DevExpress.Data.Filtering.BinaryOperator("Engine", "google", DevExpress.Data.Filtering.BinaryOperatorType.Equal))

            Dim xpCollection1 As New DevExpress.Xpo.XPCollection(GetType(SEOQueryResult), go, New DevExpress.Xpo.SortProperty("CheckDate", DevExpress.Xpo.DB.SortingDirection.Ascending))
            If (xpCollection1 IsNot Nothing) AndAlso (xpCollection1.Count > 0) Then
                dt = AddSerieToTable(dt, xpCollection1)
            End If
            Dim ds As New DataSet
            ds.Tables.Add(dt)
            Return dt
        End Get
    End Property
    ''' <summary>
    ''' Same as GoogleGraphData, with the engine condition "msn".
    ''' </summary>
    Public ReadOnly Property MSNGraphData() As DataTable
        Get
            Dim dt As New DataTable("Table1")
            dt.Columns.Add("Keyword", GetType(String))
            dt.Columns.Add("Date", GetType(String))
            dt.Columns.Add("Site", GetType(String))
            dt.Columns.Add("Position", GetType(Integer))
            Dim go As New DevExpress.Data.Filtering.GroupOperator
            go = DevExpress.Data.Filtering.GroupOperator.And(go, New DevExpress.Data.Filtering.BinaryOperator("Project", refProject.Oid, DevExpress.Data.Filtering.BinaryOperatorType.Equal))
            go = DevExpress.Data.Filtering.GroupOperator.And(go, New DevExpress.Data.Filtering.BinaryOperator("Keyword", Keyword, DevExpress.Data.Filtering.BinaryOperatorType.Equal))
            go = DevExpress.Data.Filtering.GroupOperator.And(go, New DevExpress.Data.Filtering.BinaryOperator("Engine", "msn", DevExpress.Data.Filtering.BinaryOperatorType.Equal))

            Dim xpCollection1 As New DevExpress.Xpo.XPCollection(GetType(SEOQueryResult), go, New DevExpress.Xpo.SortProperty("CheckDate", DevExpress.Xpo.DB.SortingDirection.Ascending))
            If (xpCollection1 IsNot Nothing) AndAlso (xpCollection1.Count > 0) Then
                dt = AddSerieToTable(dt, xpCollection1)
            End If
            Dim ds As New DataSet
            ds.Tables.Add(dt)
            Return dt
        End Get
    End Property
    ''' <summary>
    ''' Same as GoogleGraphData, with the engine condition "yahoo".
    ''' </summary>
    Public ReadOnly Property YahooGraphData() As DataTable
        Get
            Dim dt As New DataTable("Table1")
            dt.Columns.Add("Keyword", GetType(String))
            dt.Columns.Add("Date", GetType(String))
            dt.Columns.Add("Site", GetType(String))
            dt.Columns.Add("Position", GetType(Integer))
            Dim go As New DevExpress.Data.Filtering.GroupOperator
            go = DevExpress.Data.Filtering.GroupOperator.And(go, New DevExpress.Data.Filtering.BinaryOperator("Project", refProject.Oid, DevExpress.Data.Filtering.BinaryOperatorType.Equal))
            go = DevExpress.Data.Filtering.GroupOperator.And(go, New DevExpress.Data.Filtering.BinaryOperator("Keyword", Keyword, DevExpress.Data.Filtering.BinaryOperatorType.Equal))
            go = DevExpress.Data.Filtering.GroupOperator.And(go, New DevExpress.Data.Filtering.BinaryOperator("Engine", "yahoo", DevExpress.Data.Filtering.BinaryOperatorType.Equal))

            Dim xpCollection1 As New DevExpress.Xpo.XPCollection(GetType(SEOQueryResult), go, New DevExpress.Xpo.SortProperty("CheckDate", DevExpress.Xpo.DB.SortingDirection.Ascending))
            If (xpCollection1 IsNot Nothing) AndAlso (xpCollection1.Count > 0) Then
                dt = AddSerieToTable(dt, xpCollection1)
            End If
            Dim ds As New DataSet
            ds.Tables.Add(dt)
            Return dt
        End Get
    End Property
    ''' <summary>
    ''' Adds one row per record, in the collection's order, with the date as a short date string and
    ''' BaseURL in the Site column; it returns the same table it was given.
    ''' </summary>
    Private Function AddSerieToTable(ByVal dt As DataTable, ByVal xpc As DevExpress.Xpo.XPCollection) As DataTable
        For Each result As SEOQueryResult In xpc
            dt.Rows.Add(result.Keyword, result.CheckDate.ToShortDateString, result.BaseURL, result.Position)
        Next
        AddSerieToTable = dt
    End Function

    ''' <summary>
    ''' Canceled is set before wOP is stopped so that wOP_DataReaded, seeing it, ends the run
    ''' instead of asking for another page.
    ''' </summary>
    Public Sub StopProcess()
        Me.status = OperationStatus.Canceled
        Me.wOP.StopProcess()
    End Sub
    Public Function GetMySiteInfo() As SiteInfo
        For i As Integer = 0 To Me.Links.Count - 1
            Dim s As SiteInfo = CType(Links(i), SiteInfo)
            If s.SiteName.ToLower.Replace("http://", "") = Me.SiteToCheck.ToLower.Replace("http://", "") Then
                Return s
            End If
        Next
        Return Nothing
    End Function
    Public Sub StartSingle()
        isSingleProcess = True
        Start()
    End Sub
    ''' <summary>
    ''' Names the next action for the current status; any status not listed gives Nothing.
    ''' </summary>
    Public ReadOnly Property ActionByStatus() As String
        Get
            Select Case status
                Case OperationStatus.ErrorReading
                    Return "Retry"
                Case OperationStatus.Idle
                    Return "Start"
                Case OperationStatus.Canceled
                    Return "Restart"
                Case OperationStatus.Reading
                    Return "Stop"
                Case OperationStatus.Readed
                    Return "Restart"
                Case Else
                    Return Nothing
            End Select
        End Get
    End Property
    Public Property EngineName() As String
        Get
            Return Me.Engine
        End Get
        Set(ByVal value As String)
            Me.Engine = value
        End Set
    End Property
    Public Property QueryString() As String
        Get
            Return Me._QueryString
        End Get
        Set(ByVal value As String)
            Me._QueryString = value
        End Set
    End Property
    Public Property name() As String
        Get
            Return Me._name
        End Get
        Set(ByVal value As String)
            Me._name = value
        End Set
    End Property
    Public ReadOnly Property selKeyword() As String
        Get
            Return Me.Keyword
        End Get
    End Property
    Public Property status() As OperationStatus
        Get
            Return Me._status
        End Get
        Set(ByVal value As OperationStatus)
            Me._status = value
        End Set
    End Property
    Public Property progress() As Integer
        Get
            Return Me._progress
        End Get
        Set(ByVal value As Integer)
            Me._progress = value
        End Set
    End Property
    Public Property result() As Integer
        Get
            Return Me._result
        End Get
        Set(ByVal value As Integer)
            Me._result = value
        End Set
    End Property
    Public Property lastResult() As Integer
        Get
            Return Me._lastResult
        End Get
        Set(ByVal value As Integer)
            Me._lastResult = value
        End Set
    End Property
    Public Property Change() As Integer
        Get
            Return Me._change
        End Get
        Set(ByVal value As Integer)
            Me._change = value
        End Set
    End Property
    Public Sub Start()
        Me.SitePosition = 0
        Me.result = 0
        ' Links becomes the same list object as the reference's, not a copy; if that list holds
        ' links, the position is computed from it and no query is sent.
        If Me.UseResults AndAlso Not Me.ReferenceSERP Is Nothing Then
            Me.QueryString = Me.ReferenceSERP.QueryString
            Me.Links = Me.ReferenceSERP.Links
            If Me.Links IsNot Nothing Then
                If Me.Links.Count > 0 Then
                    For i As Integer = 0 To (Me.Links.Count - 1)
                        ' Match is case-sensitive containment of SiteToCheck in the URL, and the
                        ' position is the index plus one, so the third link gives 3.
                        If CType(Me.Links(i), SiteInfo).URL.IndexOf(Me.SiteToCheck) > -1 Then
                            Me.SitePosition = i + 1
                            Me.result = Me.SitePosition
                            If Me.lastResult > 0 Then
                                Me.Change = Me.lastResult - Me.result
                            Else
                                Me.Change = Me.result
                            End If
                            Exit For
                        End If
                    Next
                    Me.progress = 100
                    RaiseEvent ProgressChanged(Me)
                    Me.status = OperationStatus.Readed
                    Me.Completed = True
                    RaiseEvent DataReaded(Me)
                    Exit Sub
                End If
            Else
                ' A missing reference list is replaced by an empty one; both that case and an
                ' empty reference list fall through to a normal query.
                Me.Links = New ArrayList
            End If
        End If
        Me.status = OperationStatus.Reading
        Me.Completed = False
        Me.Links.Clear()
        ' For any other engine name PageSize keeps its value and baseURL stays empty.
        Select Case Me.Engine.ToLower
            Case "google"
                Me.PageSize = 100
            Case "msn"
                Me.PageSize = 100
            Case "yahoo"
                Me.PageSize = 100
        End Select
        Me.queries = 1
        ' Pages needed is ResultLimit divided by PageSize, rounded up: 250 with 100 gives 2, plus
        ' 1 for the remainder 50, so 3; a limit of PageSize or less gives 1.
        If Me.ResultLimit > Me.PageSize Then
            Me.queries = Me.ResultLimit \ Me.PageSize
            If Me.ResultLimit Mod Me.PageSize > 0 Then
                Me.queries += 1
            End If
        End If
        Me.queriesDone = 0
        Me.LinkPos = 1
        Dim baseURL As String = ""
        Select Case Me.Engine.ToLower
            Case "google"
                baseURL = My.Settings.GoogleQuery
                ' The keyword is percent-encoded; a space is "+" for Google and Yahoo, "%20" for MSN.
                baseURL = baseURL.Replace("<KEYWORD>", Uri.EscapeDataString(Me.Keyword).Replace("%20", "+"))
                baseURL = baseURL.Replace("<LANGUAGE>", Me.Language)
                baseURL = baseURL.Replace("<PAGESIZE>", Me.PageSize.ToString)
                ' Google takes a zero-based offset (0, 100, 200), while MSN and Yahoo take
                ' one-based offsets (1, 101, 201).
                baseURL = baseURL.Replace("<STARTPOS>", (Me.queriesDone * Me.PageSize).ToString)
            Case "msn"
                baseURL = My.Settings.MSNQuery
                baseURL = baseURL.Replace("<KEYWORD>", Uri.EscapeDataString(Me.Keyword))
                baseURL = baseURL.Replace("<LANGUAGE>", Me.Language)
                baseURL = baseURL.Replace("<PAGESIZE>", Me.PageSize.ToString)
                baseURL = baseURL.Replace("<STARTPOS>", ((Me.queriesDone * Me.PageSize) + 1).ToString)
            Case "yahoo"
                baseURL = My.Settings.YahooQuery
                baseURL = baseURL.Replace("<KEYWORD>", Uri.EscapeDataString(Me.Keyword).Replace("%20", "+"))
                baseURL = baseURL.Replace("<LANGUAGE>", Me.Language)
                baseURL = baseURL.Replace("<PAGESIZE>", Me.PageSize.ToString)
                baseURL = baseURL.Replace("<STARTPOS>", ((Me.queriesDone * Me.PageSize) + 1).ToString)
        End Select
        ' QueryString keeps the first page's URL; later page URLs go only to wOP.proc.URL.
        Me.QueryString = baseURL
        Me.wOP.proc.URL = baseURL
        ' The page comes back through wOP.DataReaded, handled by wOP_DataReaded, which drives the
        ' rest of the run.
        Me.wOP.Start()
    End Sub
    ''' <summary>
    ''' Scans the raw HTML text for an engine-specific start marker; each link is the text between
    ''' that marker and the next end marker. Positions continue from LinkPos, and any failure leaves
    ''' status as ErrorReading.
    ''' </summary>
    Private Sub AddResults(ByVal s As String)
        If s IsNot Nothing Then
            Try
                Dim i As Integer
                Dim sToFind As String = ""
                Dim endToFind As String
                Select Case Me.Engine.ToLower
                    Case "google"
                        sToFind = "<li class=g><h3 class=r><a href="""
                        endToFind = """"
                    Case "yahoo"
                        sToFind = "<a class=""yschttl"" href="""
                        endToFind = """"
                    Case "msn"
                        sToFind = "<li class=""dispUrl"">"
                        endToFind = "</li>"
                End Select
                i = s.IndexOf(sToFind)
                ' A page without a single marker counts as a failed read; wOP is stopped and
                ' wOP_DataReaded then ends the run.
                If i = -1 Then
                    Me.status = OperationStatus.ErrorReading
                    Me.wOP.StopProcess()
                    Return
                End If
                ' Numbering continues across pages: after a first page of 100 links, the second
                ' page starts at 101.
                Dim p As Integer = LinkPos
                While i > -1
                    Dim start As Integer = i + sToFind.Length
                    ' If the end marker is missing, IndexOf gives -1, the length turns negative,
                    ' Substring throws and the Catch sets ErrorReading.
                    Dim sLink As String = s.Substring(start, s.IndexOf(endToFind, start + 1) - start)
                    Select Case Me.Engine.ToLower
                        Case "yahoo"
                            ' The markup tags are stripped so the stored URL and the match test
                            ' work on plain text.
                            sLink = sLink.Replace("<b>", "").Replace("</b>", "").Replace("<wbr>", "")
                        Case "msn"
                            sLink = sLink.Replace("<strong>", "").Replace("</strong>", "")
                    End Select
                    If Me.StoreResults Then
                        Dim si As New SiteInfo
                        si.SiteName = sLink
                        si.URL = sLink
                        si.Position = p
                        si.PageRank = 0
                        si.BackLinks = 0
                        si.Keyword = Me.Keyword
                        If Me.isPR Then
                            ' GlobalRanks is shared, so the lookup runs under its lock, and the
                            ' lock is held while CheckPageRank runs.
                            SyncLock Utilities.GlobalRanks
                                If Utilities.GlobalRanks.ContainsKey(si.SiteName) Then
                                    si.PageRank = DirectCast(Utilities.GlobalRanks(si.SiteName), Integer)
                                Else
                                    si.CheckPageRank()
                                End If
                            End SyncLock
                        End If
                        Me.Links.Add(si)
                    End If
                    ' Case-sensitive containment; only the first match sets SitePosition and
                    ' Change, and later matches leave them unchanged.
                    If sLink.IndexOf(Me.SiteToCheck) > -1 Then
                        If Me.SitePosition = 0 Then
                            Me.SitePosition = p
                            Me.result = p
                            If Me.lastResult > 0 Then
                                Me.Change = Me.lastResult - Me.result
                            Else
                                Me.Change = Me.result
                            End If
                        End If
                        If Me.ExitWhenFound Then Exit While
                    End If
                    i = s.IndexOf(sToFind, start + 1)
                    p += 1
                End While
                ' Saved so the next page's links continue from this number.
                Me.LinkPos = p
            Catch
                ' Any exception while parsing only sets ErrorReading; wOP_DataReaded then sees
                ' that status and ends the run.
                Me.status = OperationStatus.ErrorReading
            End Try
        Else
            Me.status = OperationStatus.ErrorReading
            Me.wOP.StopProcess()
        End If
    End Sub
    ''' <summary>
    ''' Busy loop that calls DoEvents so the window keeps handling messages during the pause; the
    ''' elapsed time adds the Seconds and Milliseconds parts, so 2300 is reached at 2 s 300 ms.
    ''' </summary>
    Private Sub Wait(ByVal msec As Integer)
        Dim begin As DateTime = DateTime.Now
        Dim endWait As Boolean = False
        While Not endWait
            Dim span As TimeSpan = DateTime.Now.Subtract(begin)
            If span.Seconds * 1000 + span.Milliseconds >= msec Then
                endWait = True
            End If
            Application.DoEvents()
        End While
    End Sub
    ''' <summary>
    ''' Called after each page: it parses the page, decides whether to stop, and either builds and
    ''' requests the next page URL or finishes the run.
    ''' </summary>
    Private Sub wOP_DataReaded(ByVal sender As Object) Handles wOP.DataReaded
        Dim stopExecution As Boolean = False
        Me.AddResults(Me.wOP.proc.sReadedHTML)
        If Me.isSingleProcess Then stopExecution = True
        ' The run stops after the first page in single mode, after the site is found with
        ' ExitWhenFound, or after an error or cancel.
        If (Me.ExitWhenFound AndAlso Me.SitePosition > 0) Then stopExecution = True
        ' Incremented before the next URL is built, so after the first page the offset is 100 for
        ' Google and 101 for MSN and Yahoo.
        Me.queriesDone += 1
        If Me.status = OperationStatus.ErrorReading Or Me.status = OperationStatus.Canceled Then stopExecution = True
        If Me.queriesDone < Me.queries And Not stopExecution Then
            ' PageSize is 100 here, so this gives a percentage: with 3 pages and 1 done it is 33.
            Me.progress = Convert.ToInt32(Me.PageSize / Me.queries * Me.queriesDone)
            RaiseEvent ProgressChanged(Me)
            Dim baseURL As String = ""
            Select Case Me.Engine.ToLower

                Case "google"
                    baseURL = My.Settings.GoogleQuery
                    baseURL = baseURL.Replace("<KEYWORD>", Uri.EscapeDataString(Me.Keyword).Replace("%20", "+"))
                    baseURL = baseURL.Replace("<LANGUAGE>", Me.Language)
                    baseURL = baseURL.Replace("<PAGESIZE>", Me.PageSize.ToString)
                    baseURL = baseURL.Replace("<STARTPOS>", (Me.queriesDone * Me.PageSize).ToString)
                    ' The pause before the next request differs per engine: 300 ms for Google, 400
                    ' for MSN and 2300 for Yahoo.
                    Wait(300)
                Case "msn"
                    baseURL = My.Settings.MSNQuery
                    baseURL = baseURL.Replace("<KEYWORD>", Uri.EscapeDataString(Me.Keyword))
                    baseURL = baseURL.Replace("<LANGUAGE>", Me.Language)
                    baseURL = baseURL.Replace("<PAGESIZE>", Me.PageSize.ToString)
                    baseURL = baseURL.Replace("<STARTPOS>", ((Me.queriesDone * Me.PageSize) + 1).ToString)
                    Wait(400)
                Case "yahoo"
                    baseURL = My.Settings.YahooQuery
                    baseURL = baseURL.Replace("<KEYWORD>", Uri.EscapeDataString(Me.Keyword).Replace("%20", "+"))
                    baseURL = baseURL.Replace("<LANGUAGE>", Me.Language)
                    baseURL = baseURL.Replace("<PAGESIZE>", Me.PageSize.ToString)
                    baseURL = baseURL.Replace("<STARTPOS>", ((Me.queriesDone * Me.PageSize) + 1).ToString)
                    Wait(2300)
            End Select
            ' A stop during the pause ends the run before the next page is asked for; the run
            ' still reports its end, so the next collector can start.
            If Me.status = OperationStatus.Canceled Then
                Me.Completed = True
                RaiseEvent DataReaded(Me)
                Exit Sub
            End If
            Me.wOP.proc.URL = baseURL
            Me.wOP.Start()

        Else
            ' An ErrorReading status is kept so listeners can see that the run failed; any other
            ' status becomes Readed.
            Me.progress = 100
            If Me.status <> OperationStatus.ErrorReading Then Me.status = OperationStatus.Readed
            Me.Completed = True
            RaiseEvent ProgressChanged(Me)
            RaiseEvent DataReaded(Me)
        End If
    End Sub
End Class
