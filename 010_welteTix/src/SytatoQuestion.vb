''' <summary>
''' One question of a Sytato questionnaire as SytatoQuestions shows it: the text and description,
''' how it is answered (inputMethod "Dropdown", "Date", "Number", "Currency", else yes/no), the
''' offered answers and the chosen one.
''' </summary>
Public Class Question
    Public Property questionText As String
    Public Property questionDescription As String
    Public Property inputMethod As String
    Public Property answers As Answer()
    Public Property answer As String
End Class

''' <summary>
''' One offered answer of a Question; defaultVal marks the answer chosen beforehand when
''' defaultSpecified is set.
''' </summary>
Public Class Answer
    Public Property value As String
    Public Property defaultVal As Boolean
    Public Property defaultSpecified As Boolean
End Class
