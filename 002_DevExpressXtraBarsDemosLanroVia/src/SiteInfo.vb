''' <summary>
''' Keeps one site's ranking data: SiteName reduces a URL to its host, CheckPageRank starts an
''' asynchronous checksummed rank query, and the DataReaded handler parses the reply into PageRank
''' and the shared GlobalRanks table.
''' </summary>
Public Class SiteInfo

    Public WithEvents proc As New WebProcess
    Private _Name As String

    Public URL As String
    Public Position As Int32
    Public PageRank As Int32
    Public BackLinks As Int32
    Public Keyword As String
    Public Change As Int32

    Public Property SiteName() As String
        Get
            Return _Name
        End Get
        Set(ByVal Value As String)
            ' Drops the scheme and everything from the first slash, leaving the host.
            Dim sTemp As String = Value.Replace("http://", "").Replace("https://", "")
            Dim i As Int32 = sTemp.IndexOf("/")

            If i > -1 Then
                _Name = sTemp.Substring(0, i)
            Else
                _Name = sTemp
            End If
        End Set
    End Property

    Public Overrides Function ToString() As String
        Return _Name
    End Function

    Public Sub CheckPageRank()
        Dim TargetURL As String = "http://" + SiteName
        Dim strChecksum As String = Utilities.CalculateChecksum(TargetURL)
        ' Cleared first so a pending or failed query reads as 0.
        PageRank = 0
        proc.URL = "http://toolbarqueries.google.com/search?client=navclient-auto&ch=" + strChecksum _
                   + "&features=Rank&q=info:" + TargetURL

        proc.BeginRead()
    End Sub

    Private Sub proc_DataReaded(ByVal sender As Object) Handles proc.DataReaded
        Dim sResponse As String = proc.sReadedHTML
        Dim sTemp() As String = sResponse.Split(":".ToCharArray())

        PageRank = 0
        If sTemp.Length > 2 Then
            If sTemp(2).Length > 0 Then
                ' Uses only the first character of the third colon-separated piece: a reply
                ' "a:b:7x" gives 7.
                If IsNumeric(sTemp(2).Substring(0, 1)) Then
                    PageRank = Convert.ToInt32(sTemp(2).Substring(0, 1))
                End If
            End If
        End If

        ' Serialized because the table is shared; the first rank stored for a name is kept.
        SyncLock Utilities.GlobalRanks
            If Not Utilities.GlobalRanks.ContainsKey(SiteName) Then
                Utilities.GlobalRanks.Add(SiteName, PageRank)
            End If
        End SyncLock
    End Sub

End Class
