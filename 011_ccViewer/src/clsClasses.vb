''' <summary>
''' Holds one entry with a name, a combined name-and-email text, a company, an email, a type and a
''' selection flag, each exposed as a read-write property over a private field. The constructor sets
''' every string to String.Empty and Selected to False, so no property returns Nothing unless a
''' caller assigns it. No property checks its value or updates another, so NameAndEmail is not built
''' from Name and Email.
''' </summary>
Public Class Player
    Private _Name As String
    Private _NameAndEmail As String
    Private _Company As String
    Private _Email As String
    Private _Type As String 'Defense, Plaintiff, Arbitrator
    Private _Selected As Boolean = False

    Sub New()
        Name = String.Empty
        NameAndEmail = String.Empty
        Company = String.Empty
        Email = String.Empty
        Type = String.Empty
        Selected = False
    End Sub
    Public Property Name As String
        Get
            Return _Name
        End Get
        Set(ByVal value As String)
            _Name = value
        End Set
    End Property
    Public Property NameAndEmail As String
        Get
            Return _NameAndEmail
        End Get
        Set(ByVal value As String)
            _NameAndEmail = value
        End Set
    End Property
    Public Property Company As String
        Get
            Return _Company
        End Get
        Set(ByVal value As String)
            _Company = value
        End Set
    End Property
    Public Property Email As String
        Get
            Return _Email
        End Get
        Set(ByVal value As String)
            _Email = value
        End Set
    End Property
    Public Property Type As String
        Get
            Return _Type
        End Get
        Set(ByVal value As String)
            _Type = value
        End Set
    End Property
    Public Property Selected As Boolean
        Get
            Return _Selected
        End Get
        Set(ByVal value As Boolean)
            _Selected = value
        End Set
    End Property
End Class
