''' <summary>
''' Pairs an integer id with a string propType, both set by the constructor through the public
''' properties, since its _id parameter hides the field of that name; neither value is checked.
''' </summary>
Public Class properyTypes
    Private _id As Integer
    Public Property id() As Integer
        Get
            Return _id
        End Get
        Set(ByVal value As Integer)
            _id = value
        End Set
    End Property
    Private _propType As String
    Public Property propType() As String
        Get
            Return _propType
        End Get
        Set(ByVal value As String)
            _propType = value
        End Set
    End Property
    Public Sub New(ByVal _id As Integer, ByVal types As String)
        id = _id
        propType = types
    End Sub
End Class
