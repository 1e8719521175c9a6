' Data contract that pairs a short and a full description, both defaulting to empty.
Imports System.Runtime.Serialization

<DataContract>
Public Class JALROVIOCopyType
    <DataMember>
    Public Property description As String = String.Empty
    <DataMember>
    Public Property fulldescription As String = String.Empty
End Class
