' Extends the scheduler's Appointment with a critical-item number and an activity code, and each
' raises a property-change notification only when its value changes. CalendarInfoFactory makes the
' scheduler create CalendarInfo objects in place of plain appointments, so new events carry these
' fields.
Imports Telerik.WinControls.UI

Public Class CalendarInfo : Inherits Appointment

    Private _criticalItemId As Integer
    Private _activityCode As String

    Public Property CriticalItemId As Integer
        Get
            Return Me._criticalItemId
        End Get
        Set(ByVal value As Integer)
            If Me._criticalItemId <> value Then
                Me._criticalItemId = value
                Me.OnPropertyChanged("CriticalItemId")
            End If
        End Set
    End Property

    Public Property ActivityCode As String
        Get
            Return Me._activityCode
        End Get
        Set(ByVal value As String)
            ' Visual Basic's string <> treats Nothing and an empty string as equal, so switching
            ' between them raises no notification.
            If Me._activityCode <> value Then
                Me._activityCode = value
                Me.OnPropertyChanged("ActivityCode")
            End If
        End Set
    End Property

End Class

Public Class CalendarInfoFactory
    Implements IAppointmentFactory

    Public Function CreateNewAppointment() As IEvent Implements IAppointmentFactory.CreateNewAppointment
        Return New CalendarInfo
    End Function
End Class
