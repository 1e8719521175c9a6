''' <summary>
''' Holds one order's account, remittance, invoice, check and comment fields, all as strings,
''' amounts and date included.
''' </summary>
Public Class Order
    Public Property AccountNo As String
    Public Property State As String
    Public Property orderNumber As String
    Public Property RemitAmount As String
    Public Property InvoiceDate As String
    Public Property CheckNumber As String
    Public Property CheckAmount As String
    Public Property Comments As String
End Class
