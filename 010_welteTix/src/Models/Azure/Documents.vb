' Data contract describing one stored document by its name, full name and size.
Imports System.Runtime.Serialization

Namespace Models.Azure
<DataContract()>
Public Class Documents
    <DataMember()>
    Public Property DocumentName As String
    <DataMember()>
    Public Property DocumentSize As String
    <DataMember()>
    Public Property DocumentFullName As String
End Class
End Namespace
