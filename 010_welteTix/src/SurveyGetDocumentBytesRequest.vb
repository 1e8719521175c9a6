' Identifies a stored document by login (EmailID, Password), file and client numbers, survey
' partner, OrderID, CloudStorageID and documentName.
Imports System.Runtime.Serialization
Imports Newtonsoft.Json

<DataContract()>
Public Class SurveyGetDocumentBytesRequest
    <DataMember()>
    Public Property EmailID As String = String.Empty
    <DataMember()>
    Public Property Password As String = String.Empty
    <DataMember()>
    Public Property FileNo As String = String.Empty
    <DataMember()>
    Public Property ClientNo As String = String.Empty
    <DataMember()>
    Public Property SurveyPartner As String = String.Empty
    ''' <summary>
    ''' OrderID and CloudStorageID default to zero rather than Nothing. CloudStorageID is a Long, so
    ''' it can hold values beyond Integer's range.
    ''' </summary>
    <DataMember()>
    Public Property OrderID As Integer = 0
    <DataMember()>
    Public Property CloudStorageID As Long = 0
    <DataMember()>
    Public Property documentName As String = String.Empty
End Class
