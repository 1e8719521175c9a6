''' <summary>
''' One policy jacket document: ids, name, policy number, file name, content type, integer size and
''' the content held as a string.
''' </summary>
Public Class PolicyJacketReport
    Public Property Id As String
    Public Property FileId As String
    Public Property Name As String
    Public Property PolicyNumber As String
    Public Property FileName As String
    Public Property ContentType As String
    Public Property ContentSize As Integer
    Public Property Content As String

End Class
