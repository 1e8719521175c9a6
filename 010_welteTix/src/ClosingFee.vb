''' <summary>
''' Holds one named closing fee's buyer and seller amounts and percentages as Single values.
''' </summary>
Public Class ClosingFee
    Public Property Name As String
    Public Property Description As String
    Public Property BuyerAmount As Single
    Public Property SellerAmount As Single
    Public Property BuyerPercent As Single
    Public Property SellerPercent As Single
End Class
