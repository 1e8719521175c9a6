' Holds one application record as a flat set of settable properties, mostly plain strings, plus
' references to instances of other classes in this namespace for the parties involved. No member
' contains logic, so dates, amounts and rates are stored exactly as assigned, and any parsing or
' validation happens in the code that reads them.
Namespace QuataNor
''' <summary>
''' With runtime serialization the compiler-generated backing fields are what get written, so
''' renaming or retyping a property changes the stored shape and can stop instances serialized
''' earlier from loading.
''' </summary>
<Serializable()>
Public Class Application
    Public Property Client As String
    Public Property Title As String
    Public Property CompanyCode As String
    ''' <summary>
    ''' Amounts here and in PriorMortgageAmount and PriorInsuredAmount are strings, so empty or
    ''' non-numeric text is accepted and must be handled wherever they are converted.
    ''' </summary>
    Public Property SellingPrice As String
    Public Property OwnerInsurance As String
    Public Property CommitmentNumber As String
    ''' <summary>
    ''' Every date property is a string with no enforced format.
    ''' </summary>
    Public Property CoverDate As String
    Public Property Status As String
    Public Property ApplicationType As String
    Public Property TransactionType As String
    Public Property TitleVestedDescription As String
    Public Property LegalDescription As String
    Public Property UnderwriterID As String
    Public Property ApplicationDate As String
    Public Property ClosingDate As String
    Public Property State As String
    Public Property Buyers As String
    Public Property Owners As String
    Public Property ClosingComplete As String
    Public Property CommitIssueDate As String
    Public Property Comments As String
    Public Property CommitmentDueDate As String
    Public Property Condo As String
    Public Property DateCreatedOn As String
    Public Property DisbursementDate As String
    Public Property PriorMortgageAmount As String
    Public Property OwnerEnhanced As String
    Public Property OwnerPolicyDate As String
    Public Property OwnerPolicyNumber As String
    Public Property PolicyDate As String
    Public Property PremiumRate As String
    Public Property MortgageRate As String
    Public Property PriorInsuredAmount As String
    Public Property RateType As String
    Public Property SettlementLocation As String
    ''' <summary>
    ''' Searcher and Surveyor accept any object; when an instance is serialized, whatever is
    ''' assigned here must itself be serializable or serialization fails.
    ''' </summary>
    Public Property Searcher As Object
    Public Property Surveyor As Object
    Public Property TitleBillDate As String
    Public Property PriorConstructionLoan As String
    Public Property Production As String
    Public Property Production2 As String
    Public Property InterestType As String
    Public Property TridOwnerPremium As String
    Public Property TridLenderPremium As String
    ''' <summary>
    ''' Each party property stays Nothing until assigned, so readers must check before using its
    ''' members.
    ''' </summary>
    Public Property Applicant As Applicant
    Public Property AgentListing As AgentListing
    Public Property AgentOther As AgentOther
    Public Property AgentSelling As AgentSelling
    Public Property BuyerAttorney As BuyerAttorney
    Public Property LenderAttorney As LenderAttorney
    Public Property LoanOfficer As LoanOfficer
    Public Property MortgageBroker As MortgageBroker
    Public Property OtherParty As OtherParty
    Public Property OtherParty2 As OtherParty2
    Public Property OwnerAttorney As OwnerAttorney
    Public Property SettlementService As SettlementService
    Public Property AgencyName As String
    Public Property RecordingInstructions As String
    Public Property AuthorizedSignatory As String
    ''' <summary>
    ''' Nothing here checks that this text is valid Base64.
    ''' </summary>
    Public Property AuthorizedSignatoryBase64 As String
    Public Property StateOwnerRate As String
    Public Property StateUWRemitOwner As String
End Class
End Namespace
