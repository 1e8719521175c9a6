''' <summary>
''' Holds loan, price, lender, property and party data as read-write properties, each backed by one
''' private field; no values are checked or computed, so callers can fill and read them in any
''' order.
''' </summary>
Public Class OrderExpressUpdateDiff

    ''' <summary>
    ''' Decimal fields start at 0 until set, so an unset amount looks the same as a real zero.
    ''' </summary>
    Private _LoanAmount As Decimal
    Public Property LoanAmount() As Decimal
        Get
            Return _LoanAmount
        End Get
        Set(ByVal value As Decimal)
            _LoanAmount = value
        End Set
    End Property

    Private _PurchasePrice As Decimal
    Public Property PurchasePrice() As Decimal
        Get
            Return _PurchasePrice
        End Get
        Set(ByVal value As Decimal)
            _PurchasePrice = value
        End Set
    End Property

    ''' <summary>
    ''' String fields are Nothing, not an empty string, until they are assigned.
    ''' </summary>
    Private _LendName As String
    Public Property LendName() As String
        Get
            Return _LendName
        End Get
        Set(ByVal value As String)
            _LendName = value
        End Set
    End Property

    Private _LoanNumber As String
    Public Property LoanNumber() As String
        Get
            Return _LoanNumber
        End Get
        Set(ByVal value As String)
            _LoanNumber = value
        End Set
    End Property

    Private _prop As ccLink.PROPERTY
    Public Property prop() As ccLink.PROPERTY
        Get
            Return _prop
        End Get
        Set(ByVal value As ccLink.PROPERTY)
            _prop = value
        End Set
    End Property

    ''' <summary>
    ''' The array is stored and returned by reference, so element changes a caller makes show
    ''' through this object; it is Nothing until set.
    ''' </summary>
    Private _BuyerSeller() As ccLink.BSINFO
    Public Property BuyerSeller() As ccLink.BSINFO()
        Get
            Return _BuyerSeller
        End Get
        Set(ByVal value As ccLink.BSINFO())
            _BuyerSeller = value
        End Set
    End Property

    ''' <summary>
    ''' Like BuyerSeller, this array is shared by reference and is Nothing until set.
    ''' </summary>
    Private _bscorp() As ccLink.BSCORP
    Public Property bscorp() As ccLink.BSCORP()
        Get
            Return _bscorp
        End Get
        Set(ByVal value As ccLink.BSCORP())
            _bscorp = value
        End Set
    End Property

End Class
