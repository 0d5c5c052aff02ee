' Checks a typed URL for cloaking by letting a CloackingChecker compute a difference size, then
' shows a word-level difference between the checker's PageNormal and PageGoogle texts. Pressing
' Enter in the URL box runs the same click handler when the button is enabled. TextDiff walks the
' second text's words against the first's using two stacks and collects the unmatched words in a
' queue.
Imports System.Text


Public Class Cloaking

    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        Me.LabelControl1.Text = "Please wait, retrieving webpage..."
        ' Refresh repaints the label at once, because the check below blocks the UI thread until
        ' the handler returns.
        Me.LabelControl1.Refresh()
        Dim cloak As CloackingChecker = New CloackingChecker
        Dim url As String = RegularExpressions.Regex.Replace(Me.txtURL.Text, "http://", "", RegularExpressions.RegexOptions.IgnoreCase)
        Dim diff As Integer = cloak.IsCloaking(If(url.ToLower.StartsWith("https://"), "", "http://") & url)
        ' Above 500 is reported as possible cloaking, 1 to 500 as a small difference and 0 as
        ' identical, while any negative value falls to the error branch.
        If diff > 500 Then
            Me.MemoEdit1.Text = TextDiff(cloak.PageNormal, cloak.PageGoogle)
            DevExpress.XtraEditors.XtraMessageBox.Show("Possible Cloaking, the webpages differs of " & CStr(diff) & " Bytes")
        ElseIf diff = 0 Then
            Me.MemoEdit1.Text = "No differences, no cloacking detected."
            DevExpress.XtraEditors.XtraMessageBox.Show("No Cloaking")
        ElseIf diff > 0 And diff <= 500 Then
            Me.MemoEdit1.Text = TextDiff(cloak.PageNormal, cloak.PageGoogle)
            DevExpress.XtraEditors.XtraMessageBox.Show("The webpages differs of " & CStr(diff) & " Bytes" & vbCrLf & "I don't think it's cloacking but pages are a little bit different, give a look :)")
        Else
            Me.MemoEdit1.Text = "Error reading the web page, please check the URL and ensure that the website is running."
            DevExpress.XtraEditors.XtraMessageBox.Show("Error reading web page")
        End If
        Me.LabelControl1.Text = "READY: Write the webpage URL and Click CHECK CLOACKING"
    End Sub

    Private Sub txtURL_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtURL.KeyUp
        If e.KeyCode = Keys.Enter Then
            ' Passes the KeyEventArgs on as the click's EventArgs; the click handler reads neither
            ' argument.
            If Me.SimpleButton1.Enabled = True Then SimpleButton1_Click(sender, e)
        End If
    End Sub

    'Function to compare two strings and return just the differences

    Public Function TextDiff(ByVal s1 As String, ByVal s2 As String) As String
        Dim sb As New StringBuilder
        Try

            Dim arrString1 As String() = s1.Split(" "c)  'Split string based on blank spaces
            Dim arrString2 As String() = s2.Split(" "c)  'Split string based on blank spaces

            ' Pushing from the last word back leaves each text's first word on top, so pops follow
            ' the original order; empty tokens from repeated spaces are skipped.
            Dim stack1 As New Stack
            Dim stack2 As New Stack
            Dim queue As New Queue

            For i As Integer = arrString1.Length - 1 To 0 Step -1
                If arrString1(i) <> "" Then stack1.Push(arrString1(i))
            Next

            For i As Integer = arrString2.Length - 1 To 0 Step -1
                If arrString2(i) <> "" Then stack2.Push(arrString2(i))
            Next

            Dim match As Boolean = False

            While stack2.Count > 0
                Dim sElement As String = stack2.Pop
                match = False

                ' Runs at most once per outer pass because both branches exit. A non-matching word
                ' of s1 is pushed back only while it still occurs in stack2 and more than one word
                ' of s2 remains, otherwise it is dropped. E.g. s1 "a b", s2 "c a": c meets a, a
                ' returns, c is queued, then a matches, giving "c ".
                While stack1.Count > 0 And match = False

                    Dim ssElement As String = stack1.Pop

                    If ssElement = sElement Then
                        match = True
                        Exit While
                    Else
                        If stack2.Contains(ssElement) And stack2.Count > 1 Then stack1.Push(ssElement)
                        match = False
                        Exit While
                    End If
                End While

                If match = False Then queue.Enqueue(sElement)

            End While

            While queue.Count > 0
                sb.Append(queue.Dequeue + " ")
            End While

        Catch
            ' Any exception, such as a Nothing argument, returns s2 unchanged.
            Return s2
        End Try
        ' Each queued word is followed by a space, so a non-empty result ends with one.
        Return sb.ToString
    End Function

End Class
