' Reads and formats office-calendar event times for the current file and lists calendar events.
' GetCalendarEventTime looks up the item for FileInfo.Instance.CurrentFileNo and the event ID
' through OffcItemBLL and passes its stored time string to FormatHHMMSS. GetEvents puts a sentinel
' entry ahead of the OffcEvntBLL records.
Imports CALMENO.BLL
Imports CALMENO.DAL.EDMX
Imports CALMENO.DAL.EDMX.Models

Public Class OfficeCalendar

    Public Enum calendarEventsEnum
        eventClosingDate = 1
    End Enum

    Public Function GetCalendarEventTime(iEventID As calendarEventsEnum, bShowSeconds As Boolean) As String
        GetCalendarEventTime = ""
        '
        On Error Resume Next
        '
        Dim calendarItem As OffcItem = (New OffcItemBLL(dataPath.CalendarPath, dbEngine)).GetRecord(FileInfo.Instance.CurrentFileNo, iEventID)
        '
        If calendarItem Is Nothing Then
            ' A missing record and a stored time of "-1" both give "__:__"; under On Error Resume
            ' Next, a failed lookup leaves calendarItem as Nothing and also ends here.
            GetCalendarEventTime = "__:__"
        Else
            If calendarItem.ItemTime = "-1" Then
                GetCalendarEventTime = "__:__"
            Else
                GetCalendarEventTime = FormatHHMMSS(calendarItem.ItemTime, bShowSeconds)
            End If
        End If
    End Function
    '
    Public Function FormatHHMMSS(sItemTime As String, bShowSeconds As Boolean) As String
        '
        Dim sTime$, sHr$
        Dim sReturn$ = ""
        On Error Resume Next
        '
        sHr = Left(sItemTime, 2)
        ' An hour of two spaces reads as zero, so "  30" becomes "00:30".
        If sHr = "  " Then sHr = "00"
        '
        Select Case Len(sItemTime)
            ' Four-digit HHMM values always show seconds, whatever bShowSeconds says: "1436" gives
            ' "02:36:00 PM", with the AM/PM text taken from the current culture because the
            ' provider is Nothing.
            Case 4 '1136
                sTime = sHr & ":" & Right(sItemTime, 2)
                Dim dt As DateTime
                If DateTime.TryParseExact(sTime, "H:mm", Nothing, System.Globalization.DateTimeStyles.None, dt) Then sReturn = dt.ToString("hh:mm:ss tt")
            Case 6 '113642
                sTime = sHr & ":" & Mid(sItemTime, 3, 2)
                If bShowSeconds Then
                    sTime = sTime & ":" & Right(sItemTime, 2)
                    Dim dt As DateTime
                    If DateTime.TryParseExact(sTime, "H:mm:ss", Nothing, System.Globalization.DateTimeStyles.None, dt) Then sReturn = dt.ToString("hh:mm:ss tt")
                Else
                    Dim dt As DateTime
                    If DateTime.TryParseExact(sTime, "H:mm", Nothing, System.Globalization.DateTimeStyles.None, dt) Then sReturn = dt.ToString("hh:mm tt")
                End If
            ' Other lengths give the placeholder; a value of the right length that fails to parse,
            ' such as "2599", returns an empty string.
            Case Else
                sReturn = "__:__"
        End Select
        '
        Return sReturn
        '
    End Function

    Public Shared Function GetEvents(addItemAll As Boolean) As List(Of OffcEvnt)
        Dim lstEvents As New List(Of OffcEvnt)

        ' The sentinel is always first: ID 0 "<< All >>" when addItemAll is set, otherwise ID -1
        ' "<< N/A >>".
        If addItemAll Then
            lstEvents.Add(New OffcEvnt(0, "<< All >>"))
        Else
            lstEvents.Add(New OffcEvnt(-1, "<< N/A >>"))
        End If
        lstEvents.AddRange((New OffcEvntBLL(dataPath.CalendarPath, dbEngine)).GetRecord)
        '
        Return lstEvents
    End Function
    Public Shared Function TimeToDateTime(time As String) As Date?
        Return Nothing
    End Function
End Class
