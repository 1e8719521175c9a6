''' <summary>
''' Holds one player's name, company, email and type as strings that start empty, plus a Selected
''' flag that starts False.
''' </summary>
Public Class Player
    Public Property Name As String = String.Empty
    Public Property NameAndEmail As String = String.Empty
    Public Property Company As String = String.Empty
    Public Property Email As String = String.Empty
    Public Property Type As String = String.Empty
    Public Property Selected As Boolean = False


End Class
