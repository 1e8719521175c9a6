''' <summary>
''' Holds a name and a code, both starting empty, and an image that stays Nothing until set.
''' </summary>
Public Class Companies
    Public Property name As String = String.Empty
    Public Property code As String = String.Empty
    Public Property picture As Image
End Class
