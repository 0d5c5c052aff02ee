' Counts how often each keyword in a user-entered list appears in a body of text, and shows the
' results in a grid. Keywords typed one per line in MemoEdit1 are lowercased, deduplicated and
' turned into CKeyword rows in arr, which is bound to gridKey. The text in MemoEdit2 is typed in,
' or fetched from a URL with its tags stripped. RecalcDensity reads arr, so rows exist only after
' BuildKeywords has run.
Imports System.Net
Imports System.Text.RegularExpressions
Imports System.IO
Imports System.Collections

Public Class Form1

    Public Keywords As String()
    ''' <summary>
    ''' Holds the keywords already added and is used only to skip duplicates.
    ''' </summary>
    Dim kw As New Hashtable
    Dim arr As New ArrayList

    Private Sub MemoEdit1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MemoEdit1.KeyUp
        If e.KeyCode = Keys.Enter Then
            ' Splitting on Cr leaves the Lf of each CrLf at the start of the next piece, and
            ' BuildKeywords strips it.
            Me.Keywords = MemoEdit1.Text.ToLower.Split(ControlChars.Cr)
            BuildKeywords()
            If MemoEdit2.Text <> "" Then
                RecalcDensity()
            End If
        Else
            If e.Control = True AndAlso e.KeyCode = Keys.V Then
                Me.Keywords = MemoEdit1.Text.ToLower.Split(ControlChars.Cr)
                BuildKeywords()

                If MemoEdit2.Text <> "" Then
                    RecalcDensity()
                End If
            End If
        End If
    End Sub

    Private Sub MemoEdit2_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MemoEdit2.KeyUp
        ' Counts update only after a space, Enter or Ctrl+V, not on every keystroke.
        If e.KeyCode = Keys.Space Or e.KeyCode = Keys.Enter Then
            RecalcDensity()
        Else
            If e.Control = True AndAlso e.KeyCode = Keys.V Then
                RecalcDensity()
            End If
        End If
    End Sub

    Private Sub BuildKeywords()

        kw.Clear()
        arr.Clear()

        For Each k As String In Me.Keywords
            ' Only Lf is removed, and Trim is used just for the emptiness test, so " seo" and
            ' "seo" become separate rows.
            k = k.Replace(vbLf, "")

            If k.Trim() <> "" AndAlso kw.ContainsKey(k) = False Then
                Dim c As New CKeyword
                c.density = 0
                c.keyword = k
                c.occurrencies = 0
                kw.Add(k, k)
                arr.Add(c)
            End If


        Next

        Me.gridKey.DataSource = arr
        Me.GridView1.RefreshData()


    End Sub

    Private Sub RecalcDensity()
        ' Line breaks become word separators. Runs of spaces give empty pieces that the loop
        ' skips, so "a  b" splits into three pieces and counts 2 words.
        Dim s As String = MemoEdit2.Text.ToLower.Replace(ControlChars.Cr, " ").Replace(vbLf, "")

        Dim al As String() = s.Split(" "c)
        Dim words As Integer = 0
        For Each a As String In al
            If a <> "" Then words += 1
        Next
        lbWords.Text = words.ToString()

        For Each c As CKeyword In arr
            Dim occur As Integer = 0
            Dim start As Integer = 0

            Dim lowText As String = MemoEdit2.Text.ToLower()
            ' This is a plain substring search that restarts one character past each hit, so hits
            ' inside longer words and overlaps both count: "aa" in "aaa" counts 2.
            start = lowText.IndexOf(c.keyword, start)

            While start >= 0
                occur += 1
                start = lowText.IndexOf(c.keyword, start + 1)

            End While

            c.occurrencies = occur
            ' Each row uses the whole-text word count from above, and "/" gives a Double. Example:
            ' 3 occurrences, _words 2, 150 words gives 3*2*100/150 = 4. A text without words gives 0.
            c.density = If(words = 0, 0, (occur * c._words * 100) / (words))
            gridKey.RefreshDataSource()
        Next

    End Sub

    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        ' Grid rows keep their last counts until the next recalculation.
        MemoEdit2.Text = ""
        lbWords.Text = "0"
    End Sub

    Private Sub MemoEdit2_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MemoEdit2.EditValueChanged

    End Sub

    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        MemoEdit2.Text = RemoveHtml(FullURL(txtURL.Text))
        Me.RecalcDensity()

    End Sub

    Public Function RemoveHtml(ByVal sURL As String) As String
        ' Reads the whole response and deletes each span from "<" to the next ">". Text between
        ' tags, such as script contents, remains. Request errors are not caught here.
        Dim HReq As WebRequest = WebRequest.Create(sURL)
        Dim HRes As WebResponse = HReq.GetResponse()
        Dim objStream As Stream = HRes.GetResponseStream()

        Dim sHTML As String = Regex.Replace((New StreamReader(objStream)).ReadToEnd(), "<[^>]*>", "")
        objStream.Close()
        HRes.Close()
        Return sHTML
    End Function

    Private Sub MemoEdit1_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MemoEdit1.EditValueChanged

    End Sub

    Private Sub txtURL_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtURL.EditValueChanged

    End Sub

    Private Sub txtURL_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtURL.KeyUp
        If e.KeyCode = Keys.Enter Then
            ' Pressing Enter in the URL box runs the same fetch as the button.
            Me.SimpleButton2_Click(sender, e)
        End If
    End Sub
End Class
