''' <summary>
''' Declares an empty class: its body holds no fields, methods or other members.
''' </summary>
Public Class EasyPost

End Class
