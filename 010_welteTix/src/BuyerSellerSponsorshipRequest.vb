''' <summary>
''' Wraps a ccLink.BSINFO file with client and master IDs and a buyer count.
''' </summary>
Public Class BuyerSellerSponsorshipRequest
    Public Property FileClientID As Integer = 0
    Public Property ccMasterID As Long = 0
    Public Property file As ccLink.BSINFO
    Public Property buyerCount As Integer = 0
End Class
