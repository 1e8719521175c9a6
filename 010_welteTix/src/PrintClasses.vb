' Plain data holders for printing checks and recording proceeds, with no methods of their own.
' ChecksWorkUpFile gathers counts and check-number range fields alongside lists of ChecksWorkUp,
' Proceeds and ChargesToPrint records. PrintCheckOrHoldResponse carries Hold items and is marked
' for data-contract serialization, unlike the other classes.
Imports System.Runtime.Serialization
''' <summary>
''' Amount fields here are Strings, whereas Proceeds and ChargesToPrint use Decimal, so any
''' arithmetic on them needs a conversion first.
''' </summary>
Public Class ChecksWorkUp
    Public ChargeCode As String
    Public ChargeSubCodes As String
    Public ChargeGroups As String
    Public ChargeDescription As String
    Public ChxsPayee As String
    Public chksAddress1 As String
    Public chksAddress2 As String
    Public CityState As String
    Public PayeeOption As String
    Public chxsRemitAdvice As String
    Public chxsAmounts As String        'money
    Public chxsAmountOriginals As String        'money
    Public chxsPrintOptions As String
    Public chxsDisbursementFlags As String
    Public added As Boolean
End Class

''' <summary>
''' One income line; per the field notes, a description must accompany an income code, and amounts
''' are only applied when a code is supplied.
''' </summary>
Public Class Proceeds
    Public pcdsIncomeCodes As Long      ' optional but must be supplied if passing pcdsAmounts to be applied
    Public pcdsIncomeSubCodes As String ' optional
    Public pcdsIncomeGroups As Integer  ' optional
    Public pcdsIncomeDescriptions As String     ' required if pcdsIncomeCodes provided, ignored if charge code provided in file match
    Public pcdsPayors As String
    Public pcdsPaymentAdvices As String ' optional
    Public pcdsAmounts As Decimal
    Public pcdsAmountOriginals As Decimal
    Public pcdsPrintOptions As String   ' optional
    Public pcdsIncomeFlags As Integer
    Public pcdsLenderCredits As Integer
End Class

''' <summary>
''' One payee's check, with address, total amount and check number; the group fields hold its
''' grouped charges as strings.
''' </summary>
Public Class ChargesToPrint
    Public cksPayeesCode As Integer
    Public cksPayees As String
    Public cksAddr1s As String
    Public cksAddr2s As String
    Public cksCityStates As String
    Public cksAmounts As Decimal
    Public cksCheckNumbers As Long
    Public cksGroupChargeCounts As Integer
    Public cksGroupChargeCodes As String
    Public cksGroupChargeDescriptions As String
    Public cksGroupRemitAdvices As String
    Public cksGroupAmounts As String
    Public cksGroupAmountOriginals As String
End Class

''' <summary>
''' No constructor creates the list fields, so Checks, proceeds, chargestoPrint and
''' pcdsLenderCredits are Nothing until a caller assigns them.
''' </summary>
Public Class ChecksWorkUpFile
    Public chxsCount As Integer
    Public chxsPrintLater As Integer
    Public chxsHeldInEscrow As Integer
    Public chxsWithheldProceeds As Integer
    Public cksChargesToPrint As Integer
    Public cksFirstNumberPrinted As Long
    Public cksLastNumberPrinted As Long
    Public cksCheckNumberDelta As Long
    Public checkEscrowChecksPosted As String
    Public checkEscrowBankCode As String
    Public checkEscrowOperator As String
    Public checkEscrowDated As String
    Public Checks As List(Of ChecksWorkUp)
    Public pcdsCount As Integer
    Public pcdsDepositItemIndex As Integer
    Public pcdsDepositItemAmount As Decimal
    Public proceeds As List(Of Proceeds)
    Public chargestoPrint As List(Of ChargesToPrint)
    Public nEndorsementsType1 As Integer
    Public nEndorsementsType2 As Integer
    Public nEndorsementsType3 As Integer
    Public pcdsLenderCredits As List(Of Integer)
End Class
''' <summary>
''' DataContractSerializer writes only members marked DataMember, so ChecksorHolds is the member
''' this class adds to the serialized form.
''' </summary>
<DataContract>
Public Class PrintCheckOrHoldResponse
    Inherits Response
    <DataMember>
    Public ChecksorHolds As List(Of Hold)
End Class
''' <summary>
''' Every property is a DataMember, so all are serialized; Success and ErrMsg report the outcome for
''' each item separately.
''' </summary>
<DataContract>
Public Class Hold
    <DataMember>
    Public Property Selected As Boolean
    <DataMember>
    Public Property Id As Guid
    <DataMember>
    Public Property Payee As String
    <DataMember>
    Public Property Amount As Decimal
    <DataMember>
    Public Property Status As String
    <DataMember>
    Public Property documentID As Long
    <DataMember>
    Public Property fileName As String
    <DataMember>
    Public Property Success As Boolean
    <DataMember>
    Public Property ErrMsg As String

End Class
