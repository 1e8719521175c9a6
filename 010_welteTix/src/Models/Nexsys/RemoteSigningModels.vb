' Serializable models for remote signing orders. SessionURL returns an order's per-participant
' URLs, and tblRemoteSigningOrder holds one order's fields. OrdersResponse wraps a list of those
' orders together with participant and document data. Participant holds a signer's identity and
' address. ParticipantRequest and DocumentsRequest each carry one item to add or update, along
' with the order, master and client context.
Imports System.Runtime.Serialization

Namespace Models.Nexsys


<DataContract()>
Public Class ParticipantURL
    <DataMember()>
    Public Property url As String

    <DataMember()>
    Public Property firstName As String

    <DataMember()>
    Public Property lastName As String

    <DataMember()>
    Public Property partnerParticipantIdentifier As String
    <DataMember()>
    Public Property participantId As String
    <DataMember()>
    Public Property participantRole As String
End Class
<DataContract()>
Public Class SessionURL
    Inherits Resp


    ''' <summary>
    ''' orderId is an Integer here, but OrderID in tblRemoteSigningOrder and orderID in
    ''' OrdersResponse are strings, so moving between them needs a conversion.
    ''' </summary>
    <DataMember()>
    Public Property orderId As Integer

    <DataMember()>
    Public Property partnerOrderIdentifier As String

    <DataMember()>
    Public Property participantUrls As List(Of ParticipantURL)

End Class
<DataContract()>
Public Class tblRemoteSigningOrder
    <DataMember()>
    Public Property ID As Integer
    <DataMember()>
    Public Property CCMasterID As Long
    <DataMember()>
    Public Property ClientID As Integer
    <DataMember()>
    Public Property OrderType As String

    <DataMember()>
    Public Property signingState As String
    <DataMember()>
    Public Property OrderID As String
    <DataMember()>
    Public Property OrderStatus As String
    <DataMember()>
    Public Property CreatedBy As String
    <DataMember()>
    Public Property ModifiedDateTime As DateTime
    ''' <summary>
    ''' This holds a single URL string, unlike the ParticipantURL list returned in SessionURL.
    ''' </summary>
    <DataMember()>
    Public Property ParticipantURL As String
    ''' <summary>
    ''' The date is nullable, so it stays Nothing when no schedule date is set.
    ''' </summary>
    <DataMember()>
    Public Property ScheduleDate As Date?

    <DataMember()>
    Public Property AccountID As String
    <DataMember()>
    Public Property lkpPartner As Integer
End Class
<DataContract()>
Public Class OrdersResponse
    Inherits Resp
    <DataMember()>
    Public Property orders As List(Of tblRemoteSigningOrder)
    <DataMember()>
    Public Property participants As ParticipantsResponse
    ''' <summary>
    ''' documents reuses ParticipantsResponse, and the document entries sit in that type's own
    ''' documents list.
    ''' </summary>
    <DataMember()>
    Public Property documents As ParticipantsResponse

    <DataMember()>
    Public Property orderID As String


    <DataMember()>
    Public Property NexsysURI As String
End Class
<DataContract()>
Public Class PropertyAddress
    <DataMember()>
    Public Property city As String
    <DataMember()>
    Public Property stateCode As String
    <DataMember()>
    Public Property streetAddress1 As String
    <DataMember()>
    Public Property streetAddress2 As String
    <DataMember()>
    Public Property zipCode As String
    <DataMember()>
    Public Property zip4 As String
End Class
<Runtime.Serialization.DataContractAttribute()>
Public Class Participant

    <Runtime.Serialization.DataMemberAttribute()>
    Public Property email As String
    <Runtime.Serialization.DataMemberAttribute()>
    Public Property firstName As String
    <Runtime.Serialization.DataMemberAttribute()>
    Public Property lastName As String

    <Runtime.Serialization.DataMemberAttribute()>
    Public Property role As String
    ''' <summary>
    ''' sequenceNumber is an Integer, so it reads 0 when a payload omits it.
    ''' </summary>
    <Runtime.Serialization.DataMemberAttribute()>
    Public Property sequenceNumber As Integer

    <Runtime.Serialization.DataMemberAttribute()>
    Public Property pin As String
    <Runtime.Serialization.DataMemberAttribute()>
    Public Property ssn As String
    <Runtime.Serialization.DataMemberAttribute()>
    Public Property middleName As String
    <Runtime.Serialization.DataMemberAttribute()>
    Public Property partnerParticipantIdentifier As String

    <Runtime.Serialization.DataMemberAttribute()>
    Public Property prefix As String
    <Runtime.Serialization.DataMemberAttribute()>
    Public Property signatureName As String
    <Runtime.Serialization.DataMemberAttribute()>
    Public Property participantAddress As PropertyAddress
    ''' <summary>
    ''' Name has no DataMember mark, so it is not serialized. VB string concatenation treats Nothing
    ''' as empty, so firstName "Ann" with no lastName gives "Ann ".
    ''' </summary>
    Public ReadOnly Property Name As String
        Get
            Return firstName + " " + lastName
        End Get
    End Property
    ''' <summary>
    ''' DataMember and DataMemberAttribute name the same attribute, so Id is serialized like the
    ''' other marked members.
    ''' </summary>
    <Runtime.Serialization.DataMember()>
    Public Property Id As Integer
End Class
''' <summary>
''' Holds a participant in the add or update slot, plus the order, master, client and email context
''' for the change.
''' </summary>
Public Class ParticipantRequest
    Public Property AddParticipant As Participant
    Public Property UpdateParticipant As Participant
    Public Property orderID As String
    Public Property ccMasterID As Long
    Public Property ClientID As Integer
    Public Property emailAddress As String
End Class
<Runtime.Serialization.DataContract()>
Public Class ParticipantsResponse
    Inherits Response
    <Runtime.Serialization.DataMember()>
    Public Property particpants As List(Of Participant)
    <Runtime.Serialization.DataMember()>
    Public Property documents As List(Of document)

End Class
Public Class DocumentsRequest
    Public Property AddDocument As document
    Public Property UpdateDocument As document
    Public Property orderID As String
    ''' <summary>
    ''' ccMasterID is a String here, but a Long in ParticipantRequest and tblRemoteSigningOrder.
    ''' </summary>
    Public Property ccMasterID As String
    Public Property emailAddress As String
    Public Property ClientID As Integer
End Class
End Namespace
