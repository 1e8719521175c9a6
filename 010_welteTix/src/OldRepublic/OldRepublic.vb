' Declares the data contracts used to talk to the OldRepublic service: responses listing jacket
' and policy types, endorsements with their fees and taxes, a CPL document and issued jackets,
' plus the jacket request. Each response class adds its own lists to the shared Response base. The
' request and response types refer to one another, so endorsements, fees and policy types listed
' in one response can fill the fields of a jacket request.
Imports welteTix.OldRepublic
Imports IxmeFen
Imports CefSharp
Imports System.Web.Script.Serialization
Imports System.Windows.Forms

Namespace OldRepublic
    <Runtime.Serialization.DataContractAttribute>
    Public Class OldRepublicGetJacketTypesResponse
        Inherits Response
        <Runtime.Serialization.DataMemberAttribute>
        Public Property jacketTypesList() As List(Of wsPolicyType)
        <Runtime.Serialization.DataMemberAttribute>
        Public Property policyTypes() As List(Of String)
    End Class

    ''' <summary>
    ''' This class has no DataContract attribute, so the data contract serializer treats it as a
    ''' plain type: it serializes all its public properties and ignores the DataMember marks.
    ''' </summary>
    Public Class WSEndorsementType
        <Runtime.Serialization.DataMemberAttribute>
        Public Property endorsementCode() As String
        <Runtime.Serialization.DataMemberAttribute>
        Public Property agentDescription() As String
        <Runtime.Serialization.DataMemberAttribute>
        Public Property categoryID() As Integer
        <Runtime.Serialization.DataMemberAttribute>
        Public Property allowedOnPolicyTypes() As PolicyCategoryEnum
        <Runtime.Serialization.DataMemberAttribute>
        Public Property allowMultiple() As Boolean
        <Runtime.Serialization.DataMemberAttribute>
        Public Property netPremiumAmount() As Decimal
        <Runtime.Serialization.DataMemberAttribute>
        Public Property premiumAmount() As Decimal
    End Class

    <Runtime.Serialization.DataContractAttribute>
    Public Class OldRepublicEndorsementsResponse
        Inherits Response
        ''' <summary>
        ''' The fee and tax list sits beside the endorsement list, so one reply gives both the
        ''' endorsements that can be chosen and the charges that go with them.
        ''' </summary>
        <Runtime.Serialization.DataMemberAttribute>
        Public Property feesandtaxes() As List(Of wsFeesAndTaxes)
        <Runtime.Serialization.DataMemberAttribute>
        Public Property endorsements() As List(Of WSEndorsementType)
    End Class

    ''' <summary>
    ''' Holds an endorsement picked for a jacket request. It keeps the listed premium and a
    ''' separately held calculated premium side by side.
    ''' </summary>
    <Runtime.Serialization.DataContractAttribute>
    Public Class Endorsements
        <Runtime.Serialization.DataMemberAttribute>
        Public Property EndorsementCode() As String
        <Runtime.Serialization.DataMemberAttribute>
        Public Property PremiumAmount() As Decimal
        <Runtime.Serialization.DataMemberAttribute>
        Public Property PremiumAmountCalculated() As Decimal
        <Runtime.Serialization.DataMemberAttribute>
        Public Property NetPremiumAmount() As Decimal
        ''' <summary>
        ''' This property has no DataMember mark inside a DataContract class, so the data contract
        ''' serializer neither writes nor reads it.
        ''' </summary>
        Public Property agentDescription() As String
    End Class

    ''' <summary>
    ''' All members are public fields with no serialization attributes. The loan side and the owner
    ''' side each carry their own policy, endorsement list and fee list, so one request object can
    ''' describe both policies.
    ''' </summary>
    Public Class OldRepublicJacketRequest
        Public policyType As String
        Public loanPolicy As wsPolicyType
        Public ownerPolicy As wsPolicyType
        Public loanfeesandTaxes As List(Of wsFeesAndTaxes)
        Public loanEndos As List(Of Endorsements)
        Public ownerEndos As List(Of Endorsements)
        Public ownerfeesandTaxes As List(Of wsFeesAndTaxes)
        Public emailAddress As String
        Public fileNo As String
        Public ccMasterID As Int64
        Public ClientID As Integer
    End Class

    <Runtime.Serialization.DataContractAttribute>
    Public Class wsFeesAndTaxes
        <Runtime.Serialization.DataMemberAttribute>
        Public Property FeeID() As String
        <Runtime.Serialization.DataMemberAttribute>
        Public Property FeeName() As String
        <Runtime.Serialization.DataMemberAttribute>
        Public Property FeeType() As String
        <Runtime.Serialization.DataMemberAttribute>
        Public Property FeeStatus() As FeeStatusEnum
        <Runtime.Serialization.DataMemberAttribute>
        Public Property AllowedOnPolicyTypes() As FeePolicyCategoryEnum
        <Runtime.Serialization.DataMemberAttribute>
        Public Property FeeAmount() As Decimal
        <Runtime.Serialization.DataMemberAttribute>
        Public Property ApplyToEachPolicy() As Boolean
        <Runtime.Serialization.DataMemberAttribute>
        Public Property IsEditable() As Boolean
    End Class

    <Runtime.Serialization.DataContractAttribute>
    Public Class OldRepublicGetCPLResponse
        Inherits Response
        <Runtime.Serialization.DataMemberAttribute>
        Public Property cplDocumentName() As String
        ''' <summary>
        ''' Although the name says bytes, the value is declared as a String, so the document travels
        ''' as text in the contract.
        ''' </summary>
        <Runtime.Serialization.DataMemberAttribute>
        Public Property cplBytes() As String
        <Runtime.Serialization.DataMemberAttribute>
        Public Property cplPolicyNumber() As String
    End Class

    <Runtime.Serialization.DataContractAttribute>
    Public Class OldRepublicJacketResponse
        Inherits Response
        ''' <summary>
        ''' Holds one jacketsResp per returned policy, each with its number, type, document name and
        ''' document text.
        ''' </summary>
        <Runtime.Serialization.DataMemberAttribute>
        Public Property jackets() As List(Of jacketsResp)
    End Class

    <Runtime.Serialization.DataContractAttribute>
    Public Class jacketsResp
        <Runtime.Serialization.DataMemberAttribute>
        Public Property policynumber() As String
        <Runtime.Serialization.DataMemberAttribute>
        Public Property policytype() As PolicyTypeDescription
        <Runtime.Serialization.DataMemberAttribute>
        Public Property documentname() As String
        <Runtime.Serialization.DataMemberAttribute>
        Public Property docBase64() As String
        <Runtime.Serialization.DataMemberAttribute>
        Public Property policyPK() As Int64
        <Runtime.Serialization.DataMemberAttribute>
        Public Property productPrefix() As String
        <Runtime.Serialization.DataMemberAttribute>
        Public Property productSuffix() As String
    End Class
End Namespace
