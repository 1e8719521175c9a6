''' <summary>
''' A shared SyncinProgress flag, False by default, in a class outside code cannot instantiate or
''' inherit.
''' </summary>
Public NotInheritable Class DataSync

    Public Shared SyncinProgress As Boolean

    Private Sub New()
        SyncinProgress = False
    End Sub

End Class
