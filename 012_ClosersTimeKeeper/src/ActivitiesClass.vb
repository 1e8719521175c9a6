' One time entry of TsData as the grids of Maintenance and Reporting1 and the
' report show it, with the names of its activity, group and operator looked up.
Public Class ActivitiesClass
    Public Property DataId As Integer
    Public Property ActivityId As Long
    Public Property ActivityName As String
    Public Property GroupID As Long
    Public Property GroupName As String
    Public Property FileNumber As String
    Public Property StartDate As Date
    Public Property FinishDate As Date
    ''' <summary>Minutes.</summary>
    Public Property ElapsedTime As Long
    ''' <summary>Hours:minutes.</summary>
    Public Property ElapsedTimePretty As String
    Public Property UserId As Long
    Public Property UserName As String
    Public Property Reference As String
End Class

''' <summary>
''' The report's row (data set "DataSet1" of Reporting1): the same entry under the name the report
''' uses.
''' </summary>
Public Class Activity
    Inherits ActivitiesClass
End Class

''' <summary>
''' Start and end times as HHmmss text and the span between them, from Maintenance's pickers.
''' </summary>
Public Class TimeStructure
    Public startTime As String
    Public endTime As String
    Public elapsed As TimeSpan
End Class
