' Defines plain data holders nested in the GarbeTix form: a document record, a wide ICL record, a
' name/value pair carrying error state, two response records, a jacket name and id pair, and a
' private trio of strings. Types marked DataContract use DataContractSerializer's opt-in rule, so
' only their DataMember properties are written or read. None of the types holds logic or shared
' state, and each instance carries just its own values. Value-type members fall back to their
' defaults (0, False, Guid.Empty, Date.MinValue) when not assigned.
Imports System.Runtime.Serialization

Imports EASendMail

Imports CefSharp

Partial Public Class GarbeTix
	Inherits Telerik.WinControls.UI.RadForm

	Partial Public Class ICLDocumentDto

		''' <summary>
		''' Each property in this class returns or stores its underscore-named field with no checks,
		''' so Nothing, empty strings and any number pass through unchanged.
		''' </summary>
		<DataMember>
		Public Property AgentBranch As String
			Get
				Return _AgentBranch
			End Get
			Set(value As String)
				_AgentBranch = value
			End Set
		End Property

		<DataMember>
		Public Property AgentNumber As String
			Get
				Return _AgentNumber
			End Get
			Set(value As String)
				_AgentNumber = value
			End Set
		End Property

		<DataMember>
		Public Property Document As String
			Get
				Return _Document
			End Get
			Set(value As String)
				_Document = value
			End Set
		End Property

		<DataMember>
		Public Property DocumentName As String
			Get
				Return _DocumentName
			End Get
			Set(value As String)
				_DocumentName = value
			End Set
		End Property

		''' <summary>
		''' The array is stored by reference, so a caller that later changes the array it assigned
		''' also changes what this object holds; Nothing is kept as is.
		''' </summary>
		<DataMember>
		Public Property FilterProperties As String()
			Get
				Return _FilterProperties
			End Get
			Set(value As String())
				_FilterProperties = value
			End Set
		End Property

		''' <summary>
		''' An unset Guid stays Guid.Empty, and nothing here tells that apart from an empty value
		''' set on purpose.
		''' </summary>
		<DataMember>
		Public Property Guid As System.Guid
			Get
				Return _Guid
			End Get
			Set(value As System.Guid)
				_Guid = value
			End Set
		End Property

		<DataMember>
		Public Property ICLId As Integer
			Get
				Return _ICLId
			End Get
			Set(value As Integer)
				_ICLId = value
			End Set
		End Property

		<DataMember>
		Public Property ICLNumber As String
			Get
				Return _ICLNumber
			End Get
			Set(value As String)
				_ICLNumber = value
			End Set
		End Property

		<DataMember>
		Public Property Id As Integer
			Get
				Return _Id
			End Get
			Set(value As Integer)
				_Id = value
			End Set
		End Property

		<DataMember>
		Public Property UpdateProperties As String()
			Get
				Return _UpdateProperties
			End Get
			Set(value As String())
				_UpdateProperties = value
			End Set
		End Property

	End Class

	''' <summary>
	''' The auto-implemented properties here do no validation, so whether a member is required, and
	''' what range it may take, is decided by the code that fills or reads instances, not by this
	''' class.
	''' </summary>
	<DataContract()>
	Public Class ICLDto

		<DataMember>
		Public Property AgentBranch As String

		<DataMember>
		Public Property AgentNumber As String

		<DataMember>
		Public Property Attention As String

		''' <summary>
		''' An unset array property is Nothing rather than an empty array, so readers must check for
		''' Nothing before looping over it.
		''' </summary>
		<DataMember>
		Public Property AuthorizedAttorneys As Integer()

		<DataMember>
		Public Property BorrowerAddress1 As String

		<DataMember>
		Public Property BorrowerAddress2 As String

		<DataMember>
		Public Property BorrowerCity As String

		<DataMember>
		Public Property BorrowerName As String

		<DataMember>
		Public Property BorrowerStateId As Integer

		<DataMember>
		Public Property BorrowerZipCode As String

		<DataMember>
		Public Property ChangedByLogon As String

		<DataMember>
		Public Property ChangedByName As String

		''' <summary>
		''' Date members left unset hold Date.MinValue, and that value is serialized as is rather
		''' than being omitted.
		''' </summary>
		<DataMember>
		Public Property ClosingDate As Date

		<DataMember>
		Public Property CommitmentReference As String

		<DataMember>
		Public Property DateChanged As Date

		<DataMember>
		Public Property DisbursementAgent As String

		<DataMember>
		Public Property FileNumber As String

		<DataMember>
		Public Property FilterProperties As String()

		<DataMember>
		Public Property FormatId As Integer

		<DataMember>
		Public Property Guid As System.Guid

		<DataMember>
		Public Property ICLNumber As String

		<DataMember>
		Public Property Id As Integer

		<DataMember>
		Public Property IsActive As Boolean

		<DataMember>
		Public Property IsCurrent As Boolean

		<DataMember>
		Public Property LenderAddress1 As String

		<DataMember>
		Public Property LenderAddress2 As String

		<DataMember>
		Public Property LenderCity As String

		<DataMember>
		Public Property LenderId As Integer

		<DataMember>
		Public Property LenderName As String

		<DataMember>
		Public Property LenderStateId As Integer

		<DataMember>
		Public Property LenderZipCode As String

		''' <summary>
		''' Decimal keeps exact base-10 amounts, so a value such as 250000.10 round-trips without
		''' binary rounding.
		''' </summary>
		<DataMember>
		Public Property LoanAmount As Decimal

		<DataMember>
		Public Property LoanNumber As String

		<DataMember>
		Public Property PrepExpressFileName As String

		<DataMember>
		Public Property PropertyAddress1 As String

		<DataMember>
		Public Property PropertyCity As String

		<DataMember>
		Public Property PropertyStateId As Integer

		<DataMember>
		Public Property PropertyZipCode As String

		<DataMember>
		Public Property RejectedReasonId As Integer

		<DataMember>
		Public Property RequestTypeId As Integer

		<DataMember>
		Public Property RequestedDate As Date

		<DataMember>
		Public Property RequestorLogon As String

		<DataMember>
		Public Property RequestorName As String

		''' <summary>
		''' Integer id members are 0 when unset, and nothing in this class distinguishes that from a
		''' real id of 0.
		''' </summary>
		<DataMember>
		Public Property RevisedToICLId As Integer

		<DataMember>
		Public Property SellerName As String

		<DataMember>
		Public Property SourceId As Integer

		<DataMember>
		Public Property StatusId As Integer

		<DataMember>
		Public Property SuccessorLanguage As String

		<DataMember>
		Public Property UpdateProperties As String()

	End Class

	''' <summary>
	''' HasErrors and Errors are independent properties, so setting the Errors text does not set the
	''' flag, and the reverse is also true.
	''' </summary>
	<DataContract()>
	Public Class NVPair

		<DataMember>
		Public Property Name As String

		<DataMember>
		Public Property Value As String

		<DataMember>
		Public Property HasErrors As Boolean

		<DataMember>
		Public Property Errors As String

	End Class

	<DataContract()>
	Public Class CPLResponse

		<DataMember>
		Public Property Cplfile As String

		<DataMember>
		Public Property Cplcomplete As Boolean

		<DataMember>
		Public Property Cplresponsetext As String

		<DataMember>
		Public Property Cplftpresponse As String
	End Class

	''' <summary>
	''' Success is typed as String rather than Boolean, so readers compare its text instead of
	''' testing a flag.
	''' </summary>
	<DataContract()>
	Public Class EWOrderResponse

		<DataMember>
		Public Property Success As String

		<DataMember>
		Public Property OrderNumber As String

		<DataMember>
		Public Property Message As String

		<DataMember>
		Public Property ReturnedFile As String

	End Class

	''' <summary>
	''' Pairs a jacket's display name with its integer id; both are serialized.
	''' </summary>
	<DataContract()>
	Public Class CATICJacketTypesWithDetails

		<DataMember>
		Public Property JacketName As String

		<DataMember>
		Public Property JacketID As Integer

	End Class

	Partial Private Class LocalParametersAsString

		''' <summary>
		''' These properties have no DataMember and the class has no DataContract, so it is a plain
		''' private holder of three strings, reachable only inside GarbeTix.
		''' </summary>
		Public Property CCMasterID As String
		Public Property ClientID As String
		Public Property EmailAddress As String
	End Class

End Class
