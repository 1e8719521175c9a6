' Holds one note record as eight text values, each stored in its own private field and returned
' unchanged. The note text itself travels through the property gbt, which reads and writes _Note.
' LastModifiedOn and Urgent stay as text rather than a date or a flag.
Namespace QuataNor

<Serializable>
Public Class Note


#Region " Vars "


    Private _ID As String
    Private _Note As String
    Private _LastModifiedOn As String
    Private _LastModifiedBy As String
    Private _Urgent As String
    Private _Vendor As String
    Private _VendorOrderId As String
    Private _Direction As String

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

    ''' <summary>
    ''' Field-based serialization under the Serializable attribute records this value as _Note, not
    ''' gbt.
    ''' </summary>
    Public Property gbt As String
        Set(value As String)
            _Note = value
        End Set
        Get
            Return _Note
        End Get
    End Property

    Public Property LastModifiedOn As String
        Set(value As String)
            _LastModifiedOn = value
        End Set
        Get
            Return _LastModifiedOn
        End Get
    End Property

    Public Property LastModifiedBy As String
        Set(value As String)
            _LastModifiedBy = value
        End Set
        Get
            Return _LastModifiedBy
        End Get
    End Property

    Public Property Urgent As String
        Set(value As String)
            _Urgent = value
        End Set
        Get
            Return _Urgent
        End Get
    End Property

    Public Property Vendor As String
        Set(value As String)
            _Vendor = value
        End Set
        Get
            Return _Vendor
        End Get
    End Property

    Public Property VendorOrderId As String
        Set(value As String)
            ' VB names are case-insensitive, so _VendorOrderID here is the same field declared as
            ' _VendorOrderId.
            _VendorOrderID = value
        End Set
        Get
            Return _VendorOrderID
        End Get
    End Property

    Public Property Direction As String
        Set(value As String)
            _Direction = value
        End Set
        Get
            Return _Direction
        End Get
    End Property

#End Region

End Class
End Namespace
