Imports System.Text.RegularExpressions

''' <summary>
''' Pulls tag contents and links out of the HTML held by wproc; isReaded turns True once DataReaded
''' has fired.
''' </summary>
Public Class HTMLReader

    Private WithEvents wproc As New WebProcess
    Public isReaded As Boolean = False

    Public Event DataReaded()
    Public Event ErrorReading()

    Public Property URL() As String
        Get
            Return wproc.URL
        End Get
        Set(ByVal Value As String)
            wproc.URL = Value
        End Set
    End Property

    Public Sub Start()
        wproc.BeginRead()
    End Sub

    ''' <summary>
    ''' URL is set before BeginRead so the read uses the new address.
    ''' </summary>
    Public Sub Start(ByVal sURL As String)
        URL = sURL
        wproc.BeginRead()
    End Sub

    Public Property HEAD() As String
        Get
            Return GetTagByName("Head", wproc.sReadedHTML)
        End Get
        Set(ByVal Value As String)
            '// readonly
        End Set
    End Property

    Public Property TITLE() As String
        Get
            Return GetTagByName("Title", wproc.sReadedHTML)
        End Get
        Set(ByVal Value As String)
            '// readonly
        End Set
    End Property

    Public Property BODY() As String
        Get
            Return GetTagByName("Body", wproc.sReadedHTML)
        End Get
        Set(ByVal Value As String)
            '// readonly
        End Set
    End Property

    Public ReadOnly Property LINKS() As ArrayList
        Get
            Return GetHRefs()
        End Get
    End Property

    Private Function GetTagByName(ByVal strTagName As String, ByVal source As String) As String

        ' Get a regular expression for content between this type of tag
        Dim strPattern As String = GetExpressionForTagContents(strTagName)

        ' Find the matching item
        Dim mMatch As Match
        ' Singleline lets a match cross line breaks, and IgnoreCase lets "Body" match <BODY>.
        Dim Options As RegexOptions = RegexOptions.IgnoreCase Or RegexOptions.Singleline

        mMatch = Regex.Match(source, strPattern, Options)
        Dim mValue As String = ""
        ' With no matching end tag, fall back to the opening tag plus one following character,
        ' e.g. "<title>A"; if neither matches, the result is empty.
        If mMatch.Value = "" Then
            Dim strFirstPattern As String = "<" + strTagName + "(>|\s+[^>]*>)[^<]"

            mMatch = Regex.Match(source, strFirstPattern, Options)
            If mMatch Is Nothing Then
                mValue = source
            Else
                mValue = mMatch.Value
            End If
        Else
            mValue = mMatch.Value
        End If
        Return mValue
    End Function

    Private Function GetExpressionForTagContents(ByVal strTagName As String) As String

        ' Return an expression that matches the contents between a 
        ' start tag and its matching end tag

        If strTagName = "!" Then

            ' Comments - simply find the start and end of the comment
            Return "<!.*?->"

        ElseIf String.Compare(strTagName, "!doctype", True) = 0 Then

            ' DOCTYPE tag
            Return "<!doctype.*?>"

        ElseIf String.Compare(strTagName, "br", True) = 0 Then

            ' single BR tag
            Return "<br\s*/?\s*>"

        Else

            ' For other start tags, find the subsequent matching end tag
            ' (\1 chooses the contents of the first parenthesised item)
            Return "<(" + strTagName + ")(>|\s+[^>]*>).*?</\1\s*>"

        End If

    End Function

    Public Function GetTagsByName(ByVal TagName As String, ByVal source As String) As ArrayList

        ' Some options for the expression matching
        Dim Options As RegexOptions = RegexOptions.IgnoreCase Or RegexOptions.Singleline
        Dim strPattern As String

        ' Comments are stripped first so tags inside them are not returned.
        If TagName <> "!" Then
            ' (remove any comments we can find first, to make
            ' a more reliable search)
            source = StripComments(source)
            strPattern = "<(?<TagName>" + TagName + ")(>|\s+[^>]*>)"
        Else

            ' Comments: remove nested comments
            strPattern = "<(?<TagName>" + TagName + ")-"

        End If

        Dim Matches As MatchCollection = Regex.Matches(source, strPattern, Options)

        Dim Result As New ArrayList()
        Dim Match As Match
        ' Index - 1 steps back from the name to the "<", so each item starts at its own tag and
        ' runs to the first matching end tag after it.
        For Each Match In Matches

            ' Get the text from the start of this tag to
            ' the end of the matching end tag (or the instance of that
            ' tag, if there is no subsequent matching end tag)
            Result.Add(GetTagByName(TagName, source.Substring(Match.Groups("TagName").Index - 1)))

        Next

        Return Result

    End Function

    Private Function StripComments(ByVal source As String) As String
        ' Create an expression for finding comments
        ' and replace them with nothing.
        Dim Regex As New Regex(GetExpressionForTagContents("!"))
        Return Regex.Replace(source, "")
    End Function

    Public Function GetHRefs() As ArrayList
        ' Any failure returns Nothing rather than an empty list, so callers of LINKS must check
        ' for it.
        Try
            ' Get the document without comments
            Dim source As String = StripComments(wproc.sReadedHTML)

            ' Get all the anchor (A) tags and their HREF contents
            Dim Regex As New Regex("<a[^>]*href\s*=\s*""?(?<HRef>[^"">\s]*)""?[^>]*>", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
            Dim Matches As MatchCollection = Regex.Matches(source)

            ' Make an arraylist
            Dim HRefs As New ArrayList()

            Dim match As Match
            For Each match In Matches

                Dim l_sLink As String = match.Groups("HRef").Value

                If l_sLink <> "" Then
                    If Left(l_sLink, 1) <> "#" Then
                        If Left(l_sLink, 1) = "/" Then
                            l_sLink = New Uri(New Uri(wproc.URL), l_sLink).AbsoluteUri
                        ElseIf String.Compare(Left(l_sLink, 7), "http://", True) <> 0 AndAlso String.Compare(Left(l_sLink, 8), "https://", True) <> 0 Then
                            If String.Compare(Left(l_sLink, 3), "www", True) = 0 Then
                                l_sLink = "http://" & l_sLink
                            Else
                                l_sLink = New Uri(New Uri(wproc.URL), l_sLink).AbsoluteUri
                            End If
                        End If
                    End If
                    HRefs.Add(l_sLink)
                End If
            Next
            Return HRefs

        Catch
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returns the whole string when it is shorter than intLen, so "ab" with 3 gives "ab" instead
    ''' of throwing.
    ''' </summary>
    Private Function Left(ByVal strString As String, ByVal intLen As Integer) As String
        If strString.Length <= intLen Then
            Return strString
        Else
            Return strString.Substring(0, intLen)
        End If
    End Function

    Private Sub wproc_DataReaded(ByVal sender As Object) Handles wproc.DataReaded
        ' The flag is set before the event so handlers already see isReaded as True.
        isReaded = True
        RaiseEvent DataReaded()
    End Sub
End Class
