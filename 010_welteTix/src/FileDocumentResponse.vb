' Data contract that returns a document's Id and FileId, both starting as Nothing.
Imports System.Runtime.Serialization
Imports Newtonsoft.Json

<DataContract()>
Public Class FileDocumentResponse
    <DataMember()>
    Public Property Id As String
    <DataMember()>
    Public Property FileId As String
End Class
