''' <summary>
''' Declares an empty public class with no members, fields or behavior.
''' </summary>
Public Class Class1
End Class
