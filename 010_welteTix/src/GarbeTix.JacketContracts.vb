' Declares serializable message shapes, nested inside the GarbeTix form, for exchanging jacket and
' ICL data through System.Runtime.Serialization data contracts. Envelopes wrap payload arrays.
' EJacketsRequestEnvelope derives from RequestEnvelopeBase, which derives from EnvelopeBase, so a
' serialized jacket request carries messages, status and version, then response text, value and
' user id, then its document and request arrays. No DataMember here sets a Name, so each wire name
' equals its property name, and renaming a property changes the contract.
Imports Newtonsoft.Json

Partial Public Class GarbeTix
    Inherits Telerik.WinControls.UI.RadForm

#Region "Public Classes"

#Region "Contract classes"
    Partial Public Class ClientIdentityDto
        ''' <summary>
        ''' Backing field for LogOnName; the property reads and writes it directly with no
        ''' validation, so Nothing or an empty string passes through unchanged.
        ''' </summary>
        Private _LogOnName As String
        <System.Runtime.Serialization.DataMember()>
        Public Property LogOnName() As String
            Get
                Return _LogOnName
            End Get
            Set(value As String)
                _LogOnName = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Every member below is an auto-implemented property, so an object serialized without setting
    ''' them writes the type defaults, 0 for each Integer and Nothing for the String.
    ''' </summary>
    <System.Runtime.Serialization.DataContract()>
    Public Class LatestCATICAvailableCPLTypes
        <System.Runtime.Serialization.DataMember()>
        Public Property ICLTypeId() As Integer

        <System.Runtime.Serialization.DataMember()>
        Public Property ICLTypeName() As String

        <System.Runtime.Serialization.DataMember()>
        Public Property StateId() As Integer

    End Class

    ''' <summary>
    ''' Common root for the envelope chain. DataContractSerializer writes base-class members before
    ''' derived ones, so these three come first in any derived envelope's output. Within one class,
    ''' members without an Order are written alphabetically.
    ''' </summary>
    <System.Runtime.Serialization.DataContract()>
    Public Class EnvelopeBase
        ''' <summary>
        ''' An array, so it is Nothing until assigned and then serializes as a nil element rather
        ''' than an empty list; code reading it after deserialization has to allow for Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMember()>
        Public Property Messages() As EnvelopeMessage()

        <System.Runtime.Serialization.DataMember()>
        Public Property Status() As EnvelopeStatus

        <System.Runtime.Serialization.DataMember()>
        Public Property Version() As VersionInfo

    End Class

    ''' <summary>
    ''' Three independent integers, each 0 unless set; nothing here checks or compares them.
    ''' </summary>
    <System.Runtime.Serialization.DataContract()>
    Public Class VersionInfo
        <System.Runtime.Serialization.DataMember()>
        Public Property MajorVersionField() As Integer

        <System.Runtime.Serialization.DataMember()>
        Public Property MinorVersionField() As Integer

        <System.Runtime.Serialization.DataMember()>
        Public Property SubVersionField() As Integer

    End Class

    ''' <summary>
    ''' Type is a raw Integer rather than an enumeration, so any value, including 0 from an unset
    ''' property, round-trips exactly as given.
    ''' </summary>
    <System.Runtime.Serialization.DataContract()>
    Public Class EnvelopeMessage
        <System.Runtime.Serialization.DataMember()>
        Public Property Text() As String

        <System.Runtime.Serialization.DataMember()>
        Public Property Type() As Integer

    End Class

    ''' <summary>
    ''' Counting both inherited layers and the two arrays below, a request has eight serialized
    ''' members; either array may independently be Nothing, empty or filled.
    ''' </summary>
    <System.Runtime.Serialization.DataContract()>
    Public Class EJacketsRequestEnvelope
        Inherits RequestEnvelopeBase
        <System.Runtime.Serialization.DataMember()>
        Public Property JacketDocuments() As JacketDocumentDto()

        <System.Runtime.Serialization.DataMember()>
        Public Property JacketRequests() As JacketRequestDto()

    End Class

    ''' <summary>
    ''' JacketID and ID are plain integers, and nothing in this class ties JacketID to any
    ''' JacketRequestDto.ID.
    ''' </summary>
    <System.Runtime.Serialization.DataContract()>
    Public Class JacketDocumentDto
        <System.Runtime.Serialization.DataMember()>
        Public Property AgentBranch() As String

        <System.Runtime.Serialization.DataMember()>
        Public Property AgentNumber() As String

        <System.Runtime.Serialization.DataMember()>
        Public Property Document() As String

        <System.Runtime.Serialization.DataMember()>
        Public Property DocumentName() As String

        ''' <summary>
        ''' FilterProperties and UpdateProperties are String arrays that may be Nothing; nothing in
        ''' this class restricts which strings they hold.
        ''' </summary>
        <System.Runtime.Serialization.DataMember()>
        Public Property FilterProperties() As String()

        ''' <summary>
        ''' GUID is a System.Guid structure, so an object whose GUID was never set serializes
        ''' Guid.Empty rather than omitting the member.
        ''' </summary>
        <System.Runtime.Serialization.DataMember()>
        Public Property GUID() As System.Guid

        <System.Runtime.Serialization.DataMember()>
        Public Property ID() As Integer

        <System.Runtime.Serialization.DataMember()>
        Public Property JacketID() As Integer

        <System.Runtime.Serialization.DataMember()>
        Public Property PolicyNumber() As String

        <System.Runtime.Serialization.DataMember()>
        Public Property UpdateProperties() As String()

    End Class

    ''' <summary>
    ''' The Date, Integer, Decimal and Boolean members are value types and cannot be Nothing. For
    ''' example, an unset StatusID serializes as 0 and an unset IsActive as False, while unset
    ''' String and array members stay Nothing.
    ''' </summary>
    <System.Runtime.Serialization.DataContract()>
    Public Class JacketRequestDto
        <System.Runtime.Serialization.DataMember()>
        Public Property AgentBranch() As String

        <System.Runtime.Serialization.DataMember()>
        Public Property AgentNumber() As String

        <System.Runtime.Serialization.DataMember()>
        Public Property BorrowerName() As String

        <System.Runtime.Serialization.DataMember()>
        Public Property ChangedByLogon() As String

        <System.Runtime.Serialization.DataMember()>
        Public Property ChangedByName() As String

        <System.Runtime.Serialization.DataMember()>
        Public Property CompletedByLogon() As String

        <System.Runtime.Serialization.DataMember()>
        Public Property CompletedByName() As String

        ''' <summary>
        ''' Because a Date cannot be Nothing, a request whose CompletedDate was never set still
        ''' carries Date.MinValue, which cannot be told apart from a real value of that date.
        ''' </summary>
        <System.Runtime.Serialization.DataMember()>
        Public Property CompletedDate() As Date

        <System.Runtime.Serialization.DataMember()>
        Public Property CoverageTypeID() As Integer

        <System.Runtime.Serialization.DataMember()>
        Public Property DateChanged() As Date

        <System.Runtime.Serialization.DataMember()>
        Public Property EstimatedClosingDate() As Date

        <System.Runtime.Serialization.DataMember()>
        Public Property FileNumber() As String

        <System.Runtime.Serialization.DataMember()>
        Public Property FilterProperties() As String()

        <System.Runtime.Serialization.DataMember()>
        Public Property GUID() As System.Guid

        <System.Runtime.Serialization.DataMember()>
        Public Property ID() As Integer

        <System.Runtime.Serialization.DataMember()>
        Public Property InsuredAddress1() As String

        <System.Runtime.Serialization.DataMember()>
        Public Property InsuredAddress2() As String

        <System.Runtime.Serialization.DataMember()>
        Public Property InsuredCity() As String

        <System.Runtime.Serialization.DataMember()>
        Public Property InsuredName() As String

        <System.Runtime.Serialization.DataMember()>
        Public Property InsuredStateID() As Integer

        <System.Runtime.Serialization.DataMember()>
        Public Property InsuredZip() As String

        <System.Runtime.Serialization.DataMember()>
        Public Property IsActive() As Boolean

        <System.Runtime.Serialization.DataMember()>
        Public Property OverrideStatusID() As Integer

        ''' <summary>
        ''' Decimal keeps the amount exact, without the binary rounding a Double would add; unset,
        ''' it is 0.
        ''' </summary>
        <System.Runtime.Serialization.DataMember()>
        Public Property PolicyDollarAmount() As Decimal

        <System.Runtime.Serialization.DataMember()>
        Public Property PolicyNumber() As String

        <System.Runtime.Serialization.DataMember()>
        Public Property PolicyTypeID() As Integer

        <System.Runtime.Serialization.DataMember()>
        Public Property PrepExpressFileName() As String

        <System.Runtime.Serialization.DataMember()>
        Public Property PropertyAddress1() As String

        <System.Runtime.Serialization.DataMember()>
        Public Property PropertyAddress2() As String

        <System.Runtime.Serialization.DataMember()>
        Public Property PropertyCity() As String

        <System.Runtime.Serialization.DataMember()>
        Public Property PropertyStateID() As Integer

        <System.Runtime.Serialization.DataMember()>
        Public Property PropertyTypeID() As Integer

        <System.Runtime.Serialization.DataMember()>
        Public Property PropertyZip() As String

        <System.Runtime.Serialization.DataMember()>
        Public Property RejectedReasonID() As Integer

        <System.Runtime.Serialization.DataMember()>
        Public Property RequestedDate() As Date

        <System.Runtime.Serialization.DataMember()>
        Public Property RequestorLogon() As String

        <System.Runtime.Serialization.DataMember()>
        Public Property RequestorName() As String

        <System.Runtime.Serialization.DataMember()>
        Public Property SourceID() As Integer

        <System.Runtime.Serialization.DataMember()>
        Public Property StatusID() As Integer

        <System.Runtime.Serialization.DataMember()>
        Public Property UpdateProperties() As String()

        <System.Runtime.Serialization.DataMember()>
        Public Property VoidComment() As String

        <System.Runtime.Serialization.DataMember()>
        Public Property VoidReasonID() As Integer

    End Class

    ''' <summary>
    ''' Middle layer that adds response text, response value and user id to the three EnvelopeBase
    ''' members, so EJacketsRequestEnvelope inherits all six.
    ''' </summary>
    <System.Runtime.Serialization.DataContract()>
    Public Class RequestEnvelopeBase
        Inherits EnvelopeBase
        <System.Runtime.Serialization.DataMember()>
        Public Property ResponseText() As String

        <System.Runtime.Serialization.DataMember()>
        Public Property ResponseValue() As Integer

        <System.Runtime.Serialization.DataMember()>
        Public Property UserId() As String

    End Class

    ''' <summary>
    ''' Derives from CplJackets.ICLEnvelopeBase rather than from the EnvelopeBase chain declared in
    ''' this file; its two arrays follow the same Nothing-versus-empty behavior as the jacket
    ''' envelope's arrays.
    ''' </summary>
    <System.Runtime.Serialization.DataContract()>
    Public Class ICLEnvelope
        Inherits CplJackets.ICLEnvelopeBase

        <System.Runtime.Serialization.DataMember()>
        Public Property ICLDocuments() As ICLDocumentDto()

        <System.Runtime.Serialization.DataMember()>
        Public Property ICLs() As ICLDto()

    End Class

    <System.Runtime.Serialization.DataContract()>
    Partial Public Class ICLDocumentDto
        ''' <summary>
        ''' Under DataContract, only members marked DataMember are serialized; these private fields
        ''' carry no such attribute, so DataContractSerializer does not write them directly.
        ''' </summary>
        Private _AgentBranch As String
        Private _AgentNumber As String
        Private _Document As String
        Private _DocumentName As String
        Private _FilterProperties As String()
        Private _Guid As System.Guid
        Private _ICLId As Integer
        Private _ICLNumber As String
        Private _Id As Integer
        Private _UpdateProperties As String()

    End Class

#End Region
#End Region

End Class
