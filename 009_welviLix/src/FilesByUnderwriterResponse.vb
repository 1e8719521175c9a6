''' <summary>
''' Bundles a FilesByUW list, initially Nothing, with a success flag and error text.
''' </summary>
Public Class FilesByUnderwriterResponse
    Public Property files() As List(Of FilesByUW)
    Public Property success As Boolean
    Public Property ErrorMessage As String

End Class
