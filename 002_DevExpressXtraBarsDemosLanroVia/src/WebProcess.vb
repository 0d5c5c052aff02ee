Imports System.ComponentModel
Imports System.IO
Imports System.Net
Imports System.Text


''' <summary>
''' Downloads one URL on a BackgroundWorker into sReadedHTML. BeginReading, ProgressChanged and
''' ErrorReading are raised from the worker thread, so handlers touching controls must marshal to
''' the UI thread. DataReaded comes from RunWorkerCompleted after every run, failed ones too.
''' </summary>
Public Class WebProcess
    ' Evento che segnala l'uscita da questa classe
    ' e invoca il metodo che aggiorna lo stato dell'interfaccia.
    ' Sulla form principale c'è il metodo specifico gestore dell'evento
    Public Status As WebProcessStatus
    Public ActionName As String
    Public Event BeginReading()
    Public URL As String
    Public lastError As String = ""
    Public sReadedHTML As String
    Public Event DataReaded(ByVal sender As Object)
    Public Event ErrorReading()
    Public Event ProgressChanged(ByVal sender As Object)
    Public progressStatus As Integer = 0
    ' Procedura risolutrice degli eventi interni sollevati 
    ' dall'oggetto utilizzato per la lettura della pagina
    Public WithEvents bgWork As New System.ComponentModel.BackgroundWorker()

    Public isCanceled As Boolean = False
    ''' <summary>
    ''' CancelAsync only sets CancellationPending, so a download already running is not interrupted.
    ''' isCanceled makes the completion report Canceled.
    ''' </summary>
    Public Sub StopProcess()
        isCanceled = True
        bgWork.CancelAsync()
    End Sub
    Public Sub New()
        bgWork.WorkerSupportsCancellation = True

    End Sub
    Public Function IsReady() As Boolean
        Select Case Me.Status
            Case WebProcessStatus.Idle, WebProcessStatus.ResultReady, WebProcessStatus.DataReady
                Return True
            Case Else
                Return False
        End Select
    End Function
    Public Sub BeginRead()
        ' Controllo per non accavallare le letture
        If Not bgWork.IsBusy Then
            progressStatus = 0
            isCanceled = False
            Status = WebProcessStatus.ReadingData
            bgWork.RunWorkerAsync()
        End If
    End Sub
    Private Sub bgWork_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bgWork.DoWork
        ' Checked once, before the request. A cancellation during the download is not seen here.
        If bgWork.CancellationPending Then
            e.Cancel = True
        End If
        RaiseEvent BeginReading()
        Try
            ' La lettura del contenuto di una pagina avviene con una serie
            ' di letture di byte. Il ciclo continua alla
            ' ricerca di altri byte da leggere e li memorizza in un buffer
            ' fino a quando la lettura si esaurisce.
            Dim bBuffer(999) As Byte
            Dim iBytesRead As Integer
            ' Questo array decrive byte per byte l'area di memoria 
            ' dove è stata prelevata la pagina
            Dim bData() As Byte
            ' Dimensione prevista della pagina
            Dim iSize As Integer
            ' Un oggetto MemoryStream viene utilizzato per 
            ' gestire l'area di memoria dove si scarica la pagina
            Dim msData As MemoryStream
            ' WebRequest è un oggetto che punta attraverso l'URL alla pagina 
            ' che vogliamo leggere. Serve a gestire la richiesta e avere 
            ' accesso al flusso di byte che arriva per gestirlo e interpretarlo
            Dim wrPage As WebRequest
            ' Questo numero esprime quanti byte sono già stati letti
            Dim iTotalBytesRead As Int32
            wrPage = WebRequest.Create(URL)
            ' Otteniamo un'interfaccia di risposta attraverso la quale
            ' possiamo gestire il flusso di byte
            Dim resp As WebResponse = wrPage.GetResponse

            lastError = resp.ContentLength.ToString

            ' Without a Content-Length the response reports -1, and 2000000 then serves only as an
            ' estimate for progress.
            If resp.ContentLength > -1 AndAlso resp.ContentLength <= Integer.MaxValue Then
                iSize = Convert.ToInt32(resp.ContentLength)
            Else
                iSize = 2000000
            End If

            msData = New MemoryStream()
            ' ReadStream è il flusso dal quale possiamo leggere 
            ' il flusso di byte attraverso il metodo Read()
            Dim readStream As Stream
            readStream = resp.GetResponseStream
            Do

                ' Leggiamo una prima parte con il metodo read
                iBytesRead = readStream.Read(bBuffer, 0, 256)
                lastError = "1"
                iTotalBytesRead = iTotalBytesRead + iBytesRead
                lastError = "2"
                ' Each read adds at most 256 bytes, so one step of 9062 keeps iTotalBytesRead at
                ' or below iSize and progress at 100 or below.
                If iTotalBytesRead > iSize Then
                    iSize = iSize + 9062
                End If

                progressStatus = Convert.ToInt32(iTotalBytesRead * 100 / iSize)
                If iBytesRead > 0 Then
                    msData.Write(bBuffer, 0, iBytesRead)
                End If


                RaiseEvent ProgressChanged(Me)

                ' No Application.DoEvents here: this is the worker thread, which has no window to
                ' pump, and under Mono it would read the display beside the window thread.
                ' Quando read ha restituito zero abbiamo concluso la lettura
            Loop Until iBytesRead = 0
            progressStatus = 100
            RaiseEvent ProgressChanged(Me)

            readStream.Close()
            bData = msData.ToArray()
            msData.Close()
            ' La seguente riga non serve a interpretare l'HTML ma a far capire come "tradurre"
            ' il flusso di byte ricevuti nella lista
            ' Sostituendo la tipologia ANSI questo solo codice serve per ottenere il codice HTML
            Dim utf8 As New UTF8Encoding
            ' The response is always decoded as UTF-8, whatever charset it declares.
            sReadedHTML = utf8.GetString(bData)
        Catch
            ' After a failed request, listeners get an empty string, not Nothing.
            sReadedHTML = ""
            progressStatus = 100
            Status = WebProcessStatus.ErrorReading
            RaiseEvent ErrorReading()
        End Try
    End Sub
    Private Sub bgWork_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bgWork.RunWorkerCompleted
        If isCanceled Then
            Me.Status = WebProcessStatus.Canceled
        ElseIf Me.Status <> WebProcessStatus.ErrorReading Then
            Me.Status = WebProcessStatus.DataReady
        End If
        RaiseEvent DataReaded(Me)
    End Sub

End Class
