' Data contracts for a remittance service, with no behaviour of their own. A RemittanceRequest
' carries client details together with RemittanceFile entries and a separate cplRemits list.
' RemitResponse returns per-file RemittanceResponse results. RemittanceFileListRequest takes a
' client and a date range, and RemitFilesResponse lists RemittanceFiles summaries.
' RemitHistoryResponse wraps history rows, and these three response wrappers inherit Response and
' add one list each.
Imports System.Runtime.Serialization

''' <summary>
''' Member names become element names on the wire, and the contract namespace follows welteTix, so
''' renaming a property or moving a class breaks existing callers. Members are optional: a value
''' missing from the message leaves the property at its type default, 0 for amounts and Nothing for
''' strings and lists.
''' </summary>
<DataContract()>
Public Class RemittanceFile
    <DataMember()> _
    Public Property FileNo As String
    <DataMember()> _
    Public Property ccMasterID As Long
    <DataMember()> _
    Public Property TotalRemitAmount As Decimal
    <DataMember()> _
    Public Property NetAmount As Decimal
    <DataMember()> _
    Public Property lenderPolicy As ccLink.TILENDER
    <DataMember()> _
    Public Property ownerPolicy As ccLink.TIOWNER
    <DataMember()> _
    Public Property endorsements As List(Of ccLink.TIENDORSEMENT)
    <DataMember()> _
    Public Property documents As List(Of Long)
    <DataMember()> _
    Public Property ClientID As Integer
    <DataMember()> _
    Public Property LegalDesc As String
    <DataMember()> _
    Public Property LenderExceptions As String
    <DataMember()> _
    Public Property ownerPolicyDocument As String
    <DataMember()> _
    Public Property loanPolicyDocument As String
    <DataMember()> _
    Public Property OwnerExceptions As String
    <DataMember()> _
    Public Property underwriterName As String
End Class
<DataContract()>
Public Class RemittanceRequest
    <DataMember()> _
    Public Property emailID As String
    <DataMember()>
    Public Property ClientNo As String
    <DataMember()> _
    Public Property ClientID As Integer
    <DataMember()> _
    Public Property Partner As String
    <DataMember()> _
    Public Property remittanceFiles As List(Of RemittanceFile)
    ''' <summary>
    ''' The element type here is remittance, not RemittanceFile, so a request may carry either list,
    ''' both, or neither, and a missing list arrives as Nothing.
    ''' </summary>
    <DataMember()> _
    Public Property cplRemits As List(Of remittance)
End Class
''' <summary>
''' This is a distinct summary type from RemittanceFile despite the similar name;
''' RemitFilesResponse.files returns it.
''' </summary>
<DataContract()>
Public Class RemittanceFiles
    <DataMember()> _
    Public Property fileNo As String
    <DataMember()> _
    Public Property TrackingNo As String
    ''' <summary>
    ''' Unlike RemittanceFile and RemittanceHistoryResponse, where ccMasterID is a Long, this one is
    ''' a String, so mapping between them needs an explicit conversion.
    ''' </summary>
    <DataMember()> _
    Public Property ccMasterID As String
    <DataMember()> _
    Public Property PropertyAddress As String
    <DataMember()> _
    Public Property TotalRemitAmount As Decimal
End Class
<DataContract()>
Public Class RemittanceFileListRequest
    <DataMember()> _
    Public Property ClientID As Integer
    ''' <summary>
    ''' Date is not nullable, so an omitted FromDate or ToDate arrives as Date's default value
    ''' rather than Nothing, and callers cannot tell it apart from a value that was sent.
    ''' </summary>
    <DataMember()> _
    Public Property FromDate As Date
    <DataMember()> _
    Public Property ToDate As Date
    <DataMember()> _
    Public Property partner As String
End Class
<DataContract()>
Public Class RemittanceResponse
    <DataMember()> _
    Public Property fileNo As String
    <DataMember()> _
    Public Property Message As String
    <DataMember()> _
    Public Property readyToRemit As Boolean
    <DataMember()> _
    Public Property orderNumber As String
    <DataMember()> _
    Public Property TotalRemitAmount As Decimal
End Class
<DataContract()>
Public Class RemitResponse
    Inherits Response
    ''' <summary>
    ''' A message without this element leaves the list Nothing rather than empty, so readers must
    ''' check before iterating.
    ''' </summary>
    <DataMember()> _
    Public Property response As List(Of RemittanceResponse)
End Class
<DataContract()>
Public Class RemitHistoryResponse
    Inherits Response
    <DataMember()> _
    Public Property history As List(Of RemittanceHistoryResponse)
End Class
<DataContract()>
Public Class RemitFilesResponse
    Inherits Response
    <DataMember()> _
    Public Property files As List(Of RemittanceFiles)
End Class
<DataContract()>
Public Class RemittanceHistoryResponse
    <DataMember()> _
    Public Property fileNo As String
    <DataMember()> _
    Public Property ccMasterID As Long
    <DataMember()> _
    Public Property CreatedDateTime As Date
    <DataMember()> _
    Public Property emailID As String
    <DataMember()> _
    Public Property propertyAddress As String
    <DataMember()> _
    Public Property TrackingNumber As String
    <DataMember()> _
    Public Property orderNumber As String
    <DataMember()> _
    Public Property PolicyDocs As String
    <DataMember()> _
    Public Property PolicyDocsCount As Integer
    ''' <summary>
    ''' If this element is absent, the value is False.
    ''' </summary>
    <DataMember()> _
    Public Property selected As Boolean
    ''' <summary>
    ''' These amounts are nullable, unlike the Decimal amounts on RemittanceFile, so an omitted
    ''' value stays Nothing instead of becoming 0, and a sent zero remains distinguishable.
    ''' </summary>
    <DataMember()> _
    Public Property RemitAmount As Decimal?
    <DataMember()> _
    Public Property NetAmount As Decimal?
End Class
<DataContract()>
Public Class GetFileAdditionalContactsResp
    <DataMember()> _
    Public Property FileAdditionalContactID As Long
    ''' <summary>
    ''' The attributes from here on have no trailing underscore but still attach to the following
    ''' property through implicit line continuation, so these members serialize the same way as
    ''' those above.
    ''' </summary>
    <DataMember()>
    Public Property ClientID As Integer
    <DataMember()>
    Public Property ccMasterID As Long
    <DataMember()>
    Public Property Name As String
    <DataMember()>
    Public Property email As String
    <DataMember()>
    Public Property Phone1 As String
    <DataMember()>
    Public Property Extn1 As String
    <DataMember()>
    Public Property Phone2 As String
    <DataMember()>
    Public Property Extn2 As String
    <DataMember()>
    Public Property ContactType As String
    <DataMember()>
    Public Property OtherContactType As String
    <DataMember()>
    Public Property Fax1 As String
End Class
<DataContract()>
Public Class FilesWithCPLRequest
    ''' <summary>
    ''' Each entry is a file number as a string; an absent list arrives as Nothing.
    ''' </summary>
    <DataMember()> _
    Public Property fileList As List(Of String)
    <DataMember()> _
    Public Property ClientID As Integer
End Class
