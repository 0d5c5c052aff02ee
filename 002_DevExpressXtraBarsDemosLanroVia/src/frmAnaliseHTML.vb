''' <summary>
''' Lets the user enter a URL, runs a PageAnaliser on it, and shows the results as word entries in a
''' grid, progress in a bar and a text summary. The analyser's events drive the flow. Progress
''' events update the bar. A finished read fills the grid and loads the page in the embedded
''' browser, whose completed document supplies the title, meta description, keywords and word count.
''' Handlers that touch controls are passed to the form's thread through Invoke. The progress bar
''' also serves as the busy flag: starting a run disables the button, and only reaching 100 enables
''' it again.
''' </summary>
Public Class frmAnaliseHTML
    Private WithEvents stats As New PageAnaliser
    Public SiteToCheck As String = ""
    'MAKING SURE WE DONT GET DOUBLE PARSED DOCUMENTS
    Public DocumentReady As Boolean = False

    Private Sub frmAnaliseHTML_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        If SiteToCheck <> "" Then
            Me.Text = "Analisys for : " + SiteToCheck
            txtURL.Text = SiteToCheck
            stats.SiteToCheck = SiteToCheck
            SimpleButton1.Enabled = False
            stats.Run()
        Else
            Me.Text = "Web Page Analisys"
            txtURL.Text = ""
            stats.SiteToCheck = ""
        End If

    End Sub

    Private Sub SetProgress(ByVal progress As Integer)
        ' Ensure that the method is called on the correct thread
        ' because it involves interaction with the UI
        If pb1.InvokeRequired Then
            Dim d As New ChangeProgress(AddressOf SetProgress)
            ' Calls this same method again on the form's thread with the value wrapped in an
            ' object array; that second call takes the Else branch.
            Me.Invoke(d, New Object() {progress})
        Else
            pb1.Position = progress
        End If
    End Sub

    Private Sub BindGrid(ByVal ds As Object)
        ' Ensure that the method is called on the correct thread
        ' because it involves interaction with the UI
        If gridKeys.InvokeRequired Then
            Dim d As New BindGridDelegate(AddressOf BindGrid)
            Me.Invoke(d, New Object() {ds})
        Else
            ' Do the actual work of updating the UI
            gridKeys.DataSource = ds
        End If

    End Sub

    Private Sub AddSummary(ByVal s As String)
        ' Ensure that the method is called on the correct thread
        ' because it involves interaction with the UI
        If summary.InvokeRequired Then
            Dim d As New AddSummaryDelegate(AddressOf AddSummary)
            Me.Invoke(d, New Object() {s})
        Else
            ' Do the actual work of updating the UI
            summary.Text += s + vbCrLf
        End If
    End Sub

    Private Sub stats_DataReaded(ByVal sender As Object) Handles stats.DataReaded

        Dim ds As New ArrayList
        Dim wordname As String
        ' Only the WordList values are copied into a bindable list; the keys are dropped.
        For Each wordname In stats.WordList.Keys
            ds.Add(stats.WordList(wordname))
        Next

        BindGrid(ds)
        ' Must be reset before navigating, or the page's DocumentCompleted would be skipped.
        DocumentReady = False

        wb1.Navigate(FullURL(SiteToCheck))


    End Sub

    Private Sub stats_ErrorReading(ByVal sender As Object) Handles stats.ErrorReading
        ' Setting the bar to 100 enables the button again through pb1_PositionChanged, so the user
        ' can retry.
        SetProgress(100)
        BindGrid(Nothing)
    End Sub

    Private Sub stats_ProgressChanged(ByVal sender As Object) Handles stats.ProgressChanged
        SetProgress(stats.Progress)
    End Sub

    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        Try
            If txtURL.Text.Length > 0 Then
                ' 0 means no run has started and 100 means the last run ended or failed; any other
                ' value means a run is still going.
                If pb1.Position = 0 Or pb1.Position = 100 Then
                    SiteToCheck = txtURL.Text
                    Me.Text = "Analisys for : " + SiteToCheck
                    pb1.Position = 0

                    summary.Text = ""

                    SimpleButton1.Enabled = False
                    stats.SiteToCheck = SiteToCheck
                    stats.Progress = 0
                    stats.Run()
                Else
                    MessageBox.Show("Wait until the process is finished")
                End If
            End If
        Catch
            ' An exception is treated like a finished run, so the button becomes usable again.
            pb1.Position = 100
            MessageBox.Show("Check provided url or wait until the process is finished")
        End Try
    End Sub

    Private Sub txtURL_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtURL.KeyUp
        ' Checking the button stops Enter from starting a second run while one is active.
        If e.KeyCode = Keys.Enter AndAlso SimpleButton1.Enabled Then
            SimpleButton1_Click(sender, e)
        End If
    End Sub

    Private Sub pb1_PositionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles pb1.PositionChanged
        If pb1.Position = 100 Then
            SimpleButton1.Enabled = True
        End If
    End Sub

#Region " READ SITE PROPERTIES VIA BROWSER "
    Private Sub wb1_DocumentCompleted(ByVal sender As System.Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles wb1.DocumentCompleted
        If DocumentReady = False Then
            DocumentReady = True
            If wb1.Url.ToString <> "about:blank" Then
                AddSummary("Page Title " + vbCrLf + "------------------------" + vbCrLf + stats.PageTitle + vbCrLf)
                AddSummary("Head Description " + vbCrLf + "------------------------" + vbCrLf + GetMetaContent("description") + vbCrLf)
                AddSummary("Head Keywords " + vbCrLf + "------------------------" + vbCrLf + GetMetaContent("keywords") + vbCrLf)
                AddSummary("Word Count : " + stats.WordList.Count.ToString + vbCrLf)
                ' Clears the browser after reading; the blank page's own DocumentCompleted is
                ' ignored because DocumentReady is already True.
                wb1.Navigate("about:blank")
            End If
        End If
    End Sub

    Private Function GetMetaContent(ByVal id As String) As String
        ' Matches the element's id attribute, not its meta name; returns an empty string when
        ' nothing has that id.
        Dim element As System.Windows.Forms.HtmlElement = wb1.Document.GetElementById(id)
        If element Is Nothing Then Return ""
        Return element.GetAttribute("content")
    End Function

#End Region

    ''' <summary>
    ''' Each signature matches the helper it re-invokes, as Invoke requires.
    ''' </summary>
    Public Delegate Sub ChangeProgress(ByVal progress As Integer)
    Public Delegate Sub BindGridDelegate(ByVal obj As Object)
    Public Delegate Sub AddSummaryDelegate(ByVal s As String)

End Class
