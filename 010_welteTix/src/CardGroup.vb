''' <summary>
''' Holds one card group's numeric id and display name, defaulting to zero and empty.
''' </summary>
Public Class CardGroup
    Public Property crdGrpId As Long = 0
    Public Property crdGrpName As String = String.Empty

End Class
