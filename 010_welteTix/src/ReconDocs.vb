''' <summary>
''' Pairs a file name with that file's content as base64 text.
''' </summary>
Public Class ReconDocs

    Public Property fileName As String

    Public Property base64 As String

End Class
