''' <summary>
''' Plain holder of six public string fields, with no logic or validation.
''' </summary>
Class PolicyInfo
    Public type As String
    Public effDate As String
    Public coverage As String
    Public requirements As String
    Public otherRequirements As String
    Public exceptions As String
End Class
