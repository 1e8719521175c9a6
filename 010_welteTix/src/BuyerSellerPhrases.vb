''' <summary>
''' Plain holder of buyer and seller name strings, each side kept in three separate forms.
''' </summary>
Public Class BuyerSellerPhrases
    Public Property buyerNames As String
    Public Property buyerNamesAttach As String
    Public Property buyerNamesJoined As String
    Public Property sellerNames As String
    Public Property sellerNamesAttach As String
    Public Property sellerNamesJoined As String
End Class
