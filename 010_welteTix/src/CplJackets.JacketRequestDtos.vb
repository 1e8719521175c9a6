' Declares the data-contract classes nested in the CplJackets form that make up jacket and ICL
' envelopes and their payloads. The envelopes form a chain: EnvelopeBase carries messages, a
' status and a VersionInfo; RequestEnvelopeBase adds a user id and a response text and value;
' EJacketsRequestEnvelope adds arrays of JacketDocumentDto and JacketRequestDto. ICLEnvelope
' instead derives from ICLEnvelopeBase and carries arrays of the ICLDocumentDto and ICLDto classes
' nested in CplJackets. Every property is a plain getter and setter over a private backing field,
' with no checks or defaults, so the serializer reads exactly what a caller stored. Each member
' has DataMember with no Name or Order, so property names are the wire names as spelled, and a
' DataContractSerializer writes base-class members first and, within each class, in ordinal name
' order.
Partial Class CplJackets
    Inherits Telerik.WinControls.UI.RadForm

    Partial Public Class ClientIdentityDto
        ''' <summary>
        ''' ClientIdentityDto holds one logon name behind this field, which stays Nothing until the
        ''' setter runs; the getter returns whatever was stored, Nothing or empty string included.
        ''' </summary>
        Private _LogOnName As String
        ''' <summary>
        ''' DataMember puts LogOnName on the wire under exactly that spelling, capital O included,
        ''' so a reader matching names exactly must use the same case.
        ''' </summary>
        <System.Runtime.Serialization.DataMember()>
        Public Property LogOnName() As String
            Get
                Return Me._LogOnName
            End Get
            Set(ByVal value As String)
                Me._LogOnName = value

            End Set
        End Property
    End Class

    ''' <summary>
    ''' Describes one CPL type available for a state: an id, a display name and the state id. With
    ''' no Name on DataContract the contract name is the class name as written, lower-case first
    ''' letter included.
    ''' </summary>
    <System.Runtime.Serialization.DataContract()>
    Public Class latestCATICAvailableCPLTypes
        ''' <summary>
        ''' Both Integer fields start at 0, so an entry read from a reply that lacks ICLTypeId or
        ''' StateId holds 0 instead of failing.
        ''' </summary>
        Private _ICLTypeId As Integer
        Private _ICLTypeName As String
        Private _StateId As Integer
        ''' <summary>
        ''' Wire order is ICLTypeId, ICLTypeName, StateId: after the shared prefix ICLType, 'I'
        ''' sorts before 'N', and 'S' comes after both.
        ''' </summary>
        <System.Runtime.Serialization.DataMember()>
        Public Property ICLTypeId() As Integer
            Get
                Return Me._ICLTypeId
            End Get
            Set(ByVal value As Integer)
                Me._ICLTypeId = value

            End Set
        End Property
        <System.Runtime.Serialization.DataMember()>
        Public Property ICLTypeName() As String
            Get
                Return Me._ICLTypeName
            End Get
            Set(ByVal value As String)
                Me._ICLTypeName = value

            End Set
        End Property
        <System.Runtime.Serialization.DataMember()>
        Public Property StateId() As Integer
            Get
                Return Me._StateId
            End Get
            Set(ByVal value As Integer)
                Me._StateId = value

            End Set
        End Property
    End Class

    ''' <summary>
    ''' Root of the envelope chain. A DataContractSerializer writes these three members before those
    ''' of any derived class, so in EJacketsRequestEnvelope they come before ResponseText and before
    ''' the jacket arrays.
    ''' </summary>
    <System.Runtime.Serialization.DataContract()>
    Public Class EnvelopeBase
        ''' <summary>
        ''' Messages has no default, so it stays Nothing until assigned and is then written as null
        ''' rather than as an empty list; a loop over a deserialized reply's Messages needs a
        ''' Nothing check first.
        ''' </summary>
        Private _Messages As EnvelopeMessage()
        ''' <summary>
        ''' Status is typed by GarbeTix.EnvelopeStatus; which values it can hold and how they are
        ''' written come from that type, not from this class.
        ''' </summary>
        Private _Status As GarbeTix.EnvelopeStatus
        ''' <summary>
        ''' Version is a reference and is Nothing until set, in which case it goes out as null and
        ''' no version numbers are sent at all.
        ''' </summary>
        Private _Version As VersionInfo
        ''' <summary>
        ''' Ordinal order gives Messages, Status, Version, since 'M' &lt; 'S' &lt; 'V', which is
        ''' also the order declared here.
        ''' </summary>
        <System.Runtime.Serialization.DataMember()>
        Public Property Messages() As EnvelopeMessage()
            Get
                Return Me._Messages
            End Get
            Set(ByVal value As EnvelopeMessage())
                Me._Messages = value

            End Set
        End Property
        <System.Runtime.Serialization.DataMember()>
        Public Property Status() As GarbeTix.EnvelopeStatus
            Get
                Return Me._Status
            End Get
            Set(ByVal value As GarbeTix.EnvelopeStatus)
                Me._Status = value

            End Set
        End Property
        <System.Runtime.Serialization.DataMember()>
        Public Property Version() As VersionInfo
            Get
                Return Me._Version
            End Get
            Set(ByVal value As VersionInfo)
                Me._Version = value

            End Set
        End Property
    End Class

    ''' <summary>
    ''' Three-part version number. Each property name ends in Field and that suffix is part of the
    ''' wire name, so a reader expecting MajorVersion would not match MajorVersionField.
    ''' </summary>
    <System.Runtime.Serialization.DataContract()>
    Public Class VersionInfo
        ''' <summary>
        ''' All three parts are Integer and start at 0, so a VersionInfo that is created but never
        ''' filled in goes out as 0, 0, 0 rather than being left out.
        ''' </summary>
        Private _MajorVersionField As Integer
        Private _MinorVersionField As Integer
        Private _SubVersionField As Integer
        ''' <summary>
        ''' Ordinal order is MajorVersionField, MinorVersionField, SubVersionField: 'a' sorts before
        ''' 'i' after the shared 'M', and 'S' comes last.
        ''' </summary>
        <System.Runtime.Serialization.DataMember()>
        Public Property MajorVersionField() As Integer
            Get
                Return Me._MajorVersionField
            End Get
            Set(ByVal value As Integer)
                Me._MajorVersionField = value

            End Set
        End Property
        <System.Runtime.Serialization.DataMember()>
        Public Property MinorVersionField() As Integer
            Get
                Return Me._MinorVersionField
            End Get
            Set(ByVal value As Integer)
                Me._MinorVersionField = value

            End Set
        End Property
        <System.Runtime.Serialization.DataMember()>
        Public Property SubVersionField() As Integer
            Get
                Return Me._SubVersionField
            End Get
            Set(ByVal value As Integer)
                Me._SubVersionField = value

            End Set
        End Property
    End Class

    ''' <summary>
    ''' One entry of an envelope's Messages array: free text plus an integer type.
    ''' </summary>
    <System.Runtime.Serialization.DataContract()>
    Public Class EnvelopeMessage
        Private _Text As String
        ''' <summary>
        ''' Type is a plain Integer with no enum in this class, so any meaning given to its values
        ''' belongs to the code that reads it; unset it goes out as 0.
        ''' </summary>
        Private _Type As Integer
        ''' <summary>
        ''' Text is written before Type because after the shared 'T', 'e' sorts before 'y'.
        ''' </summary>
        <System.Runtime.Serialization.DataMember()>
        Public Property Text() As String
            Get
                Return Me._Text
            End Get
            Set(ByVal value As String)
                Me._Text = value

            End Set
        End Property
        <System.Runtime.Serialization.DataMember()>
        Public Property Type() As Integer
            Get
                Return Me._Type
            End Get
            Set(ByVal value As Integer)
                Me._Type = value

            End Set
        End Property
    End Class

    ''' <summary>
    ''' Request envelope for jackets. Under data-contract rules it goes out as Messages, Status,
    ''' Version from EnvelopeBase, then ResponseText, ResponseValue, UserId from
    ''' RequestEnvelopeBase, then JacketDocuments and JacketRequests.
    ''' </summary>
    <System.Runtime.Serialization.DataContract()>
    Public Class EJacketsRequestEnvelope
        Inherits RequestEnvelopeBase
        ''' <summary>
        ''' Both arrays start as Nothing, so an envelope that fills in only requests still writes a
        ''' JacketDocuments entry, as null; an empty array would go out as an empty list instead.
        ''' </summary>
        Private _JacketDocuments As JacketDocumentDto()
        Private _JacketRequests As JacketRequestDto()
        ''' <summary>
        ''' Nothing here pairs the two arrays by index. The names the two element types share are
        ''' AgentBranch, AgentNumber, FilterProperties, GUID, ID, PolicyNumber and UpdateProperties.
        ''' </summary>
        <System.Runtime.Serialization.DataMember()>
        Public Property JacketDocuments() As JacketDocumentDto()
            Get
                Return Me._JacketDocuments
            End Get
            Set(ByVal value As JacketDocumentDto())
                Me._JacketDocuments = value

            End Set
        End Property
        <System.Runtime.Serialization.DataMember()>
        Public Property JacketRequests() As JacketRequestDto()
            Get
                Return Me._JacketRequests
            End Get
            Set(ByVal value As JacketRequestDto())
                Me._JacketRequests = value

            End Set
        End Property
    End Class

    ''' <summary>
    ''' Carries one jacket document. Its shape matches ICLDocumentDto except that JacketID and
    ''' PolicyNumber replace ICLId and ICLNumber, and GUID and ID are in capitals where
    ''' ICLDocumentDto has Guid and Id, so the wire names differ.
    ''' </summary>
    <System.Runtime.Serialization.DataContract()>
    Public Class JacketDocumentDto
        Private _AgentBranch As String
        Private _AgentNumber As String
        ''' <summary>
        ''' Document is a String with no encoding or checking step in this class, so its content
        ''' goes out exactly as the caller stored it.
        ''' </summary>
        Private _Document As String
        Private _DocumentName As String
        ''' <summary>
        ''' FilterProperties and UpdateProperties are Nothing by default and go out as null unless
        ''' assigned; an empty array goes out as an empty list, which is not the same on the wire.
        ''' </summary>
        Private _FilterProperties As String()
        ''' <summary>
        ''' GUID is a value type, so an unset one is Guid.Empty rather than absent, just as ID and
        ''' JacketID go out as 0 when unset.
        ''' </summary>
        Private _GUID As System.Guid
        Private _ID As Integer
        Private _JacketID As Integer
        Private _PolicyNumber As String
        Private _UpdateProperties As String()
        ''' <summary>
        ''' Ordinal order puts GUID before ID before JacketID ('G' &lt; 'I' &lt; 'J'), and the
        ''' members are declared in that same order, so declaration order mirrors wire order.
        ''' </summary>
        <System.Runtime.Serialization.DataMember()>
        Public Property AgentBranch() As String
            Get
                Return Me._AgentBranch
            End Get
            Set(ByVal value As String)
                Me._AgentBranch = value

            End Set
        End Property
        <System.Runtime.Serialization.DataMember()>
        Public Property AgentNumber() As String
            Get
                Return Me._AgentNumber
            End Get
            Set(ByVal value As String)
                Me._AgentNumber = value

            End Set
        End Property
        ''' <summary>
        ''' Declared without the square brackets ICLDocumentDto puts around Document; the brackets
        ''' only escape the name in Visual Basic, so both classes produce the wire name Document.
        ''' </summary>
        <System.Runtime.Serialization.DataMember()>
        Public Property Document() As String
            Get
                Return Me._Document
            End Get
            Set(ByVal value As String)
                Me._Document = value

            End Set
        End Property
        <System.Runtime.Serialization.DataMember()>
        Public Property DocumentName() As String
            Get
                Return Me._DocumentName
            End Get
            Set(ByVal value As String)
                Me._DocumentName = value

            End Set
        End Property
        <System.Runtime.Serialization.DataMember()>
        Public Property FilterProperties() As String()
            Get
                Return Me._FilterProperties
            End Get
            Set(ByVal value As String())
                Me._FilterProperties = value

            End Set
        End Property
        ''' <summary>
        ''' A reader that matches names exactly treats this GUID as a different member from the Guid
        ''' in ICLDocumentDto.
        ''' </summary>
        <System.Runtime.Serialization.DataMember()>
        Public Property GUID() As System.Guid
            Get
                Return Me._GUID
            End Get
            Set(ByVal value As System.Guid)
                Me._GUID = value

            End Set
        End Property
        <System.Runtime.Serialization.DataMember()>
        Public Property ID() As Integer
            Get
                Return Me._ID
            End Get
            Set(ByVal value As Integer)
                Me._ID = value

            End Set
        End Property
        <System.Runtime.Serialization.DataMember()>
        Public Property JacketID() As Integer
            Get
                Return Me._JacketID
            End Get
            Set(ByVal value As Integer)
                Me._JacketID = value

            End Set
        End Property
        <System.Runtime.Serialization.DataMember()>
        Public Property PolicyNumber() As String
            Get
                Return Me._PolicyNumber
            End Get
            Set(ByVal value As String)
                Me._PolicyNumber = value

            End Set
        End Property
        <System.Runtime.Serialization.DataMember()>
        Public Property UpdateProperties() As String()
            Get
                Return Me._UpdateProperties
            End Get
            Set(ByVal value As String())
                Me._UpdateProperties = value

            End Set
        End Property
    End Class

    ''' <summary>
    ''' Describes one jacket request: agent, borrower, insured party, property, policy, status, void
    ''' and audit fields. There is no validation; every setter stores its value as given.
    ''' </summary>
    <System.Runtime.Serialization.DataContract()>
    Public Class JacketRequestDto
        Private _AgentBranch As String
        Private _AgentNumber As String
        Private _BorrowerName As String
        Private _ChangedByLogon As String
        Private _ChangedByName As String
        Private _CompletedByLogon As String
        Private _CompletedByName As String
        ''' <summary>
        ''' CompletedDate, DateChanged, EstimatedClosingDate and RequestedDate are Date values, so
        ''' none can be Nothing; one that is never set goes out as DateTime.MinValue,
        ''' indistinguishable from a date deliberately set to that value.
        ''' </summary>
        Private _CompletedDate As Date
        ''' <summary>
        ''' Integer ids such as CoverageTypeID, InsuredStateID, OverrideStatusID, PolicyTypeID and
        ''' VoidReasonID start at 0, so an unset one goes out as 0 rather than being left out.
        ''' </summary>
        Private _CoverageTypeID As Integer
        Private _DateChanged As Date
        Private _EstimatedClosingDate As Date
        Private _FileNumber As String
        Private _FilterProperties As String()
        Private _GUID As System.Guid
        Private _ID As Integer
        Private _InsuredAddress1 As String
        Private _InsuredAddress2 As String
        Private _InsuredCity As String
        Private _InsuredName As String
        Private _InsuredStateID As Integer
        Private _InsuredZip As String
        Private _IsActive As Boolean
        Private _OverrideStatusID As Integer
        ''' <summary>
        ''' PolicyDollarAmount is Decimal, so an amount such as 250000.50 keeps its cents exactly;
        ''' unset it goes out as 0.
        ''' </summary>
        Private _PolicyDollarAmount As Decimal
        Private _PolicyNumber As String
        Private _PolicyTypeID As Integer
        Private _PrepExpressFileName As String
        Private _PropertyAddress1 As String
        Private _PropertyAddress2 As String
        Private _PropertyCity As String
        Private _PropertyStateID As Integer
        Private _PropertyTypeID As Integer
        Private _PropertyZip As String
        Private _RejectedReasonID As Integer
        Private _RequestedDate As Date
        Private _RequestorLogon As String
        Private _RequestorName As String
        Private _SourceID As Integer
        Private _StatusID As Integer
        Private _UpdateProperties As String()
        Private _VoidComment As String
        Private _VoidReasonID As Integer
        ''' <summary>
        ''' Members are declared in ordinal name order, which is also the data-contract wire order.
        ''' ID comes before InsuredAddress1 because 'D' (0x44) sorts before 'n' (0x6E), and
        ''' InsuredZip before IsActive because 'n' sorts before 's'.
        ''' </summary>
        <System.Runtime.Serialization.DataMember()>
        Public Property AgentBranch() As String
            Get
                Return Me._AgentBranch
            End Get
            Set(ByVal value As String)
                Me._AgentBranch = value

            End Set
        End Property
        <System.Runtime.Serialization.DataMember()>
        Public Property AgentNumber() As String
            Get
                Return Me._AgentNumber
            End Get
            Set(ByVal value As String)
                Me._AgentNumber = value

            End Set
        End Property
        <System.Runtime.Serialization.DataMember()>
        Public Property BorrowerName() As String
            Get
                Return Me._BorrowerName
            End Get
            Set(ByVal value As String)
                Me._BorrowerName = value

            End Set
        End Property
        <System.Runtime.Serialization.DataMember()>
        Public Property ChangedByLogon() As String
            Get
                Return Me._ChangedByLogon
            End Get
            Set(ByVal value As String)
                Me._ChangedByLogon = value

            End Set
        End Property
        <System.Runtime.Serialization.DataMember()>
        Public Property ChangedByName() As String
            Get
                Return Me._ChangedByName
            End Get
            Set(ByVal value As String)
                Me._ChangedByName = value

            End Set
        End Property
        <System.Runtime.Serialization.DataMember()>
        Public Property CompletedByLogon() As String
            Get
                Return Me._CompletedByLogon
            End Get
            Set(ByVal value As String)
                Me._CompletedByLogon = value

            End Set
        End Property
        <System.Runtime.Serialization.DataMember()>
        Public Property CompletedByName() As String
            Get
                Return Me._CompletedByName
            End Get
            Set(ByVal value As String)
                Me._CompletedByName = value

            End Set
        End Property
        <System.Runtime.Serialization.DataMember()>
        Public Property CompletedDate() As Date
            Get
                Return Me._CompletedDate
            End Get
            Set(ByVal value As Date)
                Me._CompletedDate = value

            End Set
        End Property
        <System.Runtime.Serialization.DataMember()>
        Public Property CoverageTypeID() As Integer
            Get
                Return Me._CoverageTypeID
            End Get
            Set(ByVal value As Integer)
                Me._CoverageTypeID = value

            End Set
        End Property
        <System.Runtime.Serialization.DataMember()>
        Public Property DateChanged() As Date
            Get
                Return Me._DateChanged
            End Get
            Set(ByVal value As Date)
                Me._DateChanged = value

            End Set
        End Property
        <System.Runtime.Serialization.DataMember()>
        Public Property EstimatedClosingDate() As Date
            Get
                Return Me._EstimatedClosingDate
            End Get
            Set(ByVal value As Date)
                Me._EstimatedClosingDate = value

            End Set
        End Property
        <System.Runtime.Serialization.DataMember()>
        Public Property FileNumber() As String
            Get
                Return Me._FileNumber
            End Get
            Set(ByVal value As String)
                Me._FileNumber = value

            End Set
        End Property
        <System.Runtime.Serialization.DataMember()>
        Public Property FilterProperties() As String()
            Get
                Return Me._FilterProperties
            End Get
            Set(ByVal value As String())
                Me._FilterProperties = value

            End Set
        End Property
        <System.Runtime.Serialization.DataMember()>
        Public Property GUID() As System.Guid
            Get
                Return Me._GUID
            End Get
            Set(ByVal value As System.Guid)
                Me._GUID = value

            End Set
        End Property
        <System.Runtime.Serialization.DataMember()>
        Public Property ID() As Integer
            Get
                Return Me._ID
            End Get
            Set(ByVal value As Integer)
                Me._ID = value

            End Set
        End Property
        <System.Runtime.Serialization.DataMember()>
        Public Property InsuredAddress1() As String
            Get
                Return Me._InsuredAddress1
            End Get
            Set(ByVal value As String)
                Me._InsuredAddress1 = value

            End Set
        End Property
        <System.Runtime.Serialization.DataMember()>
        Public Property InsuredAddress2() As String
            Get
                Return Me._InsuredAddress2
            End Get
            Set(ByVal value As String)
                Me._InsuredAddress2 = value

            End Set
        End Property
        <System.Runtime.Serialization.DataMember()>
        Public Property InsuredCity() As String
            Get
                Return Me._InsuredCity
            End Get
            Set(ByVal value As String)
                Me._InsuredCity = value

            End Set
        End Property
        <System.Runtime.Serialization.DataMember()>
        Public Property InsuredName() As String
            Get
                Return Me._InsuredName
            End Get
            Set(ByVal value As String)
                Me._InsuredName = value

            End Set
        End Property
        <System.Runtime.Serialization.DataMember()>
        Public Property InsuredStateID() As Integer
            Get
                Return Me._InsuredStateID
            End Get
            Set(ByVal value As Integer)
                Me._InsuredStateID = value

            End Set
        End Property
        <System.Runtime.Serialization.DataMember()>
        Public Property InsuredZip() As String
            Get
                Return Me._InsuredZip
            End Get
            Set(ByVal value As String)
                Me._InsuredZip = value

            End Set
        End Property
        <System.Runtime.Serialization.DataMember()>
        Public Property IsActive() As Boolean
            Get
                Return Me._IsActive
            End Get
            Set(ByVal value As Boolean)
                Me._IsActive = value

            End Set
        End Property
        <System.Runtime.Serialization.DataMember()>
        Public Property OverrideStatusID() As Integer
            Get
                Return Me._OverrideStatusID
            End Get
            Set(ByVal value As Integer)
                Me._OverrideStatusID = value

            End Set
        End Property
        <System.Runtime.Serialization.DataMember()>
        Public Property PolicyDollarAmount() As Decimal
            Get
                Return Me._PolicyDollarAmount
            End Get
            Set(ByVal value As Decimal)
                Me._PolicyDollarAmount = value

            End Set
        End Property
        <System.Runtime.Serialization.DataMember()>
        Public Property PolicyNumber() As String
            Get
                Return Me._PolicyNumber
            End Get
            Set(ByVal value As String)
                Me._PolicyNumber = value

            End Set
        End Property
        <System.Runtime.Serialization.DataMember()>
        Public Property PolicyTypeID() As Integer
            Get
                Return Me._PolicyTypeID
            End Get
            Set(ByVal value As Integer)
                Me._PolicyTypeID = value

            End Set
        End Property
        ''' <summary>
        ''' PrepExpressFileName sorts between PolicyTypeID and PropertyAddress1: 'o' after 'P'
        ''' precedes 'r', and after 'Pr', 'e' precedes 'o'.
        ''' </summary>
        <System.Runtime.Serialization.DataMember()>
        Public Property PrepExpressFileName() As String
            Get
                Return Me._PrepExpressFileName
            End Get
            Set(ByVal value As String)
                Me._PrepExpressFileName = value

            End Set
        End Property
        <System.Runtime.Serialization.DataMember()>
        Public Property PropertyAddress1() As String
            Get
                Return Me._PropertyAddress1
            End Get
            Set(ByVal value As String)
                Me._PropertyAddress1 = value

            End Set
        End Property
        <System.Runtime.Serialization.DataMember()>
        Public Property PropertyAddress2() As String
            Get
                Return Me._PropertyAddress2
            End Get
            Set(ByVal value As String)
                Me._PropertyAddress2 = value

            End Set
        End Property
        <System.Runtime.Serialization.DataMember()>
        Public Property PropertyCity() As String
            Get
                Return Me._PropertyCity
            End Get
            Set(ByVal value As String)
                Me._PropertyCity = value

            End Set
        End Property
        <System.Runtime.Serialization.DataMember()>
        Public Property PropertyStateID() As Integer
            Get
                Return Me._PropertyStateID
            End Get
            Set(ByVal value As Integer)
                Me._PropertyStateID = value

            End Set
        End Property
        <System.Runtime.Serialization.DataMember()>
        Public Property PropertyTypeID() As Integer
            Get
                Return Me._PropertyTypeID
            End Get
            Set(ByVal value As Integer)
                Me._PropertyTypeID = value

            End Set
        End Property
        <System.Runtime.Serialization.DataMember()>
        Public Property PropertyZip() As String
            Get
                Return Me._PropertyZip
            End Get
            Set(ByVal value As String)
                Me._PropertyZip = value

            End Set
        End Property
        <System.Runtime.Serialization.DataMember()>
        Public Property RejectedReasonID() As Integer
            Get
                Return Me._RejectedReasonID
            End Get
            Set(ByVal value As Integer)
                Me._RejectedReasonID = value

            End Set
        End Property
        ''' <summary>
        ''' RequestedDate follows RejectedReasonID since 'j' sorts before 'q', and precedes
        ''' RequestorLogon since after 'Request', 'e' sorts before 'o'.
        ''' </summary>
        <System.Runtime.Serialization.DataMember()>
        Public Property RequestedDate() As Date
            Get
                Return Me._RequestedDate
            End Get
            Set(ByVal value As Date)
                Me._RequestedDate = value

            End Set
        End Property
        <System.Runtime.Serialization.DataMember()>
        Public Property RequestorLogon() As String
            Get
                Return Me._RequestorLogon
            End Get
            Set(ByVal value As String)
                Me._RequestorLogon = value

            End Set
        End Property
        <System.Runtime.Serialization.DataMember()>
        Public Property RequestorName() As String
            Get
                Return Me._RequestorName
            End Get
            Set(ByVal value As String)
                Me._RequestorName = value

            End Set
        End Property
        <System.Runtime.Serialization.DataMember()>
        Public Property SourceID() As Integer
            Get
                Return Me._SourceID
            End Get
            Set(ByVal value As Integer)
                Me._SourceID = value

            End Set
        End Property
        <System.Runtime.Serialization.DataMember()>
        Public Property StatusID() As Integer
            Get
                Return Me._StatusID
            End Get
            Set(ByVal value As Integer)
                Me._StatusID = value

            End Set
        End Property
        <System.Runtime.Serialization.DataMember()>
        Public Property UpdateProperties() As String()
            Get
                Return Me._UpdateProperties
            End Get
            Set(ByVal value As String())
                Me._UpdateProperties = value

            End Set
        End Property
        ''' <summary>
        ''' VoidComment and VoidReasonID come last by name; a new member lands in the wire order by
        ''' its name, not at the end of the class.
        ''' </summary>
        <System.Runtime.Serialization.DataMember()>
        Public Property VoidComment() As String
            Get
                Return Me._VoidComment
            End Get
            Set(ByVal value As String)
                Me._VoidComment = value

            End Set
        End Property
        <System.Runtime.Serialization.DataMember()>
        Public Property VoidReasonID() As Integer
            Get
                Return Me._VoidReasonID
            End Get
            Set(ByVal value As Integer)
                Me._VoidReasonID = value

            End Set
        End Property
    End Class

    ''' <summary>
    ''' Middle of the envelope chain, adding response fields and a user id to EnvelopeBase. A
    ''' DataContractSerializer writes EnvelopeBase's three members first, then ResponseText,
    ''' ResponseValue, UserId, since 'R' &lt; 'U' and 'T' &lt; 'V'.
    ''' </summary>
    <System.Runtime.Serialization.DataContract()>
    Public Class RequestEnvelopeBase
        Inherits EnvelopeBase
        Private _ResponseText As String
        ''' <summary>
        ''' ResponseValue is Integer and starts at 0, so an envelope where it is never set cannot be
        ''' told apart from one that carries 0.
        ''' </summary>
        Private _ResponseValue As Integer
        ''' <summary>
        ''' UserId is a String, unlike the Integer ids elsewhere, so it can be Nothing and then goes
        ''' out as null.
        ''' </summary>
        Private _UserId As String
        <System.Runtime.Serialization.DataMember()>
        Public Property ResponseText() As String
            Get
                Return Me._ResponseText
            End Get
            Set(ByVal value As String)
                Me._ResponseText = value

            End Set
        End Property
        <System.Runtime.Serialization.DataMember()>
        Public Property ResponseValue() As Integer
            Get
                Return Me._ResponseValue
            End Get
            Set(ByVal value As Integer)
                Me._ResponseValue = value

            End Set
        End Property
        <System.Runtime.Serialization.DataMember()>
        Public Property UserId() As String
            Get
                Return Me._UserId
            End Get
            Set(ByVal value As String)
                Me._UserId = value

            End Set
        End Property
    End Class

    ''' <summary>
    ''' Envelope for ICL data. It derives from ICLEnvelopeBase, not RequestEnvelopeBase, so it does
    ''' not carry ResponseText, ResponseValue or UserId from this chain.
    ''' </summary>
    <System.Runtime.Serialization.DataContract()>
    Public Class ICLEnvelope
        Inherits ICLEnvelopeBase
        ''' <summary>
        ''' ICLDocuments sorts before ICLs because after the shared 'ICL', 'D' (0x44) sorts before
        ''' 's' (0x73), so documents are written first, matching the declaration order.
        ''' </summary>
        Private _ICLDocuments As ICLDocumentDto()
        ''' <summary>
        ''' Both arrays are Nothing until assigned and then go out as null; assigning an empty array
        ''' sends an empty list instead.
        ''' </summary>
        Private _ICLs As ICLDto()
        <System.Runtime.Serialization.DataMember()>
        Public Property ICLDocuments() As ICLDocumentDto()
            Get
                Return Me._ICLDocuments
            End Get
            Set(ByVal value As ICLDocumentDto())
                Me._ICLDocuments = value

            End Set
        End Property
        ''' <summary>
        ''' ICLs holds ICLDto records whose unset Date members go out as DateTime.MinValue and unset
        ''' Integer ids as 0.
        ''' </summary>
        <System.Runtime.Serialization.DataMember()>
        Public Property ICLs() As ICLDto()
            Get
                Return Me._ICLs
            End Get
            Set(ByVal value As ICLDto())
                Me._ICLs = value

            End Set
        End Property
    End Class

    Partial Public Class ICLDocumentDto
    End Class

End Class
