' Plain holder for one listed document. Every string property starts as String.Empty and both
' flags start as False, so a new instance has no Nothing values.
Namespace Models.Simplifile
    Public Class Documents
        Property FileNo As String = String.Empty
        Property DisplayText As String = String.Empty
        Property Name As String = String.Empty
        Property FullName As String = String.Empty
        Property CreateDate As String = String.Empty
        Property Id As String = String.Empty
        Property Opened As Boolean = False
        Property Selected As Boolean = False
        Property Type As String = String.Empty
    End Class


End Namespace
