' Holds one endorsement as sixteen text values, each kept in its own private field and returned
' exactly as it was last set. The first ten properties have the same names as those on Charge, but
' the two classes share no base type. Code that treats them alike must therefore copy each value
' across by hand. Nothing here computes an amount from the Based values; they are only carried.
Namespace QuataNor

''' <summary>
''' Serializable makes runtime serialization capture the private fields by name, so their names are
''' part of any persisted form.
''' </summary>
<Serializable>
Public Class Endorsement


#Region " Vars "


    ''' <summary>
    ''' Fields default to Nothing, so an unset property reads back as Nothing.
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
    Private _BasedOn As String
    Private _BasedPercent As String
    Private _BasedAmount As String
    Private _BasedMinimum As String
    Private _BasedMarkup As String
    Private _EndorsementType As String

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
    ''' Amount is plain text: setting "1,250.00" returns "1,250.00", commas included. Callers must
    ''' parse it with the culture the value was written in.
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

    ''' <summary>
    ''' BasedOn, BasedPercent, BasedAmount, BasedMinimum and BasedMarkup are separate strings. For
    ''' example, BasedPercent "10" with BasedAmount "500.00" leaves Amount untouched, because no
    ''' formula joins them in this class.
    ''' </summary>
    Public Property BasedOn As String
        Set(value As String)
            _BasedOn = value
        End Set
        Get
            Return _BasedOn
        End Get
    End Property

    Public Property BasedPercent As String
        Set(value As String)
            _BasedPercent = value
        End Set
        Get
            Return _BasedPercent
        End Get
    End Property

    Public Property BasedAmount As String
        Set(value As String)
            _BasedAmount = value
        End Set
        Get
            Return _BasedAmount
        End Get
    End Property

    Public Property BasedMinimum As String
        Set(value As String)
            _BasedMinimum = value
        End Set
        Get
            Return _BasedMinimum
        End Get
    End Property

    Public Property BasedMarkup As String
        Set(value As String)
            _BasedMarkup = value
        End Set
        Get
            Return _BasedMarkup
        End Get
    End Property

    ''' <summary>
    ''' EndorsementType accepts any string; no list of allowed values is checked.
    ''' </summary>
    Public Property EndorsementType As String
        Set(value As String)
            _EndorsementType = value
        End Set
        Get
            Return _EndorsementType
        End Get
    End Property

#End Region


End Class
End Namespace
