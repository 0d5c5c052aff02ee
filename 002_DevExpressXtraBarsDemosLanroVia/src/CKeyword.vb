''' <summary>
''' Holds one keyword phrase with its density and counters; setting keyword also recomputes the word
''' count, and AddOccurrency bumps the occurrence count through its property.
''' </summary>
Public Class CKeyword

    Public _keyword As String
    Public _density As Double
    Public _words As Int32
    Public _occurrencies As Int32

    Public Property keyword() As String
        Get
            Return _keyword
        End Get
        Set(ByVal Value As String)
            _keyword = Value
            ' Splits on single spaces, so "a  b" counts 3 words; a null value throws here.
            _words = Value.Trim().Split(" "c).Length
        End Set
    End Property

    Public Property density() As Double
        Get
            Return _density
        End Get
        Set(ByVal Value As Double)
            _density = Value
        End Set
    End Property


    Public Property occurrencies() As Int32
        Get
            Return _occurrencies
        End Get
        Set(ByVal Value As Int32)
            _occurrencies = Value
        End Set
    End Property

    Public Sub AddOccurrency()
        occurrencies += 1
    End Sub


End Class
