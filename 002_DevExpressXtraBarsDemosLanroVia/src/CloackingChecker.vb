Imports System.Net

Public Class CloackingChecker
    Public PageNormal As String
    Public PageGoogle As String

    ''' <summary>
    ''' Downloads the body at url and reads it as UTF-8 text. A non-empty userAgent is set by
    ''' casting the request to HttpWebRequest, so that path needs an http or https URL. Any
    ''' exception, including an HTTP error status raised by GetResponse or a failed cast, comes back
    ''' as the literal string "Error", which IsCloaking tests for.
    ''' </summary>
    Public Function GetWebPage(ByVal url As String, ByVal userAgent As String) As String
        Dim strRet As String = ""
        Dim objStream As IO.Stream
        Dim objEncoding As System.Text.Encoding

        Try


            Dim objRequest As System.Net.WebRequest
            Dim objResponse As System.Net.WebResponse
            Dim objReader As System.IO.StreamReader


            objRequest = System.Net.WebRequest.Create(url)
            If userAgent <> "" Then
                DirectCast(objRequest, System.Net.HttpWebRequest).UserAgent = userAgent
            End If

            objResponse = objRequest.GetResponse

            objStream = objResponse.GetResponseStream
            objEncoding = System.Text.Encoding.GetEncoding("utf-8")
            objReader = New IO.StreamReader(objStream, objEncoding)

            strRet = objReader.ReadToEnd
            objReader.Close()
            objResponse.Close()

            Return strRet
        Catch ex As Exception
            Return "Error"
        End Try
    End Function

    ' return value
    '   -1 => Error
    '    0 => no cloacking
    '   >0 => cloacking
    Public Function IsCloaking(ByVal url As String) As Integer

        ' Fetches the same URL twice, first with the default agent and then as "Googlebot", and
        ' keeps both bodies in the public fields. The result is the difference in character
        ' length: 5000 and 4800 give 200. Two bodies of equal length but different content give 0.
        PageNormal = GetWebPage(url, "")
        If PageNormal = "Error" Then Return -1
        PageGoogle = GetWebPage(url, "Googlebot")
        If PageGoogle = "Error" Then Return -1

        Return Math.Abs(PageNormal.Length - PageGoogle.Length)
    End Function

End Class
