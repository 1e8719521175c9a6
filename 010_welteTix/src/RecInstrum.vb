''' <summary>
''' Holds one instrument name as a string, set to empty at construction; the setter stores any value
''' unchecked, including Nothing.
''' </summary>
Public Class RecInstrum
    Private _Instrument As String
    Public Sub New()
        Instrument = String.Empty
    End Sub
    Public Property Instrument As String
        Get
            Return _Instrument
        End Get
        Set(value As String)
            _Instrument = value
        End Set
    End Property
End Class
