' Plain data holders for policy remittance work, with no logic beyond assigning values. One type
' gathers a file's client, policy, premium, remittance and attached-document details. Another
' describes an endorsement form with its flags and amounts. A third is a serializable record of a
' remittance order. The file-level type reaches endorsements through its Endorsements list, and
' nothing keeps its totals consistent with the per-policy amounts.
Imports System.Runtime.Serialization

''' <summary>
''' No constructor creates the list or attachment properties, so they stay Nothing until a caller
''' assigns them, and a caller must assign them before adding items.
''' </summary>
Public Class TheFundRemittanceFile
    Public Property ClientNo As String
    Public Property ClientID As Integer
    Public Property emailID As String
    Public Property FileNo As String
    Public Property ccMasterID As Long
    Public Property TotalRemitAmount As Decimal
    Public Property NetAmount As Decimal
    Public Property loanPolicyDocument As String
    Public Property ownerPolicyDocument As String
    Public Property LoanDocName As String
    Public Property ownerDocName As String
    Public Property loanDocPages As Integer
    Public Property ownerDocPages As Integer
    Public Property priorPolicyUsedAmount As Decimal
    Public Property priorPolicyUnderwriterName As String
    Public Property priorPolicyDate As String
    Public Property priorPolicyPrefix As String
    Public Property priorPolicySerialNumber As String
    Public Property priorPolicyExposureAmount As Decimal
    Public Property priorPolicyDocName As String
    Public Property priorPolicyImagePages As String
    Public Property priorPolicyDocType As String
    ''' <summary>
    ''' Nullable, so an unknown original effective date stays Nothing, unlike policyEffDate, which
    ''' is DateTime.MinValue when unset.
    ''' </summary>
    Public Property OrigEffDate As DateTime?
    Public Property OrigPolicyType As String
    Public Property OrigPolNumber As String
    Public Property OrigUnpaidBalance As String
    Public Property OrigUnderwriter As String
    Public Property Endorsements As List(Of ValidEndorsement)
    Public Property priorPolicyDocument As Attachments
    Public Property LoanpolicyDocs As List(Of AttachDocuments)
    Public Property OwnerpolicyDocs As List(Of AttachDocuments)
    Public Property ratingDoc As List(Of AttachDocuments)
    Public Property loanRemitAmount As Decimal
    Public Property ownerRemitAmount As Decimal
    Public Property loanPremium As Decimal
    Public Property ownerPremium As Decimal
    Public Property totalPremium As Decimal
    Public Property policyEffDate As Date

End Class
Public Class ValidEndorsement
    Public Property Form_type As String
    Public Property Form_Desc As String
    Public Property Opm_Ind As Boolean
    Public Property Mort_Ind As Boolean
    Public Property IMAGE_IND As Boolean
    Public Property policyCD As String
    ''' <summary>
    ''' Nullable, so a missing premium or remittance can be told apart from a zero amount.
    ''' </summary>
    Public Property Premium As Decimal?
    Public Property Remittance As Decimal?
    Public Property documents As List(Of Attachments)
    Public Property documentName As String

    ''' <summary>
    ''' This is the only constructor, so every instance needs the form type, description and three
    ''' flags. policyCD, the amounts, documents and documentName stay at their defaults until they
    ''' are set afterwards.
    ''' </summary>
    Public Sub New(formType As String, formDesc As String, opm As Boolean, mort As Boolean, imageInd As Boolean)
        Me.Form_type = formType
        Me.Form_Desc = formDesc
        Me.Mort_Ind = mort
        Me.Opm_Ind = opm
        Me.IMAGE_IND = imageInd
    End Sub


End Class
''' <summary>
''' With DataContract on the class, DataContractSerializer writes only members marked DataMember,
''' which here is all thirteen properties.
''' </summary>
<DataContract()>
Public Class tblRemittanceOrder
    <DataMember()> Public Property ID As Integer
    <DataMember()> Public Property lkpPartnerID As Integer
    <DataMember()> Public Property ccMasterID As Long
    <DataMember()> Public Property ClientID As Integer
    <DataMember()> Public Property OrderNumber As String
    ''' <summary>
    ''' Nullable, so an absent amount serializes as nil instead of zero.
    ''' </summary>
    <DataMember()> Public Property RemitAmount As Decimal?
    <DataMember()> Public Property AccountNumber As String
    <DataMember()> Public Property CreatedDateTime As Date
    <DataMember()> Public Property CreatedBy As String
    <DataMember()> Public Property PolicyDocs As String
    <DataMember()> Public Property NetAmount As Decimal?
    <DataMember()> Public Property RemitResponse As String
    <DataMember()> Public Property PaymentID As String
End Class
