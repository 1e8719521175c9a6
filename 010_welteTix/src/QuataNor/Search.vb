' Holds one search order as nineteen text values, each kept in a private field and returned
' exactly as set. Ordered, DueDate, Completed and Cancelled are independent strings. The class
' therefore tracks no status and does not stop a search from being both completed and cancelled.
' No property is computed from another, and setters may be called in any order.
Namespace QuataNor

''' <summary>
''' Serializable lets runtime serializers write every private field by name, so those names must
''' stay stable for stored data to read back.
''' </summary>
<Serializable>
Public Class Search

#Region " Vars "


    ''' <summary>
    ''' Unset fields read back as Nothing, since none is initialized.
    ''' </summary>
    Private _ID As String
    Private _SearchType As String
    ''' <summary>
    ''' ID and SearchID are separate fields; setting one never fills the other.
    ''' </summary>
    Private _SearchID As String
    Private _SearchDescription As String
    Private _Ordered As String
    Private _DueDate As String
    Private _Completed As String
    Private _Cancelled As String
    Private _OrderedBy As String
    Private _Vendor As String
    Private _ReturnCode As String
    Private _Remarks As String
    Private _NameList As String
    Private _Contin As String
    Private _ExamResult As String
    Private _ExamResultDated As String
    Private _CorpName As String
    Private _CorpAddress As String
    Private _Type As String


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


    Public Property SearchType As String
        Set(value As String)
            _SearchType = value
        End Set
        Get
            Return _SearchType
        End Get
    End Property


    Public Property SearchID As String
        Set(value As String)
            _SearchID = value
        End Set
        Get
            Return _SearchID
        End Get
    End Property


    Public Property SearchDescription As String
        Set(value As String)
            _SearchDescription = value
        End Set
        Get
            Return _SearchDescription
        End Get
    End Property


    Public Property Ordered As String
        Set(value As String)
            _Ordered = value
        End Set
        Get
            Return _Ordered
        End Get
    End Property


    ''' <summary>
    ''' DueDate is text, so comparing two due dates as strings orders them by characters, not by
    ''' time; parse them first.
    ''' </summary>
    Public Property DueDate As String
        Set(value As String)
            _DueDate = value
        End Set
        Get
            Return _DueDate
        End Get
    End Property


    Public Property Completed As String
        Set(value As String)
            _Completed = value
        End Set
        Get
            Return _Completed
        End Get
    End Property

    ''' <summary>
    ''' Cancelled is independent of Completed; a caller that needs a single outcome must check both.
    ''' </summary>
    Public Property Cancelled As String
        Set(value As String)
            _Cancelled = value
        End Set
        Get
            Return _Cancelled
        End Get
    End Property


    Public Property OrderedBy As String
        Set(value As String)
            _OrderedBy = value
        End Set
        Get
            Return _OrderedBy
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


    Public Property ReturnCode As String
        Set(value As String)
            _ReturnCode = value
        End Set
        Get
            Return _ReturnCode
        End Get
    End Property


    Public Property Remarks As String
        Set(value As String)
            _Remarks = value
        End Set
        Get
            Return _Remarks
        End Get
    End Property


    ''' <summary>
    ''' NameList is a single string; any splitting into separate names is up to the reader.
    ''' </summary>
    Public Property NameList As String
        Set(value As String)
            _NameList = value
        End Set
        Get
            Return _NameList
        End Get
    End Property

    Public Property Contin As String
        Set(value As String)
            _Contin = value
        End Set
        Get
            Return _Contin
        End Get
    End Property


    ''' <summary>
    ''' ExamResult and ExamResultDated are set separately, so a result can exist with no date, and a
    ''' date with no result.
    ''' </summary>
    Public Property ExamResult As String
        Set(value As String)
            _ExamResult = value
        End Set
        Get
            Return _ExamResult
        End Get
    End Property


    Public Property ExamResultDated As String
        Set(value As String)
            _ExamResultDated = value
        End Set
        Get
            Return _ExamResultDated
        End Get
    End Property


    Public Property CorpName As String
        Set(value As String)
            _CorpName = value
        End Set
        Get
            Return _CorpName
        End Get
    End Property


    Public Property CorpAddress As String
        Set(value As String)
            _CorpAddress = value
        End Set
        Get
            Return _CorpAddress
        End Get
    End Property


   ''' <summary>
   ''' Type is distinct from SearchType; each holds its own value and neither is derived from the
   ''' other.
   ''' </summary>
   Public Property Type As String
        Set(value As String)
            _Type = value
        End Set
        Get
            Return _Type
        End Get
   End Property
#End Region

End Class
End Namespace
