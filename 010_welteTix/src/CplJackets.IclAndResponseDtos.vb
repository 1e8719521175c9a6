' Defines the nested data-contract classes that the CplJackets form uses to hold request and
' response payloads as plain data, with no methods or shared state. Each class has DataContract
' applied. Each class except PRIBETOREndorsement marks every member with DataMember, so a
' DataContract-aware serializer reads and writes exactly those members under their names as
' spelled. Json.NET is imported here, and DataContractSerializer is another such serializer.
' Because the types are nested in the form, code outside it refers to them as CplJackets.TypeName.
Imports welteTix.DTO
Imports welteTix.ICLDataGateway
Imports welteTix.QuickBaseDataGateway
Imports Newtonsoft.Json

Partial Public Class CplJackets
    Inherits Telerik.WinControls.UI.RadForm

    ' --------------------------------------------------------------------
    ' ***** CPLDocumentDto *****
    ' --------------------------------------------------------------------
    <Runtime.Serialization.DataContractAttribute()> _
    Public Class ICLDocumentDto
        ''' <summary>
        ''' With DataContract on the class, only members carrying DataMember take part in
        ''' serialization. Each is written under its own property name because no Name is given, so
        ''' renaming a property changes the payload member it matches.
        ''' </summary>
        <Runtime.Serialization.DataMemberAttribute()> _
        Public Property AgentBranch() As String
        <Runtime.Serialization.DataMemberAttribute()> _
        Public Property AgentNumber() As String
        ''' <summary>
        ''' The brackets only escape the identifier in VB source, and the serialized member is still
        ''' named Document.
        ''' </summary>
        <Runtime.Serialization.DataMemberAttribute()> _
        Public Property [Document]() As String
        <Runtime.Serialization.DataMemberAttribute()> _
        Public Property DocumentName() As String
        ''' <summary>
        ''' Array members stay Nothing when the payload omits them, so code that loops over
        ''' FilterProperties or UpdateProperties must check for Nothing first.
        ''' </summary>
        <Runtime.Serialization.DataMemberAttribute()> _
        Public Property FilterProperties() As String()
        <Runtime.Serialization.DataMemberAttribute()> _
        Public Property Guid() As System.Guid
        ''' <summary>
        ''' ICLId and Id are separate integers that both fall back to 0 when absent, so a 0 cannot
        ''' be told apart from a missing value.
        ''' </summary>
        <Runtime.Serialization.DataMemberAttribute()> _
        Public Property ICLId() As Integer
        <Runtime.Serialization.DataMemberAttribute()> _
        Public Property ICLNumber() As String
        <Runtime.Serialization.DataMemberAttribute()> _
        Public Property Id() As Integer
        <Runtime.Serialization.DataMemberAttribute()> _
        Public Property UpdateProperties() As String()
    End Class

    ' --------------------------------------------------------------------
    ' ***** CPLDto *****
    ' --------------------------------------------------------------------
    <Runtime.Serialization.DataContractAttribute()> _
    Public Class ICLDto
        ''' <summary>
        ''' Shares the agent, Guid, Id, ICLNumber and property-list members of ICLDocumentDto and
        ''' adds borrower, lender, property and request fields, all under the same name-as-written
        ''' serialization rule.
        ''' </summary>
        <Runtime.Serialization.DataMemberAttribute()> _
        Public Property AgentBranch() As String
        <Runtime.Serialization.DataMemberAttribute()> _
        Public Property AgentNumber() As String
        <Runtime.Serialization.DataMemberAttribute()> _
        Public Property Attention() As String
        <Runtime.Serialization.DataMemberAttribute()> _
        Public Property AuthorizedAttorneys() As Integer()
        <Runtime.Serialization.DataMemberAttribute()> _
        Public Property BorrowerAddress1() As String
        <Runtime.Serialization.DataMemberAttribute()> _
        Public Property BorrowerAddress2() As String
        <Runtime.Serialization.DataMemberAttribute()> _
        Public Property BorrowerCity() As String
        <Runtime.Serialization.DataMemberAttribute()> _
        Public Property BorrowerName() As String
        ''' <summary>
        ''' State references are held as integer ids rather than text, and they read 0 when not
        ''' supplied, as do LenderStateId and PropertyStateId.
        ''' </summary>
        <Runtime.Serialization.DataMemberAttribute()> _
        Public Property BorrowerStateId() As Integer
        <Runtime.Serialization.DataMemberAttribute()> _
        Public Property BorrowerZipCode() As String
        <Runtime.Serialization.DataMemberAttribute()> _
        Public Property ChangedByLogon() As String
        <Runtime.Serialization.DataMemberAttribute()> _
        Public Property ChangedByName() As String
        ''' <summary>
        ''' Date is a value type, so a missing ClosingDate deserializes to Date.MinValue rather than
        ''' Nothing, and the same holds for DateChanged and RequestedDate.
        ''' </summary>
        <Runtime.Serialization.DataMemberAttribute()> _
        Public Property ClosingDate() As Date
        <Runtime.Serialization.DataMemberAttribute()> _
        Public Property CommitmentReference() As String
        <Runtime.Serialization.DataMemberAttribute()> _
        Public Property DateChanged() As Date
        <Runtime.Serialization.DataMemberAttribute()> _
        Public Property DisbursementAgent() As String
        <Runtime.Serialization.DataMemberAttribute()> _
        Public Property FileNumber() As String
        <Runtime.Serialization.DataMemberAttribute()> _
        Public Property FilterProperties() As String()
        <Runtime.Serialization.DataMemberAttribute()> _
        Public Property FormatId() As Integer
        <Runtime.Serialization.DataMemberAttribute()> _
        Public Property Guid() As System.Guid
        <Runtime.Serialization.DataMemberAttribute()> _
        Public Property ICLNumber() As String
        <Runtime.Serialization.DataMemberAttribute()> _
        Public Property Id() As Integer
        <Runtime.Serialization.DataMemberAttribute()> _
        Public Property IsActive() As Boolean
        <Runtime.Serialization.DataMemberAttribute()> _
        Public Property IsCurrent() As Boolean
        <Runtime.Serialization.DataMemberAttribute()> _
        Public Property LenderAddress1() As String
        <Runtime.Serialization.DataMemberAttribute()> _
        Public Property LenderAddress2() As String
        <Runtime.Serialization.DataMemberAttribute()> _
        Public Property LenderCity() As String
        <Runtime.Serialization.DataMemberAttribute()> _
        Public Property LenderId() As Integer
        <Runtime.Serialization.DataMemberAttribute()> _
        Public Property LenderName() As String
        <Runtime.Serialization.DataMemberAttribute()> _
        Public Property LenderStateId() As Integer
        <Runtime.Serialization.DataMemberAttribute()> _
        Public Property LenderZipCode() As String
        ''' <summary>
        ''' LoanAmount uses Decimal, which keeps currency values exact instead of taking on the
        ''' binary rounding that Double would introduce.
        ''' </summary>
        <Runtime.Serialization.DataMemberAttribute()> _
        Public Property LoanAmount() As Decimal
        <Runtime.Serialization.DataMemberAttribute()> _
        Public Property LoanNumber() As String
        ''' <summary>
        ''' This attribute line has no trailing underscore, and implicit line continuation lets VB
        ''' attach it to the next property exactly as the underscored lines do.
        ''' </summary>
        <Runtime.Serialization.DataMemberAttribute()>
        Public Property PrepExpressFileName() As String
        <Runtime.Serialization.DataMemberAttribute()> _
        Public Property PropertyAddress1() As String
        <Runtime.Serialization.DataMemberAttribute()> _
        Public Property PropertyCity() As String
        <Runtime.Serialization.DataMemberAttribute()> _
        Public Property PropertyStateId() As Integer
        <Runtime.Serialization.DataMemberAttribute()> _
        Public Property PropertyZipCode() As String
        <Runtime.Serialization.DataMemberAttribute()> _
        Public Property RejectedReasonId() As Integer
        <Runtime.Serialization.DataMemberAttribute()> _
        Public Property RequestTypeId() As Integer
        <Runtime.Serialization.DataMemberAttribute()> _
        Public Property RequestedDate() As Date
        <Runtime.Serialization.DataMemberAttribute()> _
        Public Property RequestorLogon() As String
        <Runtime.Serialization.DataMemberAttribute()> _
        Public Property RequestorName() As String
        ''' <summary>
        ''' Like the other Integer ids, RevisedToICLId reads 0 when the payload leaves it out.
        ''' </summary>
        <Runtime.Serialization.DataMemberAttribute()> _
        Public Property RevisedToICLId() As Integer
        <Runtime.Serialization.DataMemberAttribute()> _
        Public Property SellerName() As String
        <Runtime.Serialization.DataMemberAttribute()> _
        Public Property SourceId() As Integer
        <Runtime.Serialization.DataMemberAttribute()> _
        Public Property StatusId() As Integer
        <Runtime.Serialization.DataMemberAttribute()>
        Public Property SuccessorLanguage() As String
        <Runtime.Serialization.DataMemberAttribute()> _
        Public Property UpdateProperties() As String()
    End Class

    <Runtime.Serialization.DataContractAttribute()>  _
    Public Class NVPair
        ''' <summary>
        ''' Pairs a name and a value with an error flag and error text of their own, so each pair
        ''' can report a failure on its own. The lowercase member names are serialized as spelled.
        ''' </summary>
        <Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Name() As String
        <Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Value() As String
        <Runtime.Serialization.DataMemberAttribute()>  _
        Public Property hasErrors() As Boolean
        <Runtime.Serialization.DataMemberAttribute()>  _
        Public Property errors() As String
    End Class
    
    <Runtime.Serialization.DataContractAttribute()> _
    Public Class CPLResponse
        ''' <summary>
        ''' cplcomplete is a Boolean that defaults to False. The file, response text and ftp
        ''' response members are strings that stay Nothing when not returned.
        ''' </summary>
        <Runtime.Serialization.DataMemberAttribute()> _
        Public Property cplfile() As String
        <Runtime.Serialization.DataMemberAttribute()> _
        Public Property cplcomplete() As Boolean
        <Runtime.Serialization.DataMemberAttribute()> _
        Public Property cplresponsetext() As String
        <Runtime.Serialization.DataMemberAttribute()> _
        Public Property cplftpresponse() As String
    End Class

    <Runtime.Serialization.DataContractAttribute()> _
    Public Class EWOrderResponse
        ''' <summary>
        ''' Success is held as text rather than Boolean, so callers have to compare its string value
        ''' instead of testing it as a flag.
        ''' </summary>
        <Runtime.Serialization.DataMemberAttribute()> _
        Public Property Success() As String
        <Runtime.Serialization.DataMemberAttribute()> _
        Public Property OrderNumber() As String
        <Runtime.Serialization.DataMemberAttribute()> _
        Public Property Message() As String
        <Runtime.Serialization.DataMemberAttribute()> _
        Public Property ReturnedFile() As String
    End Class
    '' CATIC
    <Runtime.Serialization.DataContractAttribute()> _
  Public Class CATICJacketTypesWithDetails
        ''' <summary>
        ''' jacketName and jacketID keep their camel-case spelling as the serialized member names.
        ''' </summary>
        <Runtime.Serialization.DataMemberAttribute()> _
        Public Property jacketName() As String
        <Runtime.Serialization.DataMemberAttribute()> _
        Public Property jacketID() As Integer
    End Class
    <Runtime.Serialization.DataContractAttribute()> _
    Public Class PRIBETOREndorsementCategoriesResponse
        ''' <summary>
        ''' These members are public fields rather than properties. DataMember applies to fields the
        ''' same way, so they serialize under their field names.
        ''' </summary>
        <Runtime.Serialization.DataMemberAttribute()> _
        Public hasErrors As Boolean
        <Runtime.Serialization.DataMemberAttribute()> _
        Public errorString As String
        ''' <summary>
        ''' The list is Nothing until it is assigned or filled by deserialization. Its element type
        ''' is the EndorsementCategories class declared just below.
        ''' </summary>
        <Runtime.Serialization.DataMemberAttribute()> _
        Public EndorsementCategories As List(Of EndorsementCategories)
    End Class

    <Runtime.Serialization.DataContractAttribute()> _
    Public Class EndorsementCategories
        ''' <summary>
        ''' The category id is a string while the amount is Decimal, so ids are compared as text.
        ''' </summary>
        <Runtime.Serialization.DataMemberAttribute()> _
        Public Property EndorsementCategoryId As String
        <Runtime.Serialization.DataMemberAttribute()> _
        Public Property EndorsementCategoryName As String
        <Runtime.Serialization.DataMemberAttribute()> _
        Public Property EndorsementCategoryAmount As Decimal
    End Class
    <Runtime.Serialization.DataContractAttribute()> _
    Public Class PRIBETOREndorsement
        ''' <summary>
        ''' Dim at class level declares Private fields, so these four values can be reached only
        ''' from code inside PRIBETOREndorsement.
        ''' </summary>
        Dim _Policy_Jacket_Type_Id As String
        Dim _Endorsement_Category_Id As String
        Dim _Endorsement_Description As String
        Dim _Endorsement_Amount As Decimal
    End Class

End Class
