''' <summary>
''' Counts how often each word appears in a downloaded web page, and extracts the page title and its
''' meta keywords and description. PageAnaliser sets a URL on its WebOperation and starts it. When
''' the operation reports that data has been read, BuildResults parses the lowercased HTML and fills
''' WordList with one WordStats per distinct word. Progress and error notifications from the
''' operation are passed on to the caller, with Progress mirroring the operation's value. WordList
''' keeps its entries until Run clears it, so counts build up only within one run.
''' </summary>
Public Class WordStats
    Public theWord As String
    Public theCount As Integer
    Public thePercent As Double

    Public Sub New(ByVal wd As String, ByVal cnt As Integer, ByVal perc As Double)
        theWord = wd
        theCount = cnt
        thePercent = perc
    End Sub

    Public ReadOnly Property Word() As String
        Get
            Return theWord
        End Get
    End Property
    Public ReadOnly Property Count() As Integer
        Get
            Return theCount
        End Get
    End Property
    Public ReadOnly Property Percentage() As Double
        Get
            Return thePercent
        End Get
    End Property

End Class

Public Class PageAnaliser

    ''' <summary>
    ''' WithEvents ties the three private handlers below to this instance, and assigning a new
    ''' object rebinds them to it.
    ''' </summary>
    Public WithEvents wOP As New WebOperation
    Public Keywords As String()
    Public SiteToCheck As String
    ''' <summary>
    ''' Keyed by the lowercased word, with a WordStats as each value; Run clears it before each
    ''' fetch.
    ''' </summary>
    Public WordList As New Hashtable
    Public Progress As Integer = 0
    Public PageTitle As String = ""
    Public headKeys As String = ""
    Public headDesc As String = ""
    Public Event ProgressChanged(ByVal sender As Object)
    Public Event DataReaded(ByVal sender As Object)
    Public Event ErrorReading(ByVal sender As Object)

    ''' <summary>
    ''' Returns the text between the first "&gt;" after tag and the next closetag, or "" if either
    ''' is missing. Only tag is lowercased, so html and closetag should already be lower case.
    ''' </summary>
    Private Function GetTAGContent(ByVal html As String, ByVal tag As String, ByVal closetag As String) As String
        Dim startPos As Integer
        Dim EndPos As Integer

        GetTAGContent = ""

        startPos = html.IndexOf(tag.ToLower)
        If startPos = -1 Then GetTAGContent = "" : Exit Function

        startPos = html.IndexOf(">", startPos) + 1
        If startPos = 0 Then GetTAGContent = "" : Exit Function

        EndPos = html.IndexOf(closetag, startPos)
        If EndPos = -1 Then GetTAGContent = "" : Exit Function

        If startPos > -1 And EndPos > -1 And EndPos > startPos Then
            GetTAGContent = html.Substring(startPos, EndPos - startPos)
        Else
            GetTAGContent = ""
        End If

    End Function

    Private Sub BuildResults()
        Dim html As String
        Dim startPos As Integer
        Dim EndPos As Integer
        Dim headData As String
        Dim WordsArr As String()
        Dim ind As Integer
        Dim text As String
        Dim Perc As Double


        ' Lowercasing the whole page first lets the lowercase tag searches and GetTAGContent's
        ' case-sensitive IndexOf match tags written in any case.
        html = wOP.proc.sReadedHTML.ToLower

        ' The title ends at the next "<", which is normally the one that opens "</title>".
        PageTitle = GetTAGContent(html, "<title", "<")
        headData = GetTAGContent(html, "<head", "</head")

        ' Takes the content attribute of the head's keywords and description meta tags.
        headKeys = System.Text.RegularExpressions.Regex.Match(headData, "<meta(?=[^>]*name\s*=\s*[""']?keywords)[^>]*content\s*=\s*[""']?([^""'>]*)").Groups(1).Value
        headDesc = System.Text.RegularExpressions.Regex.Match(headData, "<meta(?=[^>]*name\s*=\s*[""']?description)[^>]*content\s*=\s*[""']?([^""'>]*)").Groups(1).Value

        'body
        startPos = html.IndexOf("<body")
        ' If either body tag is missing or they are out of order, the whole page, head included,
        ' is scanned for words.
        EndPos = html.IndexOf("</body")
        If startPos > -1 And EndPos > -1 And EndPos > startPos Then
            Dim startData As Integer = html.IndexOf(">", startPos)
            html = html.Substring(startData + 1, EndPos - startData - 1)
        End If

        ' Tags are removed outright rather than replaced by a space, so text on both sides of a
        ' tag with no whitespace between them joins into one word.
        text = System.Text.RegularExpressions.Regex.Replace(html, "<[^>]*>", "")
        text = text.Replace(".", "").Replace(",", "")
        text = text.Replace(ControlChars.Tab, "")

        ' Whitespace runs collapse to one space before Split, so only a leading or trailing space
        ' produces an empty entry; such entries, like short words and entities, still count in
        ' WordsArr.Length.
        WordsArr = Split(System.Text.RegularExpressions.Regex.Replace(text, "\s+", Space(1)))
        ' Each percentage divides by every entry, not just the words that are counted: with 200
        ' entries, a first occurrence gets 100 / 200 = 0.5.
        Perc = 100 / WordsArr.Length

        For ind = 0 To WordsArr.Length - 1
            ' Words of one or two characters and HTML entities such as "&nbsp;" are skipped.
            If WordsArr(ind).Length > 2 And Not WordsArr(ind).StartsWith("&") Then
                If WordList.ContainsKey(WordsArr(ind).ToLower) Then
                    DirectCast(WordList.Item(WordsArr(ind).ToLower), WordStats).theCount += 1
                    ' The percentage is recomputed from the new count, so a third occurrence in
                    ' 200 entries gives 3 * 100 / 200 = 1.5.
                    DirectCast(WordList.Item(WordsArr(ind).ToLower), WordStats).thePercent = DirectCast(WordList.Item(WordsArr(ind).ToLower), WordStats).theCount * 100 / WordsArr.Length
                Else
                    WordList.Add(WordsArr(ind).ToLower, New WordStats(WordsArr(ind).ToLower, 1, Perc))
                End If
            End If
        Next

        ' Progress reaches 100 and ProgressChanged fires before DataReaded is raised, so listeners
        ' see completion before the results are announced.
        Progress = 100
        RaiseEvent ProgressChanged(Me)

    End Sub

    Private Sub wOP_DataReaded(ByVal sender As Object) Handles wOP.DataReaded
        ' WordList is filled before DataReaded is raised, so its handlers can read the results;
        ' the sender passed on is the WebOperation, not this analyser.
        Call BuildResults()
        RaiseEvent DataReaded(sender)
    End Sub

    Public Sub Run()
        ' FullURL's output becomes the address the WebProcess reads, and Start must follow so the
        ' fetch uses it.
        wOP.proc.URL = FullURL(SiteToCheck)
        WordList.Clear()
        wOP.Start()
    End Sub

    Private Sub wOP_ErrorReading(ByVal sender As Object) Handles wOP.ErrorReading
        ' Progress is forced to 100 so that an error also ends any progress display.
        Progress = 100
        RaiseEvent ErrorReading(Me)
    End Sub

    Private Sub wOP_ProgressChanged(ByVal sender As Object) Handles wOP.ProgressChanged
        Progress = wOP.progress
        RaiseEvent ProgressChanged(Me)
    End Sub
End Class
