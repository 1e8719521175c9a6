' Carries one exception or requirement entry as seventeen independent text values. Each property
' simply stores or returns its matching private field, so the object holds no rules about which
' combinations are valid and performs no conversion. Values such as DateAmend, Number and Omit all
' stay as text until a caller interprets them.
Namespace QuataNor

''' <summary>
''' The attribute lets runtime serializers write every private field, including _MP2, _MP3, _SM2 and
''' _SM3, so renaming any of them alters the stored form.
''' </summary>
<Serializable>
Public Class ExceptionRequirements


#Region " Vars "


    ''' <summary>
    ''' All fields start as Nothing. An entry built field by field may leave some unset, and readers
    ''' see Nothing for those.
    ''' </summary>
    Private _ID As String
    Private _Type As String
    Private _Number As String
    Private _Exception As String
    Private _OP As String
    Private _MP As String
    Private _MP2 As String
    Private _MP3 As String
    Private _SM As String
    Private _SM2 As String
    Private _SM3 As String
    Private _Note As String
    Private _State As String
    Private _Purpose As String
    Private _Omit As String
    Private _Amend As String
    Private _DateAmend As String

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

    Public Property Type As String
        Set(value As String)
            _Type = value
        End Set
        Get
            Return _Type
        End Get
    End Property

    ''' <summary>
    ''' Number is text, so "10" sorts before "9" when compared as strings; order entries numerically
    ''' only after parsing.
    ''' </summary>
    Public Property Number As String
        Set(value As String)
            _Number = value
        End Set
        Get
            Return _Number
        End Get
    End Property

    ''' <summary>
    ''' The brackets make Exception an escaped identifier; callers still reference it as .Exception
    ''' with no brackets.
    ''' </summary>
    Public Property [Exception] As String
        Set(value As String)
            _Exception = value
        End Set
        Get
            Return _Exception
        End Get
    End Property

    Public Property OP As String
        Set(value As String)
            _OP = value
        End Set
        Get
            Return _OP
        End Get
    End Property

    Public Property MP As String
        Set(value As String)
            _MP = value
        End Set
        Get
            Return _MP
        End Get
    End Property

    ''' <summary>
    ''' MP, MP2 and MP3, like SM, SM2 and SM3, are separate slots; setting MP2 does not touch MP or
    ''' MP3.
    ''' </summary>
    Public Property MP2 As String
        Set(value As String)
            _MP2 = value
        End Set
        Get
            Return _MP2
        End Get
    End Property

    Public Property MP3 As String
        Set(value As String)
            _MP3 = value
        End Set
        Get
            Return _MP3
        End Get
    End Property

    Public Property SM As String
        Set(value As String)
            _SM = value
        End Set
        Get
            Return _SM
        End Get
    End Property

    Public Property SM2 As String
        Set(value As String)
            _SM2 = value
        End Set
        Get
            Return _SM2
        End Get
    End Property

    Public Property SM3 As String
        Set(value As String)
            _SM3 = value
        End Set
        Get
            Return _SM3
        End Get
    End Property

    Public Property Note As String
        Set(value As String)
            _Note = value
        End Set
        Get
            Return _Note
        End Get
    End Property

    Public Property State As String
        Set(value As String)
            _State = value
        End Set
        Get
            Return _State
        End Get
    End Property

    Public Property Purpose As String
        Set(value As String)
            _Purpose = value
        End Set
        Get
            Return _Purpose
        End Get
    End Property

    ''' <summary>
    ''' Omit and Amend are strings, not Booleans, so any text is accepted and callers decide what
    ''' counts as set.
    ''' </summary>
    Public Property Omit As String
        Set(value As String)
            _Omit = value
        End Set
        Get
            Return _Omit
        End Get
    End Property

    Public Property Amend As String
        Set(value As String)
            _Amend = value
        End Set
        Get
            Return _Amend
        End Get
    End Property

    Public Property DateAmend As String
        Set(value As String)
            _DateAmend = value
        End Set
        Get
            Return _DateAmend
        End Get
    End Property

#End Region

End Class
End Namespace
