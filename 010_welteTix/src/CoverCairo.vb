''' <summary>
''' Declares data-contract shapes for requests, responses and records that cross a service boundary.
''' Only members tagged as data members are serialized, and each travels under its property name as
''' written. Request classes carry caller identity, client and master identifiers and order details;
''' the two response classes pair a result and errors with a description and one Boolean outcome.
''' The first request class adds seven date and flag properties without the tag, so they stay in
''' process and come back as default values after a round trip.
''' </summary>
<System.Runtime.Serialization.DataContract()>
Public Class OldRepublicTitleSearchRequest
    <System.Runtime.Serialization.DataMember()>
    Public Property emailID As String
    <System.Runtime.Serialization.DataMember()>
    Public Property AdditionalemailID As String
    <System.Runtime.Serialization.DataMember()>
    Public Property password As String
    <System.Runtime.Serialization.DataMember()>
    Public Property ClientID As Integer
    <System.Runtime.Serialization.DataMember()>
    Public Property CCMasterID As Long
    <System.Runtime.Serialization.DataMember()>
    Public Property telteNexEmailID As String
    <System.Runtime.Serialization.DataMember()>
    Public Property needByDate As String
    <System.Runtime.Serialization.DataMember()>
    Public Property tradingpartner As String
    <System.Runtime.Serialization.DataMember()>
    Public Property agentID As String
    <System.Runtime.Serialization.DataMember()>
    Public Property Notes As String
    Public Property specialEffDate As Date
    Public Property escrowApplicable As Boolean
    Public Property escrowDeadlineDate As Date
    Public Property secondescrowApplicable As Boolean
    Public Property secondescrowDeadlineDate As Date
    Public Property loanCommitmentDeadline As Date
    Public Property InspectionDeadline As Date

End Class
''' <summary>
''' Matches the first request class without the additional email and the untagged date and flag
''' fields; needByDate stays a string, so no date parsing or validation happens here.
''' </summary>
<System.Runtime.Serialization.DataContract()>
Public Class IndependenceTitleSearchRequest
    <System.Runtime.Serialization.DataMember()>
    Public Property emailID As String
    <System.Runtime.Serialization.DataMember()>
    Public Property password As String
    <System.Runtime.Serialization.DataMember()>
    Public Property ClientID As Integer
    <System.Runtime.Serialization.DataMember()>
    Public Property CCMasterID As Long
    <System.Runtime.Serialization.DataMember()>
    Public Property telteNexEmailID As String
    <System.Runtime.Serialization.DataMember()>
    Public Property needByDate As String
    <System.Runtime.Serialization.DataMember()>
    Public Property tradingpartner As String
    <System.Runtime.Serialization.DataMember()>
    Public Property agentID As String
    <System.Runtime.Serialization.DataMember()>
    Public Property Notes As String

End Class
''' <summary>
''' Initializers give empty strings, zero and False only to instances created with New; recordedDate
''' has no initializer and stays Nothing until set, so readers should check HasValue first.
''' </summary>
<System.Runtime.Serialization.DataContract()>
Public Class SimplifileRecordedInfo
    <System.Runtime.Serialization.DataMember()>
    Public Property docName As String = String.Empty
    <System.Runtime.Serialization.DataMember()>
    Public Property instramentType As String = String.Empty
    <System.Runtime.Serialization.DataMember()>
    Public Property recordedDate As Nullable(Of DateTime)
    <System.Runtime.Serialization.DataMember()>
    Public Property bookNo As String = String.Empty
    <System.Runtime.Serialization.DataMember()>
    Public Property pageNo As String = String.Empty
    <System.Runtime.Serialization.DataMember()>
    Public Property policyType As Integer = 0
    <System.Runtime.Serialization.DataMember()>
    Public Property selected As Boolean = False
    <System.Runtime.Serialization.DataMember()>
    Public Property instrumentNumber As String = String.Empty
End Class
<System.Runtime.Serialization.DataContract()>
Public Class MediaMessage
    <System.Runtime.Serialization.DataMember()>
    Public Property mediaID As Integer
    <System.Runtime.Serialization.DataMember()>
    Public Property mediaURL As String
    ''' <summary>
    ''' Width and height are nullable, so Nothing marks an unknown size, distinct from a size of 0.
    ''' </summary>
    <System.Runtime.Serialization.DataMember()>
    Public Property mediaWidth As Nullable(Of Integer)
    <System.Runtime.Serialization.DataMember()>
    Public Property mediaHeight As Nullable(Of Integer)
    <System.Runtime.Serialization.DataMember()>
    Public Property mediaDescription As String
    <System.Runtime.Serialization.DataMember()>
    Public Property mediaType As String
    <System.Runtime.Serialization.DataMember()>
    Public Property messageID As Integer
    <System.Runtime.Serialization.DataMember()>
    Public Property mediaDelay As Integer
End Class
''' <summary>
''' Data members take the property name as their wire name, so renaming Notes or EventType changes
''' the serialized element and breaks any peer that reads the old name.
''' </summary>
<System.Runtime.Serialization.DataContract()>
Public Class Events
    <System.Runtime.Serialization.DataMember()>
    Public Property Notes As String
    ''' <summary>
    ''' documentNames has no initializer, so it is Nothing until assigned and must be guarded before
    ''' iterating or adding.
    ''' </summary>
    <System.Runtime.Serialization.DataMember()>
    Public Property documentNames As List(Of String)
    <System.Runtime.Serialization.DataMember()>
    Public Property EventType As String
    <System.Runtime.Serialization.DataMember()>
    Public Property createdDateTime As DateTime

End Class
''' <summary>
''' Adds event and product lists to the members inherited from Resp; neither list is initialized, so
''' both are Nothing until a caller assigns them.
''' </summary>
<System.Runtime.Serialization.DataContract()>
Public Class HistoryResponse
    Inherits Resp
    <System.Runtime.Serialization.DataMember()>
    Public Property events As List(Of Events)
    <System.Runtime.Serialization.DataMember()>
    Public Property Products As List(Of String)

End Class
<System.Runtime.Serialization.DataContract()>
Public Class EventRequest
    <System.Runtime.Serialization.DataMember()>
    Public Property ccmasterID As Long
    ''' <summary>
    ''' ClientID is a Short here but an Integer in the other classes, so copying a client number
    ''' above 32767, such as 40000, into this member raises an overflow under checked conversion.
    ''' </summary>
    <System.Runtime.Serialization.DataMember()>
    Public Property ClientID As Short
    <System.Runtime.Serialization.DataMember()>
    Public Property OrderID As String
    <System.Runtime.Serialization.DataMember()>
    Public Property TitlePlantRequestID As Long
    <System.Runtime.Serialization.DataMember()>
    Public Property documentIDs As List(Of Long)
    ''' <summary>
    ''' Notes has no data member tag, so it is not serialized and arrives as Nothing on the
    ''' receiving side even when the sender sets it.
    ''' </summary>
    Public Property Notes As String
    <System.Runtime.Serialization.DataMember()>
    Public Property EventRequestType As String
    <System.Runtime.Serialization.DataMember()>
    Public Property emailID As String
    <System.Runtime.Serialization.DataMember()>
    Public Property Product As String
End Class
Public Class clsSimplifile
    Private l_sURL As String
    Private l_sOrganizationID As String
    Private l_sUserName As String
    Private l_sPassword As String
End Class
Public Class SimplifileDoc
    Private sID As String
    Private sPagesUri As String
    Private sPrepareSigner As String
    Private sStatus As String
    Private sPrepareStatus As String
    Private sName As String
    Private sUri As String
End Class
<System.Runtime.Serialization.DataContract()>
Public Class tblSimplifileRelatedERecordingGuid
    <System.Runtime.Serialization.DataMember()>
    Public Property id As Long
    <System.Runtime.Serialization.DataMember()>
    Public Property CCMasterId As Long
    <System.Runtime.Serialization.DataMember()>
    Public Property ClientId As Integer
    <System.Runtime.Serialization.DataMember()>
    Public Property SimplifileRelatedFileNo As String
    <System.Runtime.Serialization.DataMember()>
    Public Property SimplifileRelatedId As String
    <System.Runtime.Serialization.DataMember()>
    Public Property CreatedBy As String
    ''' <summary>
    ''' CreatedDateTime is a plain Date and reads as Date.MinValue when unset, while
    ''' ModifiedDateTime is nullable, so a row can carry a creation time without any modification
    ''' time.
    ''' </summary>
    <System.Runtime.Serialization.DataMember()>
    Public Property CreatedDateTime As Date
    <System.Runtime.Serialization.DataMember()>
    Public Property ModifiedDateTime As Nullable(Of Date)
End Class
''' <summary>
''' With no explicit Order on the data members, they are serialized in name order rather than in
''' declaration order, so reordering these lines does not change the wire layout.
''' </summary>
<System.Runtime.Serialization.DataContract()>
Public Class CSCValidateCredentialsResponse
    <System.Runtime.Serialization.DataMember()>
    Public Property Result As Result
    <System.Runtime.Serialization.DataMember()>
    Public Property errors As Errors
    <System.Runtime.Serialization.DataMember()>
    Public Property ErrorDescription As String
    ''' <summary>
    ''' CredentialsValid is a Boolean with no initializer, so a response that never sets it reads as
    ''' False, the same as a rejection; ErrorDescription is the place to tell the two apart.
    ''' </summary>
    <System.Runtime.Serialization.DataMember()>
    Public Property CredentialsValid As Boolean
End Class
<System.Runtime.Serialization.DataContract()>
Public Class CSCCountyResponse
    <System.Runtime.Serialization.DataMember()>
    Public Property Result As Result
    <System.Runtime.Serialization.DataMember()>
    Public Property errors As Errors
    <System.Runtime.Serialization.DataMember()>
    Public Property ErrorDescription As String
    ''' <summary>
    ''' cscWorksInThisCounty defaults to False, so an unset flag reads the same as a negative
    ''' answer.
    ''' </summary>
    <System.Runtime.Serialization.DataMember()>
    Public Property cscWorksInThisCounty As Boolean
End Class
