''' <summary>
''' Carries no data or behaviour; it has only a public parameterless constructor.
''' </summary>
Public Class TICommitment

    Public Sub New()
    End Sub

End Class
