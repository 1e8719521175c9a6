' Defines the data shapes exchanged with an external web API for order documents, title plant
' requests and notes, lien search order types, and closing protection letters. Classes marked
' DataContract serialize only the members that carry DataMember. AmtrustCPLRequest, CPLResponse
' and ProductGroupModel lack that attribute, so all their public members are exposed. The document
' type is reused by the document-sending request, the completed-document responses and the notes
' content, so one document shape moves through all of those calls. None of the classes hold logic,
' so callers must do any checking.
Imports Newtonsoft.Json
Imports System.Runtime.Serialization

<DataContract> Public Class EPRSendDocumentsRequest
    <DataMember> Public senderEmailAddress As String
    <DataMember> Public propertyAddress As String
    ''' <summary>
    ''' attachments has no initializer, so it is Nothing until a caller assigns a list.
    ''' </summary>
    <DataMember> Public attachments As List(Of document)
    <DataMember> Public orderID As String
    <DataMember> Public CCMasterID As Long
    <DataMember> Public ClientID As Integer
End Class

<DataContract> Public Class document
    ''' <summary>
    ''' The String.Empty initializers only apply when the object is built through its constructor,
    ''' as Newtonsoft.Json does. DataContractSerializer skips constructors, so members missing from
    ''' a payload stay Nothing there.
    ''' </summary>
    <DataMember> Public Property DocumentName As String = String.Empty
    <DataMember> Public Property extn As String = String.Empty
    ''' <summary>
    ''' The content travels as a String rather than a byte array, so the sender and receiver must
    ''' agree on how the bytes are encoded as text.
    ''' </summary>
    <DataMember> Public Property docBytes As String = String.Empty
    ''' <summary>
    ''' ccmasterid and clientid repeat the account identifiers at document level, so each document
    ''' carries its own context apart from any enclosing request.
    ''' </summary>
    <DataMember> Public Property ccmasterid As Long
    <DataMember> Public Property clientid As Integer
    <DataMember> Public Property documentid As Long
End Class

<DataContract> Public Class CompletedOrderDocsXchangeOrderResponse
    ''' <summary>
    ''' Defaults to Nothing, so a response that was never filled cannot be iterated until it is
    ''' checked for Nothing.
    ''' </summary>
    <DataMember> Public Property documents As List(Of document) = Nothing
End Class

<DataContract> Public Class CompletedOrderDocsResponse
    <DataMember> Public Property documents As List(Of document) = Nothing
End Class

<DataContract> Public Class CompletedOrderDocsRequest
    <DataMember> Public Property emailID As String = String.Empty
    <DataMember> Public Property orderNumber As String = String.Empty
    <DataMember> Public Property clientNo As String = String.Empty
    <DataMember> Public Property fileNo As String = String.Empty
End Class

<DataContract> Public Class XChangeOrdersResponse
    Inherits [Response]
    <DataMember> Public Property orders As List(Of tblTitlePlantReq) = Nothing
End Class

<DataContract> Public Class XChangeOrdersRequest
    <DataMember> Public Property EmailID As String = String.Empty
    <DataMember> Public Property ClientID As Integer = 0
    <DataMember> Public Property ccMasterID As Long = 0
    <DataMember> Public Property TitleSearchPartner As String = String.Empty
End Class

<DataContract> Public Class TitlePlantOrderCompleteRequest
    ''' <summary>
    ''' documentIds starts as Nothing, not as an empty list, so a caller must create the list before
    ''' adding ids.
    ''' </summary>
    <DataMember> Public Property documentIds As List(Of Long) = Nothing
    <DataMember> Public Property emailID As String = String.Empty
    <DataMember> Public Property orderNumber As String = String.Empty
    <DataMember> Public Property AgentFileNumber As String = String.Empty
    <DataMember> Public Property underwriterClientID As Integer = 0
    <DataMember> Public Property additionalNotificationEmail As String = String.Empty
End Class

<DataContract> Public Class Resp
    ''' <summary>
    ''' success defaults to False, so a Resp reports failure until code sets it explicitly, and
    ''' errormessage then carries the reason.
    ''' </summary>
    <DataMember> Public Property success As Boolean = False
    <DataMember> Public Property errormessage As String = String.Empty
End Class

<DataContract> Public Class tblTitlePlantReq
    <DataMember> Public Property TitlePlantRequestID As Long = 0
    <DataMember> Public Property OrderID As String = String.Empty
    <DataMember> Public Property OrderStatus As String = String.Empty
    ''' <summary>
    ''' Without an initializer, an unset CreateDateTime reads as DateTime.MinValue.
    ''' </summary>
    <DataMember> Public Property CreateDateTime As DateTime
    <DataMember> Public Property DocumentName As String = String.Empty
End Class

''' <summary>
''' This class has the same four members as the Entrust and Abramowitz responses below. Each is a
''' separate type, so a member added here does not appear on the others.
''' </summary>
<DataContract> Public Class TargetPropertyResearchLienSearchOrderTypesResponse
    <DataMember> Public Property Result As Result
    <DataMember> Public Property OrderTypes As OrderType()
    <DataMember> Public Property errors As Errors
    <DataMember> Public Property ErrorDescription As String
End Class

<DataContract> Public Class tlkpClosingSoftware
    <DataMember> Public Property id As Integer = 0
    <DataMember> Public Property ClosingSoftwareName As String = String.Empty
    <DataMember> Public Property ClosingSoftwareValue As Integer = 0
End Class

<DataContract> Public Class GetTitlePlantNotesDoc
    ''' <summary>
    ''' content is a public field rather than a property, and DataMember still includes it in
    ''' serialization.
    ''' </summary>
    <DataMember> Public content As List(Of TitlePlantRequestContent) = Nothing
End Class

<DataContract> Public Class EntrustPropertyResearchLienSearchOrderTypesResponse
    <DataMember> Public Property Result As Result
    <DataMember> Public Property OrderTypes As OrderType()
    <DataMember> Public Property errors As Errors
    <DataMember> Public Property ErrorDescription As String
End Class

<DataContract> Public Class AbramowitzPropertyResearchLienSearchOrderTypesResponse
    <DataMember> Public Property Result As Result
    <DataMember> Public Property OrderTypes As OrderType()
    <DataMember> Public Property errors As Errors
    <DataMember> Public Property ErrorDescription As String
End Class

<DataContract> Public Class TitlePlantRequestContent
    <DataMember> Public Property TitlePlantRequestContentID As Long = 0
    <DataMember> Public Property DocumentNames As String = String.Empty
    <DataMember> Public Property Notes As String = String.Empty
    <DataMember> Public Property documents As List(Of document) = Nothing
    <DataMember> Public Property CreatedDateTime As DateTime
    <DataMember> Public Property inProgressSpecialStatus As String
End Class

<DataContract> Public Class TitlePlantAddNotesDocsRequest
    <DataMember> Public Notes As String = String.Empty
    <DataMember> Public TitlePlantRequestID As Long = 0
    <DataMember> Public emailID As String = String.Empty
    ''' <summary>
    ''' docStorageID stays Nothing when no stored documents accompany the notes.
    ''' </summary>
    <DataMember> Public docStorageID As List(Of Long) = Nothing
    <DataMember> Public inProgressSpecialStatus As String = String.Empty
End Class

''' <summary>
''' With no DataContract attribute, every public field here is serialized. The type, property and
''' letter IDs are Strings, unlike the numeric ClientID and CCMasterID.
''' </summary>
Public Class AmtrustCPLRequest
    Public emailAddress As String
    Public ClientID As Integer
    Public CCMasterID As Long
    Public transactionTypeID As String
    Public propertyTypeID As String
    Public letterTypeID As String
    Public nvModelList As List(Of NameValue)
    Public successorlanguage As String
    Public useCPLAddress As Boolean
    Public lenderTypeID As String
End Class

Public Class CPLResponse
    Public Property Id As String
    Public Property FileId As String
    Public Property ReferenceNumber As String
    ''' <summary>
    ''' ExpirationDate is a non-nullable DateTime, so a missing value becomes DateTime.MinValue
    ''' rather than Nothing.
    ''' </summary>
    Public Property ExpirationDate As DateTime
    Public Property Name As String
    Public Property ContentType As String
    Public Property ContentSize As Integer
    Public Property Content As String
    Public Property success As Boolean
    Public Property errorMessage As String
End Class

    <DataContract> Public Class AmTrustProductGroups
        Inherits [Response]
        ''' <summary>
        ''' productGroups holds flat NameValue pairs, whereas ProductGroupModel below nests its
        ''' Products under each group.
        ''' </summary>
        <DataMember> Public Property productGroups As List(Of NameValue)

    End Class
    Public Class ProductGroupModel
        Public Property Name As String
        ''' <summary>
        ''' AllowMultiple is a String, not a Boolean, so callers must compare it as text.
        ''' </summary>
        Public Property AllowMultiple As String
        Public Property Products As List(Of ProductModel)
    End Class
