' Defines contracts for TheFund branch, jacket and CPL exchanges: branch and address records, a
' response listing ExternalAddress and PolicyType entries, plain request classes for ordering a
' CPL or a policy jacket, and responses returning the ordered document. DisplayText and Branch are
' read-only and carry no DataMember attribute, so they are never serialized and are rebuilt from
' the serialized fields wherever they are read.
Imports System.Runtime.Serialization

Namespace TheFund
<DataContract()> Public Class ExternalBranch
    <DataMember()> Public Property Number As Int32
    <DataMember()> Public Property Status As String
    <DataMember()> Public Property Name As String
    <DataMember()> Public Property MailingAddress As Address
    <DataMember()> Public Property StreetAddress As Address
    Public ReadOnly Property DisplayText As String
        Get
            ' For Number 12 and Name "Main" this gives "12 - Main".
            Return $"{Number} - {Name}"
        End Get
    End Property
End Class
<DataContract()> Public Class Address
    <DataMember()> Public Property Address1 As String
    <DataMember()> Public Property Address2 As String
    <DataMember()> Public Property City As String
    <DataMember()> Public Property State As String
    <DataMember()> Public Property ZiopMajor As String
    <DataMember()> Public Property ZiopMinor As String
End Class
<DataContract()> Public Class TheFundJacketBranchesResponse
    Inherits Response

    <DataMember()> Public Property theFundJacketBranchAddressList As List(Of ExternalAddress)
    <DataMember()> Public Property theFundJacketPolicyTypesList As List(Of PolicyType)
End Class

<DataContract()> Public Class ExternalAddress
    <DataMember()> Public Property BranchNumber As Int32
    <DataMember()> Public Property Address As Address
    Public ReadOnly Property Branch As String
        Get
            Dim txt As String
            ' A BranchNumber of -1 shows only the street line, for example "100 Elm St", while 7
            ' gives "7-100 Elm St" with no spaces. Both branches throw NullReferenceException if
            ' Address is Nothing.
            If (Me.BranchNumber = -1) Then
                txt = Me.Address.Address1
            Else
                txt = BranchNumber & "-" & Me.Address.Address1
            End If
            Return txt
        End Get
    End Property
End Class

<DataContract()> Public Class PolicyType
    <DataMember()> Public Property Type As String
    <DataMember()> Public Property Description As String
End Class
''' <summary>
''' This class has no DataContract attribute, so its values travel in public fields rather than
''' DataMember properties. Under DataContractSerializer, every public field of such a type is
''' serialized by name.
''' </summary>
Public Class TheFundOrderCPLRequest
    Public emailAddress As String
    Public ClientID As Int32
    Public CCMasterID As Int64
    Public selectedCPLBranchOfficeValue As String
    Public selectedCPLBranchOfficeText As String
    Public propertyTransactionText As String
    Public lenderClauseValue As String
    Public lenderClauseText As String
    Public lenderOtherClauseText As String
    Public loanReferenceText As String
    Public inculdeAllLocations As Boolean
    Public otherCPLBranchOfficeValue As String
    Public otherCPLBranchOfficeText As String
End Class
Public Class TheFundOrderJacketRequest
    Public emailAddress As String
    Public ClientID As Int32
    Public CCMasterID As Int64
    Public policyJacketTypeDescription As String
    Public policyJacketTypeValue As String
    Public policyJacketNameOfInsured As String
    Public policyJacketExposureAmount As String
    Public selectedJacketBranchOfficeValue As String
End Class
<DataContract()> Public Class TheFundOrderJacketResponse
    Inherits Response
    <DataMember()> Public policyJacketNumber As String
    ''' <summary>
    ''' DataContractSerializer writes this byte array as base64 text in XML.
    ''' </summary>
    <DataMember()> Public policyJacketBytes As Byte()
    <DataMember()> Public policyJacketType As String
End Class
<DataContract()> Public Class TheFundOrderCPLResponse
    Inherits Response
    <DataMember()> Public cplNumber As String
    ''' <summary>
    ''' Held as a String, unlike the Byte() policyJacketBytes field in TheFundOrderJacketResponse.
    ''' </summary>
    <DataMember()> Public cplBytes As String
End Class
End Namespace
