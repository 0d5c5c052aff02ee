Imports DevExpress.Xpo

''' <summary>
''' State and helpers shared by the screens: the edition, the open project, the languages and the
''' PageRank lookups.
''' </summary>
Public Module Utilities
    ''' <summary>
    ''' The free edition: PDF, RTF and XLS exports, grid grouping and filtering and the chart date
    ''' range stay off.
    ''' </summary>
    Public FreeVer As Boolean = True
    Public Const SoftVersion As String = "1.0"
    Public TheProject As SEOProject
    Public ProjectSERPForm As frmCompetitors
    Public Languages As XPCollection
    ''' <summary>
    ''' PageRank by host name, filled once per host by SiteInfo.
    ''' </summary>
    Public GlobalRanks As New Hashtable

    ''' <summary>
    ''' The address to request for a site or page as the user gave it: "http://" goes in front,
    ''' once, unless it is an https address, which is kept as it is.
    ''' </summary>
    Public Function FullURL(ByVal url As String) As String
        Return If(url.StartsWith("https://"), "", "http://") & url.Replace("http://", "")
    End Function

    ''' <summary>
    ''' The PageRank toolbar checksum of a URL: "6" followed by the lookup2 hash of "info:" and the
    ''' URL, seeded with &amp;HE6359A60.
    ''' </summary>
    Public Function CalculateChecksum(ByVal url As String) As String
        Dim data() As Byte = System.Text.Encoding.ASCII.GetBytes("info:" & url)
        Dim a As ULong = &H9E3779B9UL
        Dim b As ULong = &H9E3779B9UL
        Dim c As ULong = &HE6359A60UL
        Dim k As Integer = 0
        Dim remaining As Integer = data.Length
        While remaining >= 12
            a = Add(a, Word(data, k))
            b = Add(b, Word(data, k + 4))
            c = Add(c, Word(data, k + 8))
            Mix(a, b, c)
            k += 12
            remaining -= 12
        End While
        c = Add(c, CULng(data.Length))
        ' The tail bytes go to a, b and the upper three bytes of c; the lowest byte of c holds the
        ' length.
        For i As Integer = remaining - 1 To 0 Step -1
            Dim value As ULong = CULng(data(k + i))
            If i >= 8 Then
                c = Add(c, value << (8 * (i - 7)))
            ElseIf i >= 4 Then
                b = Add(b, value << (8 * (i - 4)))
            Else
                a = Add(a, value << (8 * i))
            End If
        Next
        Mix(a, b, c)
        Return "6" & c.ToString()
    End Function

    Private Function Word(ByVal data() As Byte, ByVal index As Integer) As ULong
        Return CULng(data(index)) Or (CULng(data(index + 1)) << 8) Or (CULng(data(index + 2)) << 16) Or (CULng(data(index + 3)) << 24)
    End Function

    Private Function Add(ByVal x As ULong, ByVal y As ULong) As ULong
        Return (x + y) And &HFFFFFFFFUL
    End Function

    Private Function Subtract(ByVal x As ULong, ByVal y As ULong) As ULong
        Return (x + &H100000000UL - y) And &HFFFFFFFFUL
    End Function

    Private Sub Mix(ByRef a As ULong, ByRef b As ULong, ByRef c As ULong)
        a = Subtract(Subtract(a, b), c) Xor (c >> 13)
        b = Subtract(Subtract(b, c), a) Xor ((a << 8) And &HFFFFFFFFUL)
        c = Subtract(Subtract(c, a), b) Xor (b >> 13)
        a = Subtract(Subtract(a, b), c) Xor (c >> 12)
        b = Subtract(Subtract(b, c), a) Xor ((a << 16) And &HFFFFFFFFUL)
        c = Subtract(Subtract(c, a), b) Xor (b >> 5)
        a = Subtract(Subtract(a, b), c) Xor (c >> 3)
        b = Subtract(Subtract(b, c), a) Xor ((a << 10) And &HFFFFFFFFUL)
        c = Subtract(Subtract(c, a), b) Xor (b >> 15)
    End Sub
End Module
