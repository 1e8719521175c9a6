''' <summary>
''' Holds four strings and one integer, each behind a read-write property that stores and returns
''' the value unchanged, with no checks or conversion.
''' </summary>
Public Class BSINFOSSN
    Private _BSFLAG As String
    ''' <summary>
    ''' Reads as 0 until set, because Integer fields default to zero, while the string fields read
    ''' as Nothing.
    ''' </summary>
    Private _BSORDER As Integer
    Private _BSNAME As String
    Private _TYPE As String
    Private _SSN As String

    Public Property BSFLAG As String
        Get
            Return _BSFLAG
        End Get
        Set(value As String)
            ' Any string is stored as given, including Nothing or empty text.
            _BSFLAG = value
        End Set
    End Property

    Public Property BSORDER As Integer
        Get
            Return _BSORDER
        End Get
        Set(value As Integer)
            _BSORDER = value
        End Set
    End Property

    Public Property BSNAME As String
        Get
            Return _BSNAME
        End Get
        Set(value As String)
            _BSNAME = value
        End Set
    End Property

    Public Property TYPE As String
        Get
            Return _TYPE
        End Get
        Set(value As String)
            _TYPE = value
        End Set
    End Property

    Public Property SSN As String
        Get
            Return _SSN
        End Get
        Set(value As String)
            _SSN = value
        End Set
    End Property

End Class
