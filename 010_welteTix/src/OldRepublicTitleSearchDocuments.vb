' Serializable record for one title-search document: file name, Base64 body text and publish date,
' all starting as String.Empty.
Imports System.Runtime.Serialization

<DataContract()> _
Public Class OldRepublicTitleSearchDocuments
    <DataMember()> Public Property fileNameField As String = String.Empty
    <DataMember()> Public Property documentBase64Field As String = String.Empty
    <DataMember()> Public Property publishDateField As String = String.Empty
End Class
