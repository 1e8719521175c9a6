''' <summary>
''' Holds one wire entry as plain properties: numbers, payee, status and spare text as strings, the
''' dated value as a string, the amount as Double, and account and statement day, month and year as
''' Long.
''' </summary>
Public Class EscrowWires
    Public Property sWireNumber As String
    Public Property sWIREFILENO As String
    Public Property dWIREDATED As String
    Public Property sWIREPAYEE As String
    Public Property cWireAmount As Double
    Public Property nWIREACCTMO As Long
    Public Property nWIREACCTYR As Long
    Public Property nWIRESTMTMO As Long
    Public Property nWIRESTMTYR As Long
    Public Property sWIRESTATUS As String
    Public Property sWIRECNTLNO As String
    Public Property nWIREACCTDA As Long
    Public Property nWIRESTMTDA As Long
    Public Property sWIRESPARE As String
End Class
