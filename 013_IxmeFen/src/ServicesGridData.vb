''' <summary>
''' Holds one record of text fields, a Decimal amount, an upgrade flag and two integers, without
''' validation.
''' </summary>
Public Class ServicesGridData
    Public Property State As String
    Public Property Service As String
    Public Property Type As String
    Public Property ChargeCat As String
    Public Property Amount As Decimal
    Public Property Upgrade As Boolean
    Public Property ID As Integer
    Public Property group As Integer
End Class
