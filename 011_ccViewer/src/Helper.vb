''' <summary>
''' Declares a Helper class with no members, so it holds no state or behavior.
''' </summary>
Public Class Helper
End Class
