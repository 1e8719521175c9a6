' Data contract that returns a document's raw contents as a byte array.
Imports System.Runtime.Serialization

<DataContract()>
Public Class LienSearchGetDocumentBytesResponse
    <DataMember()> Public Property data As Byte()
End Class
