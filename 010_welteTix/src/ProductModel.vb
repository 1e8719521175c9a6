''' <summary>
''' Plain product record with price, mandatory flag and notes, without data-contract attributes.
''' </summary>
Public Class ProductModel
    Public Property Id As String
    Public Property Name As String
    Public Property Price As Decimal
    Public Property IsMandatory As Boolean
    Public Property Notes As String
End Class
