''' <summary>
''' Holds an order submission outcome: result, errors, credential check and order ID.
''' </summary>
Public Class EPRSkylineSubmitOrderResponse
    Public Result As welteTix.Result

    Public errors As welteTix.Errors

    Public ErrorDescription As String

    Public credentialsValid As Boolean

    Public OrderID As String

End Class
