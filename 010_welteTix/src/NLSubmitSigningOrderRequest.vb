' Carries everything needed to submit a signing order: the order and agency ids, the signing
' location and time, delivery and service options, notes, the file and client numbers, the user's
' email and a list of stored document ids.
Imports System.Runtime.Serialization

<DataContract>
Public Class NLSubmitSigningOrderRequest
    <DataMember>
    Public Property OrderID As String = String.Empty
    <DataMember>
    Public Property agency_id As String = String.Empty
    <DataMember>
    Public Property signingAddress As String = String.Empty
    <DataMember>
    Public Property signingCity As String = String.Empty
    <DataMember>
    Public Property signingState As String = String.Empty
    <DataMember>
    Public Property signingZip As String = String.Empty
    <DataMember>
    Public Property signing_timestamp As String = String.Empty 'DateTime In UTC format 2021-01-12T02:12:39.000Z
    <DataMember>
    Public Property Notes As String = String.Empty 'Notes
    <DataMember>
    Public Property DocumentDeliveredthrough As String = String.Empty 'Document Delivered through
    <DataMember>
    Public Property fileNo As String = String.Empty
    <DataMember>
    Public Property ClientNo As String = String.Empty
    <DataMember>
    Public Property emailID As String = String.Empty 'user email id
    ''' <summary>
    ''' Defaults to Nothing rather than an empty list, so code reading it must null-check before
    ''' iterating the ids.
    ''' </summary>
    <DataMember>
    Public Property documentStorageID As List(Of Long) = Nothing
    <DataMember>
    Public Property SigningServiceFor As String = String.Empty 'Service Offered by Notary Loop like "eClosings" or "eNote" etc.
    <DataMember>
    Public Property requestType As String = String.Empty
    ''' <summary>
    ''' Defaults to False, so scan-back stays off unless it is set.
    ''' </summary>
    <DataMember>
    Public Property ScanBackRequired As Boolean = False
End Class
