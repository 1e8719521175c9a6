''' <summary>
''' Holds a single manner string, starting empty rather than Nothing.
''' </summary>
Public Class Manner
    Public Property manner As String = String.Empty
End Class
