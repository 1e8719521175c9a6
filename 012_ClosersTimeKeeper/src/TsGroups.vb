''' <summary>
''' Holds one group's numeric identifier and name.
''' </summary>
Public Class TsGroups

    Public Sub New()
        ' Zero makes saving assign the next free identifier.
        tsGrpIdent = 0
        tsGrpName = String.Empty

    End Sub

    Public Property tsGrpIdent() As Long

    Public Property tsGrpName() As String

End Class
