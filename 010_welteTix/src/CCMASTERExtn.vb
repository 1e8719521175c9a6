''' <summary>
''' Adds to the inherited ccLink.CCMASTER type a nullable decimal, dLoanAmount, stored unchanged in
''' a private field and left as Nothing until assigned.
''' </summary>
Public Class CCMASTERExtn
    Inherits ccLink.CCMASTER

    Private _dLoanAmount As Nullable(Of Decimal)
    Public Property dLoanAmount() As Nullable(Of Decimal)
        Get
            Return _dLoanAmount
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            _dLoanAmount = value
        End Set

    End Property

End Class
