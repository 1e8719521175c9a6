''' <summary>
''' Pairs a file number with a document name; its only constructor requires both.
''' </summary>
Public Class Result

    Public Property fileno As String
    Public Property documentName As String

    Public Sub New(ByVal _fileNo As String, ByVal _docName As String)
        fileno = _fileNo
        documentName = _docName
    End Sub
End Class
