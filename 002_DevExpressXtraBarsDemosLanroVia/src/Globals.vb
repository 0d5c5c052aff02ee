' Shares localized-string resources and an untyped main form reference program-wide, and defines
' status values for web operations.
Imports System.Resources

Friend Module Globals
#Region "Language"
    Public Lang As ResourceManager
#End Region
#Region "MainForm"
    Public MainForm As Object
#End Region

End Module
#Region "Webcrawler"
Public Enum WebProcessStatus
    ''' <summary>
    ''' Zero makes Idle the default for unassigned fields.
    ''' </summary>
    Idle = 0
    ReadingData
    DataReady
    PostingData
    DataPosted
    ReadingResult
    ResultReady
    Canceled
    ErrorReading
End Enum
Public Enum OperationStatus
    Idle = 0
    Reading
    Readed
    ErrorReading
    Canceled
End Enum
#End Region
