' Runs search-position checks for a set of sites against a set of keywords on up to three search
' engines, and shows them in a grid. The Sites and Keywords setters fill the URL and keyword
' lists. InitProcesses then builds one SERPCollector per site, keyword and enabled engine, binds
' them to the grid and can start them. Each engine works through its collectors one at a time,
' because DataReaded starts the next one. The started, stopped and saved flags, together with each
' collector's status, decide isRunning, isFinished and CanClose. SaveResults writes the found
' positions into the project once no collector is still pending.
Imports DevExpress.XtraCharts
Imports DevExpress.XtraEditors
Imports DevExpress.Utils
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraBars
Imports DevExpress.XtraCharts.Native
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraPrinting.Control

Imports DevExpress.XtraReports.UI
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.Drawing.Printing
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo

Partial Public Class frmCompetitors
    Inherits XtraForm

#Region "Variables"
    ''' <summary>
    ''' InitProcesses reads these engine switches when it builds the collectors, so they must be set
    ''' before it runs. An engine that is off gets no collectors.
    ''' </summary>
    Public isGoogle As Boolean = False
    Public isMSN As Boolean = False
    Public isYahoo As Boolean = False
    ''' <summary>
    ''' InitProcesses copies this flag into every collector it builds.
    ''' </summary>
    Public isPR As Boolean = False
    Public isSquedule As Boolean
    Public sCheckPeriod As Integer
    ''' <summary>
    ''' Only the Sites and Keywords setters fill these lists. The order of URLS matters: collectors
    ''' for the first site act as the reference for every later site.
    ''' </summary>
    Public URLS As New ArrayList
    Public KEYS As New ArrayList
    ''' <summary>
    ''' Holds SERPCollector objects in site-major order, then keyword, then google, msn, yahoo. The
    ''' grid is bound directly to this list.
    ''' </summary>
    Public processes As New ArrayList
    Public AutoStart As Boolean = True
    ''' <summary>
    ''' isStarted is set by InitProcesses (with AutoStart) and by Run, and is never cleared here.
    ''' isSaved goes false each time a collector finishes reading. isStopped stops DataReaded from
    ''' chaining to the next collector.
    ''' </summary>
    Private isStarted As Boolean = False
    Private isSaved As Boolean = False
    Private isStopped As Boolean = False
    Private backBrush1 As New SolidBrush(Color.FromArgb(230, 230, 230))
    Private backBrush2 As New SolidBrush(Color.FromArgb(255, 255, 255))
    Private backBrush3 As New SolidBrush(Color.FromArgb(253, 192, 47))
    Private SelectedURL As String = ""
    Private maxPosition As Integer = 100
#End Region

    Public Sub New()
        InitializeComponent()
    End Sub

#Region "Properties"
    ''' <summary>
    ''' Once a run has started, isFinished is true exactly when isRunning is false. So a started
    ''' form can close only when it is idle and its results have been saved. A form that never
    ''' started can always close.
    ''' </summary>
    Public ReadOnly Property CanClose() As Boolean
        Get
            If isRunning Then
                Return False
            ElseIf isStarted Then
                If Not isFinished Then
                    Return False
                ElseIf Not isSaved Then
                    Return False
                Else
                    Return True
                End If
            Else
                Return True
            End If
        End Get
    End Property
    Public Property Sites() As String
        Get
            Return _sites
        End Get
        Set(ByVal Value As String)
            _sites = Value
            ' Value must not be Nothing. Entries are split on CRLF. Blank entries are skipped, and
            ' kept entries are not trimmed.
            Dim entries() As String = Value.Split(New String() {vbCrLf}, StringSplitOptions.None)
            URLS.Clear()
            Dim entry As String
            For Each entry In entries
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
            ' Uses the same CRLF splitting and blank-entry skipping as Sites, but fills KEYS.
            Dim entries() As String = Value.Split(New String() {vbCrLf}, StringSplitOptions.None)
            KEYS.Clear()
            Dim entry As String
            For Each entry In entries
                If entry.Trim <> "" Then
                    KEYS.Add(entry)
                End If
            Next

        End Set
    End Property
#End Region

#Region "Form Events"

    ' Активиране на формата
    Private Sub frmCompetitors_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        ' Registers this form and its project as the current ones in Utilities whenever it gains
        ' focus, but only if it has a project.
        If refProject IsNot Nothing Then
            Utilities.TheProject = refProject
            Utilities.ProjectSERPForm = Me
        End If
    End Sub
    ' Затваряне на формата
    Private Sub frmCompetitors_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        If refProject IsNot Nothing Then
            ' Clears the shared references only if this form is still the registered one, so
            ' closing it does not unregister another form that was activated later.
            If Me Is Utilities.ProjectSERPForm Then
                Utilities.ProjectSERPForm = Nothing
                Utilities.TheProject = Nothing
            End If
        End If
    End Sub
    ' Запаметяване на резултатите
    Public Function SaveResults() As Boolean
        ' Returns False without any message when there is no project or while collectors are still
        ' pending.
        If refProject Is Nothing Then
            Return False
        End If

        If isRunning Then
            Return False
        End If

        For i As Integer = 0 To processes.Count - 1
            Dim p As SERPCollector = processes(i)

            Dim sInfo As SiteInfo = p.GetMySiteInfo
            ' Only collectors that found their own site are stored. A missing site info or a
            ' position of zero or less adds no result row.
            If (sInfo IsNot Nothing) AndAlso (sInfo.Position > 0) Then

                Dim sRes As New SEOQueryResult
                sRes.CheckDate = Now
                sRes.Engine = p.Engine
                sRes.Name = sInfo.SiteName
                sRes.Site = sInfo.URL
                sRes.BackLinks = sInfo.BackLinks
                sRes.PageRank = sInfo.PageRank
                sRes.Position = sInfo.Position
                sRes.Change = p.Change
                sRes.Keyword = sInfo.Keyword

                refProject.Results.Add(sRes)
            End If
        Next

        ' Saves and reloads the project even when no row was added. The form is then marked saved.
        refProject.Save()
        refProject.Reload()

        isSaved = True
        MessageBox.Show("Saved")
        Return True
    End Function
    ' При зареждане на формата
    Private Sub frmCompetitors_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The free mode hides grouping, filtering and the LayoutControlItem5 area. The full mode
        ' enables them and presets the date range.
        If FreeVer Then
            GridView1.OptionsView.ShowGroupPanel = False
            GridView1.OptionsView.ShowFilterPanelMode = DevExpress.XtraGrid.Views.Base.ShowFilterPanelMode.Never
            GridView1.OptionsCustomization.AllowFilter = False
            GridView1.OptionsCustomization.AllowGroup = False
            LayoutControlItem5.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
        Else
            GridView1.OptionsView.ShowGroupPanel = True
            GridView1.OptionsView.ShowFilterPanelMode = DevExpress.XtraGrid.Views.Base.ShowFilterPanelMode.ShowAlways
            GridView1.OptionsCustomization.AllowFilter = True
            GridView1.OptionsCustomization.AllowGroup = True

            ' The range starts 30 days before today and ends today.
            DateEdit1.DateTime = Today.AddDays(-30)
            DateEdit2.DateTime = Today
        End If

        ' Инициализация на процесите
        InitProcesses()
    End Sub
    ''' <summary>
    ''' Compares engine and keyword case-insensitively and returns the first match, or Nothing.
    ''' Collectors are added site-major, so the first match is always the one built for the first
    ''' site.
    ''' </summary>
    Private Function findResults(ByVal eng As String, ByVal key As String) As SERPCollector
        For i As Integer = 0 To processes.Count - 1
            If CType(processes(i), SERPCollector).Engine.ToLower = eng.ToLower Then
                If CType(processes(i), SERPCollector).Keyword.ToLower = key.ToLower Then
                    Return processes(i)
                End If
            End If
        Next

        Return Nothing
    End Function

#End Region

#Region "Search Results"
    Public Sub StopProcesses()
        ' Set first, so that a DataReaded raised by a stopping collector does not start the next
        ' one.
        isStopped = True

        For i As Integer = 0 To processes.Count - 1
            Dim p As SERPCollector = processes(i)

            p.StopProcess()
        Next
    End Sub
    Public Sub InitProcesses()
        ' Unbinds the grid before the list is cleared and rebuilt. The list is bound again once it
        ' is filled.
        g1.DataSource = Nothing

        processes.Clear()
        ' Builds sites × keywords × enabled engines collectors. For example, 2 sites, 3 keywords
        ' and google plus yahoo give 12 collectors.
        For i As Integer = 0 To URLS.Count - 1
            For q As Integer = 0 To KEYS.Count - 1
                If isGoogle Then
                    Dim p As New SERPCollector
                    p.refProject = TheProject
                    p.name = URLS(i).ToString
                    p.Engine = "google"
                    p.Keyword = KEYS(q).ToString
                    ' With a project, the collector starts from the last stored position and
                    ' change for this site, engine and keyword. Both are zero when no record
                    ' exists. Without a project these fields are left as they are.
                    If refProject IsNot Nothing Then
                        p.result = 0
                        Dim data = refProject.GetLastPositionRecord(p.name, p.Engine, p.Keyword)
                        If data.Count > 0 Then
                            p.lastResult = CType(data.Object(0), SEOQueryResult).Position
                            p.Change = CType(data.Object(0), SEOQueryResult).Change
                        Else
                            p.lastResult = 0
                            p.Change = 0
                        End If
                    End If
                    p.Language = selLanguage.GoogleCode
                    p.ExitWhenFound = False
                    p.StoreResults = True

                    p.SiteToCheck = URLS(i).ToString
                    ' The same result limit and PR flag apply to all engines.
                    p.ResultLimit = LimitResults
                    p.isPR = isPR
                    ' Collectors for later sites point at the first site's collector for the same
                    ' engine and keyword. That collector already exists, because the first site is
                    ' fully built before any later site.
                    If i > 0 Then
                        p.UseResults = True
                        p.ReferenceSERP = findResults("google", KEYS(q).ToString)
                    End If

                    ' Progress refreshes the grid. DataReaded drives the next collector of the
                    ' same engine and marks the results unsaved.
                    AddHandler p.ProgressChanged, AddressOf RefreshResults
                    AddHandler p.DataReaded, AddressOf DataReaded
                    processes.Add(p)
                End If
                If isMSN Then
                    Dim p As New SERPCollector
                    p.refProject = TheProject
                    p.name = URLS(i).ToString
                    p.Engine = "msn"
                    p.Keyword = KEYS(q).ToString
                    If refProject IsNot Nothing Then
                        p.result = 0
                        Dim data = refProject.GetLastPositionRecord(p.name, p.Engine, p.Keyword)
                        If data.Count > 0 Then
                            p.lastResult = CType(data.Object(0), SEOQueryResult).Position
                            p.Change = CType(data.Object(0), SEOQueryResult).Change
                        Else
                            p.lastResult = 0
                            p.Change = 0
                        End If
                    End If
                    p.Language = selLanguage.MSNCode
                    p.ExitWhenFound = False
                    p.StoreResults = True


                    p.SiteToCheck = URLS(i).ToString
                    p.ResultLimit = LimitResults
                    p.isPR = isPR
                    If i > 0 Then
                        p.UseResults = True
                        p.ReferenceSERP = findResults("msn", KEYS(q).ToString)
                    End If

                    AddHandler p.ProgressChanged, AddressOf RefreshResults
                    AddHandler p.DataReaded, AddressOf DataReaded
                    processes.Add(p)
                End If
                If isYahoo Then
                    Dim p As New SERPCollector
                    p.refProject = TheProject
                    p.name = URLS(i).ToString
                    p.Engine = "yahoo"
                    p.Keyword = KEYS(q).ToString
                    If refProject IsNot Nothing Then
                        p.result = 0
                        Dim data = refProject.GetLastPositionRecord(p.name, p.Engine, p.Keyword)
                        If data.Count > 0 Then
                            p.lastResult = CType(data.Object(0), SEOQueryResult).Position
                            p.Change = CType(data.Object(0), SEOQueryResult).Change
                        Else
                            p.lastResult = 0
                            p.Change = 0
                        End If
                    End If
                    p.Language = selLanguage.YahooCode
                    p.ExitWhenFound = False
                    p.StoreResults = True


                    p.SiteToCheck = URLS(i).ToString
                    p.ResultLimit = LimitResults
                    p.isPR = isPR
                    If i > 0 Then
                        p.UseResults = True
                        p.ReferenceSERP = findResults("yahoo", KEYS(q).ToString)
                    End If

                    AddHandler p.ProgressChanged, AddressOf RefreshResults
                    AddHandler p.DataReaded, AddressOf DataReaded
                    processes.Add(p)
                End If
            Next
        Next
        g1.DataSource = processes

        ' Starts only the first pending collector of each engine. The rest follow one by one
        ' through DataReaded.
        If AutoStart Then
            isStarted = True
            StartProcess("google")
            StartProcess("yahoo")
            StartProcess("msn")
        End If
    End Sub
    Public Sub Run()
        isStarted = True
        ' Clears the stop flag so that finished collectors once again chain to the next pending
        ' one of their engine.
        isStopped = False
        StartProcess("google")
        StartProcess("yahoo")
        StartProcess("msn")
    End Sub

    Public ReadOnly Property isFinished() As Boolean
        Get
            ' Finished needs a started run with every collector at Readed or past it. An empty
            ' list counts as finished once started.
            If Not isStarted Then
                Return False
            End If
            If Not isRunning Then
                For i As Integer = 0 To processes.Count - 1
                    Dim p As SERPCollector = processes(i)
                    If p.status < OperationStatus.Readed Then
                        Return False
                    End If
                Next

                Return True
            End If

            Return False
        End Get
    End Property
    Public ReadOnly Property isRunning() As Boolean
        Get
            ' Before any start, collectors are not counted, whatever their status.
            If Not isStarted Then
                Return False
            End If
            For i As Integer = 0 To processes.Count - 1
                Dim p As SERPCollector = processes(i)
                ' A status before Readed counts as not done. Any such collector keeps the run active.
                If p.status < OperationStatus.Readed Then
                    Return True
                End If
            Next
            Return False
        End Get
    End Property

    ' Пускане на процес
    Private Sub StartProcess(ByVal engine As String)
        For i As Integer = 0 To processes.Count - 1
            Dim prc As SERPCollector = processes(i)
            ' Starts at most one collector: the first of this engine, compared case-insensitively,
            ' that is not Completed. If every collector of the engine is Completed, nothing
            ' starts.
            If (prc.Engine.ToLower = engine.ToLower) AndAlso (Not prc.Completed) Then
                prc.Start()
                Exit For
            End If
        Next
    End Sub

    ' Събитие при приемане на данни
    Public Sub RefreshResults(ByVal sender As Object)
        ' Any exception from the grid refresh is caught and ignored, so the collector that raised
        ' the progress event continues.
        Try
            g1.RefreshDataSource()
        Catch
        End Try
    End Sub
    ' Събитие при приключване на процес
    Public Sub DataReaded(ByVal sender As Object)
        Dim prc As SERPCollector = sender
        ' Its results are new, so they are not saved yet.
        isSaved = False
        ' A collector marked as a single process, or a stopped run, does not chain. Otherwise the
        ' next pending collector of the same engine starts. For example, google collectors A, B
        ' and C run A, then B, then C.
        If Not prc.isSingleProcess And Not isStopped Then
            StartProcess(prc.Engine.ToLower)
        End If
    End Sub
#End Region

#Region "GoogleMap"
    Private Sub g1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles g1.MouseDown
        ' Only a double click on a data row acts. Clicks on headers or empty space fall outside
        ' InRow.
        If e.Clicks = 2 Then
            Dim info As GridHitInfo = GridView1.CalcHitInfo(New Point(e.X, e.Y))
            If info.InRow Then
                Dim p As SERPCollector = GridView1.GetRow(info.RowHandle)

                ' A non-empty QueryString is passed to the shell, which opens it with its
                ' associated program, such as the default browser for a web address.
                If p.QueryString <> "" Then
                    System.Diagnostics.Process.Start(p.QueryString)

                End If
            End If
        End If
    End Sub
#End Region


End Class
