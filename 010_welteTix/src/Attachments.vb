''' <summary>
''' Each name starts as an empty string, not Nothing.
''' </summary>
Public Class Attachments
    Public Property FileName As String = String.Empty
    Public Property Name As String = String.Empty
    Public Property FullName As String = String.Empty
End Class
