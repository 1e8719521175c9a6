' Declares the serializable message shapes for partner work: emailed survey and title orders,
' document retrieval for e-recording, survey and title search, title search order types and
' placement, and a document upload request. Each request pairs a file and client number with a
' partner name, and several also carry login credentials. Each response pairs a Result and
' ValidationErrors with a free-text description and either an identifier or a lookup table. The
' types hold data only and perform no checks on their values.
Imports System.Runtime.Serialization

''' <summary>
''' With DataContract, only members marked DataMember are serialized, and each goes on the wire
''' under its exact property name, so renaming a property such as documentIDList or orderId changes
''' the message format. The String.Empty defaults apply only on construction: DataContractSerializer
''' does not run initializers when deserializing, so a member missing from the payload comes back as
''' Nothing.
''' </summary>
<DataContract()>
Public Class SurveyEmailOrderRequest
    <DataMember()>
    Public Property FileNo As String = String.Empty

    <DataMember()>
    Public Property ClientNo As String = String.Empty

    <DataMember()>
    Public Property BodyContent As Dictionary(Of String, String)

    <DataMember()>
    Public Property SurveyPartner As String = String.Empty

    <DataMember()>
    Public Property EmailID As String = String.Empty

    ''' <summary>
    ''' Nothing and an empty list are distinct states here, and code reading this list has to handle
    ''' both.
    ''' </summary>
    <DataMember()>
    Public Property documentIDList As List(Of Long)
End Class

<DataContract()>
Public Class SurveyEmailOrderResponse
    ''' <summary>
    ''' Result and errors carry the outcome, while ErrorDescription and orderId default to
    ''' String.Empty, so a response built in code never leaves those two Nothing.
    ''' </summary>
    <DataMember()>
    Public Property Result As Result

    <DataMember()>
    Public Property errors As ValidationErrors

    <DataMember()>
    Public Property ErrorDescription As String = String.Empty

    <DataMember()>
    Public Property orderId As String = String.Empty
End Class

<DataContract()>
Public Class TitleEmailOrderRequest
    <DataMember()>
    Public Property FileNo As String = String.Empty

    <DataMember()>
    Public Property ClientNo As String = String.Empty

    <DataMember()>
    Public Property BodyContent As Dictionary(Of String, String)

    <DataMember()>
    Public Property TitlePartner As String = String.Empty

    <DataMember()>
    Public Property EmailID As String = String.Empty

    <DataMember()>
    Public Property documentIDList As List(Of Long)
End Class

<DataContract()>
Public Class TitleEmailOrderResponse
    <DataMember()>
    Public Property Result As Result

    <DataMember()>
    Public Property errors As ValidationErrors

    <DataMember()>
    Public Property ErrorDescription As String = String.Empty

    <DataMember()>
    Public Property orderId As String = String.Empty
End Class

<DataContract()>
Public Class ERecordingGetDocumentsRequest
    <DataMember()>
    Public Property EmailID As String = String.Empty

    <DataMember()>
    Public Property Password As String = String.Empty

    <DataMember()>
    Public Property FileNo As String = String.Empty

    <DataMember()>
    Public Property ClientNo As String = String.Empty

    <DataMember()>
    Public Property ERecordingPartner As String = String.Empty
End Class

<DataContract()>
Public Class SurveyGetDocumentsRequest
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
End Class


<DataContract()>
Public Class TitleSearchOrderTypesRequest
    <DataMember()>
    Public Property EmailID As String = String.Empty

    <DataMember()>
    Public Property Password As String = String.Empty

    <DataMember()>
    Public Property FileNo As String = String.Empty

    <DataMember()>
    Public Property ClientNo As String = String.Empty

    ''' <summary>
    ''' A second credential pair kept apart from EmailID and Password; both pairs travel together in
    ''' this request and in TitleSearchOrderRequest.
    ''' </summary>
    <DataMember()>
    Public Property TitleSearchCredentialsID As String = String.Empty

    <DataMember()>
    Public Property TitleSearchCredentialsPWD As String = String.Empty

    <DataMember()>
    Public Property TitleSearchPartner As String = String.Empty
End Class

<DataContract()>
Public Class RedVisionTitleSearchOrderTypesResponse
    <DataMember()>
    Public Property Result As Result

    <DataMember()>
    Public Property errors As ValidationErrors

    <DataMember()>
    Public Property ErrorDescription As String = String.Empty

    ''' <summary>
    ''' Order types come back as string key-value pairs and stay Nothing when the response sets
    ''' none.
    ''' </summary>
    <DataMember()>
    Public Property OrderTypes As Dictionary(Of String, String)
End Class

<DataContract()>
Public Class TitleSearchGetDocumentsRequest
    <DataMember()>
    Public Property EmailID As String = String.Empty

    <DataMember()>
    Public Property Password As String = String.Empty

    <DataMember()>
    Public Property FileNo As String = String.Empty

    <DataMember()>
    Public Property ClientNo As String = String.Empty

    <DataMember()>
    Public Property TitleSearchPartner As String = String.Empty
End Class

<DataContract()>
Public Class TitleSearchOrderRequest
    <DataMember()>
    Public Property EmailID As String = String.Empty

    <DataMember()>
    Public Property Password As String = String.Empty

    <DataMember()>
    Public Property FileNo As String = String.Empty

    <DataMember()>
    Public Property ClientNo As String = String.Empty

    ''' <summary>
    ''' Dates and flags such as NeedByDate, RushOrder and PayOffLetterOnly are typed as String, so
    ''' this class enforces no format and both ends must agree on the text they use.
    ''' </summary>
    <DataMember()>
    Public Property NeedByDate As String = String.Empty

    <DataMember()>
    Public Property SpecialInstructions As String = String.Empty

    <DataMember()>
    Public Property TitleSearchCredentialsID As String = String.Empty

    <DataMember()>
    Public Property TitleSearchCredentialsPWD As String = String.Empty

    <DataMember()>
    Public Property TitleSearchPartner As String = String.Empty

    <DataMember()>
    Public Property OrderType As String = String.Empty

    <DataMember()>
    Public Property LienProductOptions As String = String.Empty

    <DataMember()>
    Public Property RushOrder As String = String.Empty

    <DataMember()>
    Public Property PayOffLetterOnly As String = String.Empty

    <DataMember()>
    Public Property documentIDList As List(Of Long)

    ''' <summary>
    ''' docTypeList sits beside documentIDList with no link between them in this class; any pairing
    ''' by position is left to the code that fills them.
    ''' </summary>
    <DataMember()>
    Public Property docTypeList As List(Of String)

    <DataMember()>
    Public Property priority As String = String.Empty

End Class

Public Class TitleSearchOrderResponse
    <DataMember()>
    Public Property Result As Result

    <DataMember()>
    Public Property errors As ValidationErrors

    <DataMember()>
    Public Property ErrorDescription As String = String.Empty

    <DataMember()>
    Public Property OrderIDFromTitleSearchPartner As String = String.Empty
End Class

''' <summary>
''' Uses public fields with no serialization attributes, unlike the property-based contracts above;
''' amtrustDocumentList is Nothing until assigned.
''' </summary>
Public Class AmTrustAddDocumentRequest
	Public emailAddress As String
	Public ClientID As Integer
	Public CCMasterID As Long
	Public amtrustDocumentList As List(Of AmtrustDocument)
	Public orderID As String
End Class
Public Class AmtrustDocument
	''' <summary>
	''' Content is held as a String next to its ContentType and Name, and this class does no
	''' encoding or checking of it.
	''' </summary>
	Public Content As String
	Public ContentType As String
	Public Name As String
	Public DocumentTypeId As String
	Public FileId As String
End Class
