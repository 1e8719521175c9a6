''' <summary>
''' Empty class with no members, nested types or values to use.
''' </summary>
Public Class Enums

End Class
