' Declares the serializable request and response shapes for e-recording document types and orders,
' fetching a document's bytes or ID, cloud storage account details and lien search email orders.
' Every class is a DataContract and every property a DataMember, so the DataContractSerializer
' includes all of them, and none of the classes has any behaviour. Four requests carry EmailID,
' Password, FileNo and ClientNo together. Each of the three responses pairs a Result and a
' ValidationErrors value with an ErrorDescription string.
Imports System.Runtime.Serialization

''' <summary>
''' The String.Empty defaults apply only to instances built with New. The DataContractSerializer
''' does not run constructors when it deserializes, so a member missing from an incoming message can
''' still arrive as Nothing.
''' </summary>
<DataContract()> Public Class ERecordingOrderTypesRequest
    <DataMember> Public Property EmailID As String = String.Empty
    <DataMember> Public Property Password As String = String.Empty
    <DataMember> Public Property FileNo As String = String.Empty
    <DataMember> Public Property ClientNo As String = String.Empty
    <DataMember> Public Property ERecordingCredentialsID As String = String.Empty
    <DataMember> Public Property ERecordingCredentialsPWD As String = String.Empty
    <DataMember> Public Property ERecordingPartner As String = String.Empty
    <DataMember> Public Property FipsCode As String = String.Empty
End Class
''' <summary>
''' docTypes and docTypesDict have no initializer, so each stays Nothing unless the code building
''' the response sets it.
''' </summary>
<DataContract()> Public Class ERecordingDocTypesResponse
    <DataMember> Public Property Result As Result
    <DataMember> Public Property docTypes As List(Of String)
    <DataMember> Public Property Errors As ValidationErrors
    <DataMember> Public Property ErrorDescription As String = String.Empty
    <DataMember> Public Property docTypesDict As Dictionary(Of String, String)
End Class
<DataContract()> Public Class ERecordingOrderResponse
    <DataMember> Public Property Result As Result
    <DataMember> Public Property Errors As ValidationErrors
    <DataMember> Public Property ErrorDescription As String = String.Empty
    ''' <summary>
    ''' A list rather than a single value, so one response can hold more than one order ID from the
    ''' partner.
    ''' </summary>
    <DataMember> Public Property OrderIDFromERecordingPartner As List(of Integer)
    <DataMember> Public Property URL As String = String.Empty
End Class
<DataContract()> Public Class ERecordingOrderRequest
    <DataMember> Public Property EmailID As String = String.Empty
    <DataMember> Public Property Password As String = String.Empty
    <DataMember> Public Property FileNo As String = String.Empty
    <DataMember> Public Property ClientNo As String = String.Empty
    <DataMember> Public Property NeedByDate As String = String.Empty
    <DataMember> Public Property SpecialInstructions As String = String.Empty
    <DataMember> Public Property ERecordingCredentialsID As String = String.Empty
    <DataMember> Public Property ERecordingCredentialsPWD As String = String.Empty
    <DataMember> Public Property ERecordingPartner As String = String.Empty
    ''' <summary>
    ''' For an Integer, Nothing means 0, so an unset OrderType is indistinguishable from an explicit
    ''' 0.
    ''' </summary>
    <DataMember> Public Property OrderType As Integer = Nothing
    <DataMember> Public Property OrderTypeDescription As String = String.Empty
    ''' <summary>
    ''' DocumentInfo, documentIDList and docTypeList default to Nothing. Check them before
    ''' iterating.
    ''' </summary>
    <DataMember> Public Property DocumentInfo As Dictionary(Of String, Integer)
    <DataMember> Public Property documentIDList As List(Of Long)
    <DataMember> Public Property docTypeList As List(Of String)
    <DataMember> Public Property RecordableDocumentType As String = String.Empty
    <DataMember> Public Property state As String = String.Empty
    <DataMember> Public Property countyName As String = String.Empty
    ''' <summary>
    ''' clientID is an Integer while ccmasterID is a Long, so the two identifiers do not share a
    ''' range.
    ''' </summary>
    <DataMember> Public Property clientID As Integer = 0
    <DataMember> Public Property ccmasterID As Long = 0
End Class
<DataContract()> Public Class GetDocumentBytesRequest
    <DataMember> Public Property EmailID As String = String.Empty
    <DataMember> Public Property Password As String = String.Empty
    <DataMember> Public Property FileNo As String = String.Empty
    <DataMember> Public Property ClientNo As String = String.Empty
    ''' <summary>
    ''' documentID defaults to 0 and documentName to empty, so an unset request still names a
    ''' document, just not a meaningful one.
    ''' </summary>
    <DataMember> Public Property documentID As Long = 0
    <DataMember> Public Property documentName As String = String.Empty
End Class
#Region "AzureAccountRequest"
''' <summary>
''' Unlike the other requests, this one identifies the caller by ClientID and Key rather than
''' EmailID and Password.
''' </summary>
<DataContract()> Public Class AzureAccountRequest
    <DataMember> Public Property ClientID As Integer = 0
    <DataMember> Public Property Key As String = String.Empty
End Class
#End Region
#Region "GetDocumentIDByNameRequest"
<DataContract()> Public Class GetDocumentIDByNameRequest
    <DataMember> Public Property EmailID As String = String.Empty
    <DataMember> Public Property Password As String = String.Empty
    <DataMember> Public Property FileNo As String = String.Empty
    <DataMember> Public Property ClientNo As String = String.Empty
    <DataMember> Public Property documentName As String = String.Empty
End Class
#End Region
''' <summary>
''' Holds a storage account name and key with two container names, one for blobs and one for
''' backups.
''' </summary>
<DataContract()> Public Class tblCloudAccountInfo
    <DataMember> Public Property Id As Integer = 0
    <DataMember> Public Property cloudAccountName As String = String.Empty
    <DataMember> Public Property cloudBlobContainer As String = String.Empty
    <DataMember> Public Property cloudAccountKey As String = String.Empty
    <DataMember> Public Property cloudBackupContainer As String = String.Empty
End Class
''' <summary>
''' BodyContent maps string keys to string values. Like documentIDList, it is Nothing unless set.
''' </summary>
<DataContract()> Public Class LienSearchEmailOrderRequest
    <DataMember> Public Property FileNo As String = String.Empty
    <DataMember> Public Property ClientNo As String = String.Empty
    <DataMember> Public Property BodyContent As Dictionary(Of String, String)
    <DataMember> Public Property LienSearchPartner As String = String.Empty
    <DataMember> Public Property EmailID As String = String.Empty
    <DataMember> Public Property documentIDList As List(Of Long)
End Class
<DataContract()> Public Class LienSearchEmailOrderResponse
    <DataMember> Public Property Result As Result
    <DataMember> Public Property errors As ValidationErrors
    <DataMember> Public Property ErrorDescription As String = String.Empty
    ''' <summary>
    ''' orderId is a single String here, whereas ERecordingOrderResponse returns order IDs as a list
    ''' of integers.
    ''' </summary>
    <DataMember> Public Property orderId As String =  String.Empty
End Class
