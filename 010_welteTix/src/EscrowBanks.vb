''' <summary>
''' Holds one bank's escrow account settings as plain properties with no behavior of its own. It
''' covers identity and address text, several dates stored as separate month, day and year Long
''' values, and balance and statement amounts as Double. It also carries BCI start and end column
''' pairs with a date format string, check stock, paper size, copies, stub and inventory options,
''' and positive-pay, audit-trail and statement-date flags. It ends with ABA number text and a
''' second-line setting with X, Y and angle values. Every member is an auto-property, so a new
''' instance starts with Nothing, zero or False until a caller fills it.
''' </summary>
Public Class EscrowBanks
    Public Property BankCode As String
    Public Property BankName As String
    Public Property BankAddr1 As String
    Public Property BankAddr2 As String
    Public Property BankCityST As String
    Public Property BankAcctNO As String
    Public Property BankPhone As String
    Public Property BankAcctMO As Long
    Public Property BankAcctDA As Long
    Public Property BankAcctYR As Long
    Public Property BankRecoMO As Long
    Public Property BankRecoDA As Long
    Public Property BankRecoYR As Long
    Public Property BankWIPDMO As Long
    Public Property BankWIPDDA As Long
    Public Property BankWIPDYR As Long
    Public Property BankPurgMO As Long
    Public Property BankPurgDA As Long
    Public Property BankPurgYR As Long
    Public Property BankAutoDT As Long
    Public Property BankBEGBAL As Double
    Public Property BankENDBAL As Double
    Public Property BankSTMBAL As Double
    Public Property BankADJTRN As Double
    Public Property BankSTMCRD As Double
    Public Property BankSTMCHG As Double
    Public Property BankVCHRNO As Long
    Public Property BCIACCTSTC As Long
    Public Property BCIACCTENC As Long
    Public Property BCICKNOSTC As Long
    Public Property BCICKNOENC As Long
    Public Property BCIDATESTC As Long
    Public Property BCIDATEENC As Long
    Public Property BCIDATEFMT As String
    Public Property BCIAMTSTC As Long
    Public Property BCIAMTENC As Long
    Public Property BankDTETYP As Long
    Public Property BankCKSTK As String
    Public Property BankCKPPOS As String
    Public Property BankPaperSize As Long
    Public Property BankAlternateCheckStub As Boolean
    Public Property CheckCopiesPrint As Integer
    Public Property CheckNumberInventory As Boolean
    Public Property CheckInventoryLowNumber As String
    Public Property CheckInventoryHiNumber As String
    Public Property BankUsePosPay As Boolean
    Public Property BankAuditTrails As Boolean
    Public Property BankMDYDatesWithMonthlyStatements As Boolean
    Public Property BankABANumber As String
    Public Property PRTSECLINE As Integer
    Public Property SECLINEX As Long
    Public Property SECLINEY As Long
    Public Property SECLINEANG As Integer
End Class
