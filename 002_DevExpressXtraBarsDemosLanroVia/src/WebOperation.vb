''' <summary>
''' Wraps a WebProcess, translating its events and statuses into an OperationStatus, a progress
''' value and three events of its own. Start marks the operation Reading and begins the read. The
''' process's progress, completion and error events then update progress and status before being
''' raised again with this operation as sender.
''' </summary>
Public Class WebOperation

    Public WithEvents proc As New WebProcess
    Public _status As OperationStatus = OperationStatus.Idle
    Public _name As String
    Public _progress As Integer = 0

    Public Event ProgressChanged(ByVal sender As Object)
    Public Event DataReaded(ByVal sender As Object)
    Public Event ErrorReading(ByVal sender As Object)


    Public Property name() As String
        Get
            Return _name
        End Get
        Set(ByVal value As String)
            _name = value
        End Set
    End Property

    Public Property status() As OperationStatus
        Get
            Return _status
        End Get
        Set(ByVal value As OperationStatus)
            _status = value
        End Set
    End Property

    Public Property progress() As Integer
        Get
            Return _progress
        End Get
        Set(ByVal value As Integer)
            _progress = value
        End Set
    End Property

    Public Sub StopProcess()
        ' Canceled is set before the process stops, but a later DataReaded from the process can
        ' still overwrite it from proc.Status.
        status = OperationStatus.Canceled
        proc.StopProcess()
    End Sub

    Private Sub proc_DataReaded(ByVal sender As Object) Handles proc.DataReaded
        ' Progress becomes 100 whatever the outcome; DataReady and ResultReady both map to Readed,
        ' and a status outside these five cases leaves the current status unchanged.
        progress = 100
        Select Case proc.Status
            Case WebProcessStatus.Canceled
                status = OperationStatus.Canceled
            Case WebProcessStatus.DataReady
                status = OperationStatus.Readed
            Case WebProcessStatus.ErrorReading
                status = OperationStatus.ErrorReading
            Case WebProcessStatus.Idle
                status = OperationStatus.Idle
            Case WebProcessStatus.ResultReady
                status = OperationStatus.Readed
        End Select

        RaiseEvent DataReaded(Me)
    End Sub

    Private Sub proc_ErrorReading() Handles proc.ErrorReading
        progress = 100
        status = OperationStatus.ErrorReading
        RaiseEvent ErrorReading(Me)
    End Sub

    Private Sub proc_ProgressChanged(ByVal sender As Object) Handles proc.ProgressChanged
        progress = proc.progressStatus
        RaiseEvent ProgressChanged(Me)
    End Sub

    Public Sub Start()
        ' Status is Reading before BeginRead, so it is already set if the process reports back at
        ' once.
        status = OperationStatus.Reading
        proc.BeginRead()
    End Sub

End Class
