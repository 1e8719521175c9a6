' Request payload for updating an order's document; DataContract serialization includes each
' DataMember property, with defaults applying to members not set.
Imports System.Runtime.Serialization

<DataContract>
Public Class SytatoUpdateOrderDocumentRequest
    <DataMember> Public Property emailAddress As String = String.Empty
    <DataMember> Public Property ClientID As Integer = 0
    <DataMember> Public Property ccMasterID As Long = 0
    ''' <summary>
    ''' Unlike the other strings, OrderGuid has no initializer, so it stays Nothing until assigned.
    ''' </summary>
    <DataMember> Public Property OrderGuid As String
    <DataMember> Public Property docID As Long = 0
    <DataMember> Public Property docType As String = String.Empty
End Class
