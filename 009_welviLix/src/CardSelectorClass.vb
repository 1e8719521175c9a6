''' <summary>
''' Holds one card's contact details as six plain text properties, each reading and writing its own
''' private field, and starts every one as an empty string so a newly made instance has no Nothing
''' values.
''' </summary>
Public Class CardSelectorClass

#Region "PROPERTIES"
    Public Property CardAddress As String
        Get
            Return _CardAddress
        End Get
        Set(ByVal value As String)
            _CardAddress = value
        End Set
    End Property
    Dim _CardAddress As String

    ''' <summary>
    ''' City, state and zip share one string, so any split or formatting of those parts is left to
    ''' the caller.
    ''' </summary>
    Public Property CardCityStateZip As String
        Get
            Return _CardCityStateZip
        End Get
        Set(ByVal value As String)
            _CardCityStateZip = value
        End Set
    End Property
    Dim _CardCityStateZip As String

    Public Property CardCode As String
        Get
            Return _CardCode
        End Get
        Set(ByVal value As String)
            _CardCode = value
        End Set
    End Property
    Dim _CardCode As String

    Public Property CardFax As String
        Get
            Return _CardFax
        End Get
        Set(ByVal value As String)
            _CardFax = value
        End Set
    End Property
    Dim _CardFax As String

    Public Property CardName As String
        Get
            Return _CardName
        End Get
        Set(ByVal value As String)
            _CardName = value
        End Set
    End Property
    Dim _CardName As String

    Public Property CardPhone As String
        Get
            Return _CardPhone
        End Get
        Set(ByVal value As String)
            _CardPhone = value
        End Set
    End Property
    Dim _CardPhone As String
#End Region

#Region "CONSTRUCTOR"
    ''' <summary>
    ''' A new instance can be read without Nothing checks, but a later set can still store Nothing,
    ''' since no setter checks its value.
    ''' </summary>
    Public Sub New()
        CardAddress = String.Empty
        CardCityStateZip = String.Empty
        CardCode = String.Empty
        CardFax = String.Empty
        CardName = String.Empty
        CardPhone = String.Empty
    End Sub
#End Region

End Class
