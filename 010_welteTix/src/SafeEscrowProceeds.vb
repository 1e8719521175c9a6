' Defines data-contract rows for escrow proceeds and disbursements, plus a response wrapper that
' carries one list of each. Both row classes share CCMasterID, CheckorWire, [Group] and the
' ModifiedBy/ModifiedDate pair. Their amounts keep a current and an original value side by side.
' The classes hold no logic; serializers fill and read them through their DataMember properties.
Imports TXTextControl
Imports System.Runtime.Serialization
<DataContract>
Public Class tblSafeEscrowProceed
    <DataMember()>
    Public Property ID As Long
    <DataMember()>
    Public Property CCMasterID As Long
    <DataMember()>
    Public Property pcdsIncomeCodes As String
    <DataMember()>
    Public Property pcdsIncomeSubCodes As String
    <DataMember()>
    Public Property pcdsIncomeGroups As String
    <DataMember()>
    Public Property pcdsIncomeDescriptions As String
    <DataMember()>
    Public Property pcdsPayors As String
    <DataMember()>
    Public Property pcdsPaymentAdvices As String
    ''' <summary>
    ''' Nullable, so an absent amount stays Nothing instead of becoming 0; pcdsAmountOriginals and
    ''' the disbursement amounts use the same type.
    ''' </summary>
    <DataMember()>
    Public Property pcdsAmounts As Decimal?
    <DataMember()>
    Public Property pcdsAmountOriginals As Decimal?
    <DataMember()>
    Public Property pcdsIncomeFlags As Boolean?
    <DataMember()>
    Public Property CheckorWire As String
    ''' <summary>
    ''' Brackets are needed because Group is a Visual Basic keyword; the serialized member name is
    ''' still Group.
    ''' </summary>
    <DataMember()>
    Public Property [Group] As Boolean?
    <DataMember()>
    Public Property ModifiedBy As String
    <DataMember()>
    Public Property ModifiedDate As Date?
End Class
<DataContract>
Public Class tblSafeEscrowDisbursements
    <DataMember()>
    Public Property ID As Long
    <DataMember()>
    Public Property CCMasterID As Long
    <DataMember()>
    Public Property chargeCode As String
    <DataMember()>
    Public Property ChargeSubCodes As String
    <DataMember()>
    Public Property ChargeGroups As String
    <DataMember()>
    Public Property ChargeDescription As String
    <DataMember()>
    Public Property ChxsPayee As String
    <DataMember()>
    Public Property chxsAmounts As Decimal?
    <DataMember()>
    Public Property chxsAmountOriginals As Decimal?
    <DataMember()>
    Public Property CheckorWire As String
    <DataMember()>
    Public Property [Group] As Boolean?
    <DataMember()>
    Public Property ModifiedBy As String
    <DataMember()>
    Public Property ModifiedDate As Date?

End Class
<DataContract>
Public Class ProceedsDisbursementsresponse
    ''' <summary>
    ''' Either list may be Nothing after deserialization if the payload omits it, so callers must
    ''' check before iterating.
    ''' </summary>
    <DataMember>
    Public Property proceeds As List(Of tblSafeEscrowProceed)
    <DataMember>
    Public Property disbursements As List(Of tblSafeEscrowDisbursements)
End Class
