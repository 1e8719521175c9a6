''' <summary>
''' Reports whether an order submission succeeded, with an error message that defaults to empty.
''' </summary>
Public Class AmTrustSubmitOrderResponse
    Public Property success As Boolean
    Public Property errorMessage As String = String.Empty
End Class
