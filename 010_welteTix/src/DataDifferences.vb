''' <summary>
''' Records one field's current and new value together with its code, name and description, all
''' starting empty.
''' </summary>
Public Class DataDifferences
    Public Property Code As String = String.Empty
    Public Property Name As String = String.Empty
    Public Property CurrentValue As String = String.Empty
    Public Property NewValue As String = String.Empty
    Public Property Description As String = String.Empty

End Class
