' Describes one title plant request record as a data contract. It covers the request's identity,
' client and underwriter, status and billing flags, parties, agency and short-track details, and
' cancel or accept information. Every public property is marked DataMember, so all of them are
' serialized, and the defaults below apply to instances built with New.
Imports System.Runtime.Serialization

<DataContract()> _
Public Class tblTitlePlantRequest
    ''' <summary>
    ''' This empty constructor only lets the property initializers run. DataContractSerializer does
    ''' not run constructors or initializers when deserializing, so a deserialized instance gets its
    ''' values only from the serialized data.
    ''' </summary>
    Public Sub New()
    End Sub

    <DataMember()> Public Property TitlePlantRequestID As Long = 0
    <DataMember()> Public Property OrderNumber As String = String.Empty
    ''' <summary>
    ''' Nothing assigned to a Long or Integer is 0, so CCMasterID and ClientID start at 0.
    ''' </summary>
    <DataMember()> Public Property CCMasterID As Long = Nothing
    <DataMember()> Public Property ClientID As Integer = Nothing
    <DataMember()> Public Property UnderWriterClientID As Integer = 0
    <DataMember()> Public Property RequestType As String = String.Empty
    <DataMember()> Public Property OrderStatus As String = String.Empty
    <DataMember()> Public Property CreatedBy As String = String.Empty
    <DataMember()> Public Property CreatedDateTime As Date
    <DataMember()> Public Property UpdateInCC As Boolean = False
    ''' <summary>
    ''' HasBeenBilled, ClosingSoftware, HighPriority, Active, IsPropertyInformationReport and
    ''' isShortTrackOrder are nullable, so callers must handle Nothing separately from False or 0.
    ''' </summary>
    <DataMember()> Public Property HasBeenBilled As Boolean? = False
    <DataMember()> Public Property isTitleRequest As Boolean = False
    <DataMember()> Public Property AcceptRejectReason As String = String.Empty
    <DataMember()> Public Property AgentFileNum As String = String.Empty
    <DataMember()> Public Property PropertyAddress As String = String.Empty
    <DataMember()> Public Property AncillaryUserCompanyName As String = String.Empty
    <DataMember()> Public Property ClosingSoftware As Integer? = 0
    <DataMember()> Public Property HighPriority As Boolean? = False
    <DataMember()> Public Property CompletedDateTime As Date? = Nothing
    <DataMember()> Public Property CustomerFileNumber As String = String.Empty
    <DataMember()> Public Property UpdateAvailable As Integer = 0
    <DataMember()> Public Property buyersNames As String = String.Empty
    <DataMember()> Public Property Active As Boolean? = False
    <DataMember()> Public Property IsPropertyInformationReport As Boolean? = False
    <DataMember()> Public Property sellersNames As String = String.Empty
    <DataMember()> Public Property inProcessSpecialStatus As String = String.Empty
    <DataMember()> Public Property searchersName As String = String.Empty
    ''' <summary>
    ''' dueDate starts as Nothing, like CompletedDateTime, while CreatedDateTime is not nullable and
    ''' defaults to Date's minimum value.
    ''' </summary>
    <DataMember()> Public Property dueDate As Date?
    <DataMember()> Public Property submittingAgencyFileNumber As String = String.Empty
    <DataMember()> Public Property submittingAgencyName As String = String.Empty
    <DataMember()> Public Property isShortTrackOrder As Boolean? = False
    <DataMember()> Public Property shortTrackPartner As String = String.Empty
    <DataMember()> Public Property underwriterClientName As String = String.Empty
    <DataMember()> Public Property CancelReason As String = String.Empty
    <DataMember()> Public Property RequestOnBehalfOf As String = String.Empty
    <DataMember()> Public Property OrderAcceptedOrRejectedBy As String = String.Empty
    <DataMember()> Public Property additionalContactEmailAtCompletion As String = String.Empty
    <DataMember()> Public Property ZoccamTransactionID As String = String.Empty
    <DataMember()> Public Property ZoccamFileNumber As String = String.Empty
End Class
