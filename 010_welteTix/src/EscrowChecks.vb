''' <summary>
''' Holds the fields of one check record as auto-implemented properties with no logic: number, date
''' as text, payee and three address lines, a Double amount, integer month, year and day pairs for
''' the account and statement periods, status, control, voucher, file and tin numbers, and a reason.
''' </summary>
Public Class EscrowChecks
    Public Property chxNumber() As String
    Public Property chxDated() As String
    Public Property chxPayee() As String
    Public Property chxAddr1() As String
    Public Property chxAddr2() As String
    Public Property chxCitySt() As String
    Public Property chxAmount() As Double
    Public Property chxAcctMo() As Integer
    Public Property chxAcctYr() As Integer
    Public Property chxStmtMo() As Integer
    Public Property chxStmtYr() As Integer
    Public Property chxStatus() As String
    Public Property chxControl() As String
    Public Property chxVchrNo() As String
    Public Property chxFileNo() As String
    Public Property chxTinNo() As String
    Public Property chxAcctDa() As Integer
    Public Property chxStmtDa() As Integer
    Public Property chxsReason() As String

End Class
