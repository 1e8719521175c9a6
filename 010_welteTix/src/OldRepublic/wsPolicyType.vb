' Defines data-only contracts for an OldRepublic exchange, with no logic of their own: a request
' carrying client identifiers, a list of ClosingAttorney entries and independent delivery and
' coverage flags; a response deriving from Response that returns branch offices, attorneys and
' NVPair letter types; and a policy type record holding a list of wsPolicyTypeEnd endorsement
' entries. Because each class has DataContract, only members marked DataMember are serialized. A
' member missing from incoming data keeps its default, so lists arrive as Nothing and numbers as
' zero.
Imports System.Runtime.Serialization
Namespace OldRepublic
<DataContract()> Public Class OldRepublicGetCPLRequest
    <DataMember()> Public Property emailAddress As String
    <DataMember()> Public Property ClientID As Int32
    <DataMember()> Public Property CCMasterID As Int64
    <DataMember()> Public Property cplType As String
    ''' <summary>
    ''' Uses the same ClosingAttorney type as the closingAttorneysList in
    ''' OldRepublicGetCPLBranchesResponse, so entries from that response fit this list without
    ''' conversion.
    ''' </summary>
    <DataMember()> Public Property closingAttorneyList As List(Of ClosingAttorney)
    <DataMember()> Public Property listedOptions As String
    <DataMember()> Public Property useCPLAddress As Boolean
    <DataMember()> Public Property branchName As String
    <DataMember()> Public Property branchID As String
    ''' <summary>
    ''' Each delivery flag is its own Boolean, so any combination can be set, including none at all,
    ''' because nothing in this class makes the caller choose one.
    ''' </summary>
    <DataMember()> Public Property DeliverToAgentViaFax As Boolean
    <DataMember()> Public Property DeliverToAgentViaEmail As Boolean
    <DataMember()> Public Property IncludeBranchOfficeOnThisLetter As Boolean
    <DataMember()> Public Property IncludeAllOfTheAgencyBranchOfficesOnThisLetter As Boolean
    <DataMember()> Public Property DeliverToClosingAttorneyViaFax As Boolean
    <DataMember()> Public Property DeliverToLenderViaFax As Boolean
    <DataMember()> Public Property DeliverToLenderViaEmail As Boolean
    <DataMember()> Public Property CoverBorrower As Boolean
    <DataMember()> Public Property CoverSeller As Boolean
    <DataMember()> Public Property CoverLender As Boolean
End Class
<DataContract()> Public Class ClosingAttorney
    <DataMember()> Public Property ID As Int32
    <DataMember()> Public Property Name As String
    <DataMember()> Public Property FaxNumber As String
End Class

<DataContract()> Public Class BranchOffice
    <DataMember()> Public Property ID As Int32
    <DataMember()> Public Property Name As String
End Class

<DataContract()> Public Class OldRepublicGetCPLBranchesResponse
    Inherits Response
    <DataMember()> Public Property cplBranchesList As List(Of BranchOffice)
    <DataMember()> Public Property closingAttorneysList As List(Of ClosingAttorney)
    <DataMember()> Public Property letterTypes As List(Of NVPair)
End Class
<DataContract()> Public Class wsPolicyTypeEnd
    <DataMember()> Public Property selectEnd As Boolean
    <DataMember()> Public Property filterDisplayEnd As Boolean
    ''' <summary>
    ''' Held as a String while wsPolicyType.PolicyPK is Int64, so matching an endorsement to its
    ''' policy needs a conversion.
    ''' </summary>
    <DataMember()> Public Property policyPK As String
    <DataMember()> Public Property endorsementCode As String
End Class
<DataContract()> Public Class wsPolicyType
    <DataMember()> Public Property TranCodeEndList As List(Of wsPolicyTypeEnd)
    ''' <summary>
    ''' FilterEndorsements and SelectEndorsements sit beside the filterDisplayEnd and selectEnd
    ''' flags on each entry of TranCodeEndList, and this class does not tie the two levels together.
    ''' </summary>
    <DataMember()> Public Property FilterEndorsements As Boolean
    <DataMember()> Public Property SelectEndorsements As Boolean
    <DataMember()> Public Property FormID As String
    <DataMember()> Public Property PolicyPK As Int64
    ''' <summary>
    ''' Int64 key that stays zero when the incoming data leaves it out.
    ''' </summary>
    <DataMember()> Public Property SimultaneousPolicyPK As Int64
    <DataMember()> Public Property [Description] As String  '[nvarchar](max) NULL,
    <DataMember()> Public Property TransCode As String '[nvarchar](max) NULL,
    <DataMember()> Public Property CategoryID As Int32  '[int] NULL,
    <DataMember()> Public Property CategoryDescription As String '[nvarchar](max) NULL,
    <DataMember()> Public Property PolicyType As PolicyTypeDescription  '[nvarchar](max) NULL,
    <DataMember()> Public Property DisplayLocation As DisplayPlace  '[nvarchar](max) NULL,
    <DataMember()> Public Property SimualOwnersCategoryID As String  '[nvarchar](max) NULL,
    <DataMember()> Public Property OwnersPolicyCanBeIssuedByItself As String  '[nvarchar](max) NULL,
    <DataMember()> Public Property AdditionalDiscount As Boolean  '[bit] NULL,
    <DataMember()> Public Property AdditionalDiscountFieldLabel As String '[nvarchar](max) NULL,
    <DataMember()> Public Property SecondLenders As Boolean  '[bit] NULL,
    <DataMember()> Public Property SecondLoanSametypeAsFirst As Boolean  '[bit] NULL,
    <DataMember()> Public Property Notes As String '[nvarchar](max) NULL,
    <DataMember()> Public Property TFreeCharges As Boolean
End Class
End Namespace
