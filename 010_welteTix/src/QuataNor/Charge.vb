' Holds one charge line as sixteen text values, and does nothing beyond storing and returning
' them. Each property reads and writes its own private field directly. Nothing is parsed, trimmed,
' validated or derived, and no property depends on another, so callers may set them in any order.
' Amounts and percentages stay as text, so any arithmetic belongs to whoever reads them.
Namespace QuataNor

''' <summary>
''' Marking the class serializable lets runtime serializers copy it by its private fields. Renaming
''' a field such as _Amount therefore changes the stored form and can break reading data saved
''' earlier.
''' </summary>
<Serializable>
Public Class Charge

#Region " Vars "


    ''' <summary>
    ''' Every field starts as Nothing, so a property that was never set returns Nothing rather than
    ''' an empty string; readers must check for both.
    ''' </summary>
    Private _ID As String
    Private _Description As String
    Private _Amount As String
    Private _Category As String
    Private _BuyerAmount As String
    Private _SellerAmount As String
    Private _OtherAmount As String
    Private _HudLine As String
    Private _CDSection As String
    Private _Payee As String
    Private _PayeeAddress As String
    Private _RemitAmount As String
    Private _RemitPercent As String
    Private _RemitCode As String
    Private _TransferTax As String
    Private _UnderwriterCode As String

#End Region


#Region " Properties "

    Public Property ID As String
        Set(value As String)
            _ID = value
        End Set
        Get
            Return _ID
        End Get
    End Property

    Public Property Description As String
        Set(value As String)
            _Description = value
        End Set
        Get
            Return _Description
        End Get
    End Property

    ''' <summary>
    ''' Amount, BuyerAmount, SellerAmount and OtherAmount are independent. Setting Amount to
    ''' "300.00" and BuyerAmount to "200.00" leaves SellerAmount at Nothing, because no split or sum
    ''' is computed here.
    ''' </summary>
    Public Property Amount As String
        Set(value As String)
            _Amount = value
        End Set
        Get
            Return _Amount
        End Get
    End Property

    Public Property Category As String
        Set(value As String)
            _Category = value
        End Set
        Get
            Return _Category
        End Get
    End Property

    Public Property BuyerAmount As String
        Set(value As String)
            _BuyerAmount = value
        End Set
        Get
            Return _BuyerAmount
        End Get
    End Property

    Public Property SellerAmount As String
        Set(value As String)
            _SellerAmount = value
        End Set
        Get
            Return _SellerAmount
        End Get
    End Property

    Public Property OtherAmount As String
        Set(value As String)
            _OtherAmount = value
        End Set
        Get
            Return _OtherAmount
        End Get
    End Property

    Public Property HudLine As String
        Set(value As String)
            _HudLine = value
        End Set
        Get
            Return _HudLine
        End Get
    End Property

    Public Property CDSection As String
        Set(value As String)
            _CDSection = value
        End Set
        Get
            Return _CDSection
        End Get
    End Property

    Public Property Payee As String
        Set(value As String)
            _Payee = value
        End Set
        Get
            Return _Payee
        End Get
    End Property

    Public Property PayeeAddress As String
        Set(value As String)
            _PayeeAddress = value
        End Set
        Get
            Return _PayeeAddress
        End Get
    End Property

    ''' <summary>
    ''' RemitAmount and RemitPercent are stored side by side with no link between them. A percent of
    ''' "25" does not change RemitAmount; any derivation between them happens outside this class.
    ''' </summary>
    Public Property RemitAmount As String
        Set(value As String)
            _RemitAmount = value
        End Set
        Get
            Return _RemitAmount
        End Get
    End Property

    Public Property RemitPercent As String
        Set(value As String)
            _RemitPercent = value
        End Set
        Get
            Return _RemitPercent
        End Get
    End Property

    Public Property RemitCode As String
        Set(value As String)
            _RemitCode = value
        End Set
        Get
            Return _RemitCode
        End Get
    End Property

    Public Property TransferTax As String
        Set(value As String)
            _TransferTax = value
        End Set
        Get
            Return _TransferTax
        End Get
    End Property

    Public Property UnderwriterCode As String
        Set(value As String)
            _UnderwriterCode = value
        End Set
        Get
            Return _UnderwriterCode
        End Get
    End Property

#End Region


End Class
End Namespace
