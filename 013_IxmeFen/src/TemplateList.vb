''' <summary>
''' Holds one message template's ID, name, type, text, sort order and client and user identifiers as
''' plain read-write properties, with no logic.
''' </summary>
Public Class TemplateList
    Public Property MessageTemplateID As Integer
    Public Property Template As String
    Public Property templateText As String
    Public Property TemplateName As String
    Public Property TemplateType As String
    Public Property SortOrder As Integer
    Public Property ClientID As Integer
    Public Property UserID As String
End Class
