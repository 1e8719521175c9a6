''' <summary>
''' Holds one attachable document's details, with an Integer Selected flag that defaults to 0, two
''' type fields and a nullable date.
''' </summary>
Public Class AttachDocuments
    Public Property Selected As Integer = 0
    Public Property DocName As String = String.Empty
    Public Property Path As String = String.Empty
    Public Property DocumentId As Int64 = 0
    Public Property DocumentType As String = String.Empty
    Public Property lkpDocumentType As Integer = 0
    Public Property DocumentDate As Nullable(Of DateTime)
End Class
