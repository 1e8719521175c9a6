''' <summary>
''' Holds one menu entry's display name and its menu position; a new entry starts with an empty name
''' and index -1, the same unset value TitleMenuNames uses.
''' </summary>
Public Class TitleMenusClass

    Private _Name As String
    Private _Index As Integer
    Sub New()
        Name = String.Empty
        Index = -1
    End Sub
    Public Property Name() As String
        Get
            Return _Name
        End Get
        Set(ByVal value As String)
            _Name = value
        End Set
    End Property

    Public Property Index() As Integer
        Get
            Return _Index
        End Get
        Set(ByVal value As Integer)
            _Index = value
        End Set
    End Property
End Class
