' Serializable title-search note with its date and publisher, each kept as text and defaulting to
' String.Empty.
Imports System.Runtime.Serialization

<DataContract()> _
Public Class OldRepublicTitleSearchNotes
    <DataMember()> Public Property note As String = String.Empty
    <DataMember()> Public Property noteDate As String = String.Empty
    <DataMember()> Public Property publishedBy As String = String.Empty
End Class
