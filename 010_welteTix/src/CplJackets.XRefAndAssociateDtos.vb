' Defines the serializable shapes the form exchanges: lookup records for policy, coverage and
' property types and formats, an associate record, and an envelope that wraps associates together
' with a client identity. Every class is a data contract, so only members marked DataMember are
' written or read, and each wire name is the property name. Envelopes nest by inheritance:
' AssociateEnvelope adds the associate array to ICLEnvelopeBase, which adds the client identity to
' EnvelopeBase. XRefFormatsDto inherits AssociateDto, so a serialized format record carries every
' associate field as well as its own.
Imports System.Runtime.Serialization

Partial Public Class CplJackets
    Inherits Telerik.WinControls.UI.RadForm

    ''' <summary>
    ''' Three integer ids that together pick out one coverage, policy type and state combination; on
    ''' deserialization a missing member keeps the default value 0.
    ''' </summary>
    <DataContract()>
    Public Class EJacketsAvailableType
        <DataMember()>
        Public Property CoverageTypeId As Integer
        <DataMember()>
        Public Property PolicyTypeId As Integer
        <DataMember()>
        Public Property StateId As Integer
    End Class
#Region "DTO Classes"


    ''' <summary>
    ''' The policy, coverage and property cross-reference classes share the same six-member layout
    ''' and differ only in the name of the text column, so code handling one can be adapted to the
    ''' others by that single property.
    ''' </summary>
    <DataContract()>
    Public Class XRefPolicyTypesDto
        ''' <summary>
        ''' FilterProperties and UpdateProperties are plain string arrays; this class never reads
        ''' them, so their meaning rests with whoever fills them.
        ''' </summary>
        <DataMember()>
        Public Property FilterProperties As String()
        <DataMember()>
        Public Property ID As Integer
        <DataMember()>
        Public Property IsActive As Boolean
        <DataMember()>
        Public Property Key As String
        <DataMember()>
        Public Property PolicyType As String
        <DataMember()>
        Public Property UpdateProperties As String()
    End Class

    <DataContract()>
    Public Class XRefCoverageTypesDto
        <DataMember()>
        Public Property FilterProperties As String()
        <DataMember()>
        Public Property ID As Integer
        <DataMember()>
        Public Property IsActive As Boolean
        <DataMember()>
        Public Property Key As String
        <DataMember()>
        Public Property CoverageType As String
        <DataMember()>
        Public Property UpdateProperties As String()
    End Class

    <DataContract()>
    Public Class XRefPropertyTypesDto
        <DataMember()>
        Public Property FilterProperties As String()
        <DataMember()>
        Public Property ID As Integer
        <DataMember()>
        Public Property IsActive As Boolean
        <DataMember()>
        Public Property Key As String
        <DataMember()>
        Public Property PropertyType As String
        <DataMember()>
        Public Property UpdateProperties As String()
    End Class

    ''' <summary>
    ''' Because this inherits AssociateDto, the data contract serializer writes the base class
    ''' members first, then these members in alphabetical order.
    ''' </summary>
    <DataContract()>
    Public Class XRefFormatsDto
        Inherits AssociateDto
        <DataMember()> Public Property FilterProperties As String()
        ''' <summary>
        ''' Named IDField rather than ID, so it sits beside the inherited ID property instead of
        ''' hiding it, and both appear on the wire.
        ''' </summary>
        <DataMember()> Public Property IDField As Integer
        <DataMember()> Public Property IsActive As Boolean
        <DataMember()> Public Property Key As String
        <DataMember()> Public Property Format As String
        <DataMember()> Public Property UpdateProperties As String()
    End Class

    ''' <summary>
    ''' Renaming any property here changes the serialized name and breaks exchange with existing
    ''' data unless a Name is set on the DataMember.
    ''' </summary>
    <DataContract()>
    Public Class AssociateDto
        <DataMember()> Public Property AgentID As Integer
        <DataMember()> Public Property AscCourseKey As String
        <DataMember()> Public Property AssociateGUID As Guid
        <DataMember()> Public Property AssociateName As String
        <DataMember()> Public Property AssociateNumber As String
        <DataMember()> Public Property AssociateStatusID As Integer
        <DataMember()> Public Property AssociateTypeID As Integer
        <DataMember()> Public Property AuthorizedSignatory As Boolean
        <DataMember()> Public Property BranchID As Integer
        <DataMember()> Public Property CellPhone As String
        <DataMember()> Public Property CreatedBy As String
        <DataMember()> Public Property CreatedByID As Integer
        ''' <summary>
        ''' DateTime is a value type, so an absent date deserializes as DateTime.MinValue, not
        ''' Nothing.
        ''' </summary>
        <DataMember()> Public Property DateCreated As DateTime
        <DataMember()> Public Property DateLastModified As DateTime
        <DataMember()> Public Property Email As String
        <DataMember()> Public Property FirstName As String
        <DataMember()> Public Property HasActivationAgreement As Boolean
        <DataMember()> Public Property HasWebPEAgreement As Boolean
        <DataMember()> Public Property ID As Integer
        <DataMember()> Public Property IsEJacketAllowed As Boolean
        <DataMember()> Public Property IsIclAllowed As Boolean
        <DataMember()> Public Property IsSESAllowed As Boolean
        <DataMember()> Public Property IsUnderwriterLocked As Boolean
        <DataMember()> Public Property IsWebPEAllowed As Boolean
        <DataMember()> Public Property LastModifiedBy As String
        <DataMember()> Public Property LastName As String
        <DataMember()> Public Property LogOnName As String
        <DataMember()> Public Property MiddleName As String
        <DataMember()> Public Property ModifiedByID As Integer
        <DataMember()> Public Property NameFormatted As String
        <DataMember()> Public Property OfficePhoneNumber As String
        <DataMember()> Public Property PersonalName1 As String
        <DataMember()> Public Property PersonalName2 As String
        <DataMember()> Public Property PreferredName As String
        <DataMember()> Public Property RecieveNewsletter As Boolean
        <DataMember()> Public Property RecieveOfficalNotice As Boolean
        <DataMember()> Public Property RecieveProxy As Boolean
        <DataMember()> Public Property RecieveWebFinancials As Boolean
        <DataMember()> Public Property RegisteredWithSES As Boolean
        <DataMember()> Public Property SESActivationDate As DateTime
        <DataMember()> Public Property SalutationID As Integer
        <DataMember()> Public Property SortName As String
        <DataMember()> Public Property SuffixID As Integer
    End Class

#End Region

#Region "Envelope Classes"

    <DataContract()>
    Public Class AssociateEnvelope
        Inherits ICLEnvelopeBase
        ''' <summary>
        ''' A missing or empty Associates member arrives as Nothing rather than an empty array, so
        ''' callers must check for Nothing before looping.
        ''' </summary>
        <DataMember()> Public Property Associates As AssociateDto()
    End Class


    <DataContract()>
    Public Class ICLEnvelopeBase
        Inherits EnvelopeBase
        ''' <summary>
        ''' Every envelope derived from ICLEnvelopeBase carries this identity beside its payload.
        ''' </summary>
        <DataMember()> Public Property ClientIdentity As ClientIdentityDto
    End Class

    <DataContract()>
    Partial Public Class ClientIdentityDto
        ''' <summary>
        ''' Both members are strings, so an agent number keeps any leading zeros as sent.
        ''' </summary>
        <DataMember()> Public Property AgentNumber As String
        <DataMember()> Public Property BranchIndicator As String
    End Class


#End Region
End Class
