''' <summary>
''' Plain data holder pairing a file number string with a find string.
''' </summary>
Public Class FilesByUW
    Public Property fileNo As String
    Public Property FindString As String
End Class
