''' <summary>
''' Extends ccLink.TitleSearchContent with an added date and a status string.
''' </summary>
Public Class TWTitleSearchContent
    Inherits ccLink.TitleSearchContent

    Public Property dateAdded As Date
    Public Property Status As String

End Class
