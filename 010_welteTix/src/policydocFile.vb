''' <summary>
''' Pairs a file number with document ids, storing the caller's list, not a copy.
''' </summary>
Public Class policydocFile
    Public fileNo As String
    Public documentids As List(Of Long)
    Sub New(_fileNo As String, _docids As List(Of Long))
        fileNo = _fileNo
        documentids = _docids
    End Sub
End Class
