' Shows the shared calendar items from MainForm1 in a Telerik scheduler, filtered by operator, and
' routes edits to the matching record forms. Load copies the item list into a binding list, maps
' its properties onto appointments and binds it through the dataSource field, which the operator
' drop-down later rebinds to a filtered list. Edit requests replace the built-in dialog: the
' appointment's unique id finds the CalendarItemsClass entry, whose ActivityType picks the form
' and source list. Formatting handlers build on-screen and printed text from the same entry, and
' the print button sets a daily print style before previewing.
Imports Telerik.WinControls.UI

Public Class Calendar
    ''' <summary>
    ''' Kept for the life of the form so the drop-down handler can swap the event provider's list
    ''' without rebuilding the mapping or factory.
    ''' </summary>
    Private ReadOnly dataSource As New SchedulerBindingDataSource()

    Private Sub Calendar_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim CalendarItems As New System.ComponentModel.BindingList(Of CalendarItemsClass)
        ' MainForm1.operators is copied into a new list, so removing its first entry and inserting
        ' the "-- All --" entry leave the shared list untouched; the -1 number of that entry is
        ' what the drop-down handler tests for.
        Dim _operators As New List(Of welteTix.OPERATOR)
        _operators.AddRange(MainForm1.operators)
        _operators.RemoveAt(0)
        Dim _op As New welteTix.OPERATOR()
        _op.operName = "-- All --"
        _op.operNumber = -1
        _operators.Insert(0, _op)
        Dim Bind As New BindingSource()
        Bind.DataSource = _operators
        ' The drop-down filter compares its Text against AssignedTo, so the displayed operator
        ' name must match that field exactly.
        uxUsersDropDown.DisplayMember = "OPERNAME"
        uxUsersDropDown.ValueMember = "OPERNUMBER"
        uxUsersDropDown.DataSource = Bind
        uxUsersDropDown.SelectedIndex = 0

        ' This is the default title for appointments; the formatting handler replaces it for
        ' activity types 2 and 4.
        RadScheduler1.AppointmentTitleFormat = "{2}{8}{3}"
        RadScheduler1.ElementProvider = New MyElementProvider(RadScheduler1)

        ' The binding list is a separate copy, so items added later to MainForm1.CalendarItems do
        ' not reach the scheduler through it.
        For Each item In MainForm1.CalendarItems
            CalendarItems.Add(item)
        Next


        RadScheduler1.AppointmentFactory = New CalendarInfoFactory()
        ' The event provider uses the scheduler's factory so bound items are created as the same
        ' appointment type the scheduler builds.
        dataSource.EventProvider.AppointmentFactory = RadScheduler1.AppointmentFactory
        Dim mapper As New AppointmentMappingInfo

        ' Start and End both map to NeedByDate, so each item sits on its need-by date; UniqueId
        ' maps to Id, the Guid the edit handler uses to find the item, and BackgroundId maps to
        ' ActivityType.
        mapper.Start = "NeedByDate"
        mapper.[End] = "NeedByDate"
        mapper.Summary = "FileNumber"
        mapper.Description = "ActivityName"
        mapper.Location = "AssignedTo"
        mapper.UniqueId = "Id"
        mapper.AllDay = "AllDay"
        mapper.BackgroundId = "ActivityType"

        dataSource.EventProvider.Mapping = mapper
        RadScheduler1.AppointmentFactory = New CalendarInfoFactory()
        dataSource.EventProvider.DataSource = CalendarItems
        RadScheduler1.DataSource = dataSource
    End Sub

    Private Sub RadScheduler1_ActiveViewChanged(sender As Object, e As SchedulerViewChangedEventArgs) Handles RadScheduler1.ActiveViewChanged
        If Me.RadScheduler1.ActiveViewType = SchedulerViewType.Day Then
            ' DayCount is reset each time Day view becomes active, which keeps that view to a
            ' single day.
            DirectCast(Me.RadScheduler1.ActiveView, SchedulerDayView).DayCount = 1
        End If
    End Sub

    Private Sub RadScheduler1_AppointmentEditDialogShowing(sender As Object, e As AppointmentEditDialogShowingEventArgs) Handles RadScheduler1.AppointmentEditDialogShowing
        ' Cancelling stops the scheduler's own edit dialog; the forms below are shown instead.
        e.Cancel = True
        ' SingleOrDefault gives Nothing when no item has this Id, which sends the request to the
        ' new-item branch, and throws if two items share it.
        Dim calendarItems = (From _t In MainForm1.CalendarItems Where _t.Id = CType(e.Appointment.UniqueId.KeyValue, Guid) Select _t).SingleOrDefault
        If calendarItems Is Nothing Then

            Using _type As New SelectNewType()
                _type.ShowDialog()
                If _type.DialogResult = DialogResult.Cancel Then Return
                ' Index 0 creates a tracking activity, 1 returns at once and 2 does nothing.
                Dim _newType As Integer = _type.SelectedIndex

                Select Case _newType
                    Case 0
                        Using frmTrackingEditForm As New TrackingEditForm()
                            frmTrackingEditForm.Activity = Nothing
                            frmTrackingEditForm.ShowDialog()
                            ' Only an OK result builds the item, reading every field from the
                            ' form's Activity.
                            If frmTrackingEditForm.DialogResult = DialogResult.OK Then
                                Dim _ci As New CalendarItemsClass()
                                _ci.ActivityCode = frmTrackingEditForm.Activity.TACTCODE
                                _ci.ActivityName = frmTrackingEditForm.Activity.TACTNAME
                                _ci.AllDay = True
                                _ci.AssignedTo = frmTrackingEditForm.Activity.TACTOPERNM
                                _ci.FileNumber = frmTrackingEditForm.Activity.TACTFILENO
                                _ci.FinishDate = frmTrackingEditForm.Activity.TACTEDDATE
                                _ci.Id = frmTrackingEditForm.Activity.RECORDID
                                _ci.Manager = frmTrackingEditForm.Activity.TACTMANGNM
                                _ci.NeedByDate = frmTrackingEditForm.Activity.TACTNDDATE
                                _ci.IsCritical = False
                                ' The item is marked critical when its need-by date is more than
                                ' seven whole days past: 10 days ago gives Days = 10 and sets it,
                                ' while 7 days and some hours gives 7 and does not. A Nothing date
                                ' makes the comparison Nothing, which If treats as false.
                                If Not _ci.NeedByDate = New Date() Then
                                    If Now.Subtract(_ci.NeedByDate.Value).Days > 7 Then
                                        _ci.IsCritical = True
                                    End If
                                End If
                                _ci.Notes = frmTrackingEditForm.Activity.TACTNOTES
                                _ci.StartDate = frmTrackingEditForm.Activity.TACTSTDATE
                                ' Type 4 is the tracking kind that the edit and formatting
                                ' handlers switch on.
                                _ci.ActivityType = 4
                                ' The item goes into the shared list, so later drop-down filtering
                                ' includes it, and a separate unbound appointment is added to the
                                ' scheduler for immediate display.
                                MainForm1.CalendarItems.Add(_ci)
                                Dim _appntmnt As New Appointment()
                                _appntmnt.Description = frmTrackingEditForm.Activity.TACTNAME
                                ' This spans need-by to end date; an open activity has no end date
                                ' and ends on its need-by date, as bound items do at both ends.
                                _appntmnt.[End] = If(frmTrackingEditForm.Activity.TACTEDDATE, frmTrackingEditForm.Activity.TACTNDDATE).Value
                                ' TACTNDDATE must be set here, since .Value on an empty Nullable
                                ' throws.
                                _appntmnt.Start = frmTrackingEditForm.Activity.TACTNDDATE.Value
                                _appntmnt.Summary = frmTrackingEditForm.Activity.TACTFILENO
                                _appntmnt.Location = frmTrackingEditForm.Activity.TACTOPERNM
                                Me.RadScheduler1.Appointments.Add(_appntmnt)
                                Me.RadScheduler1.Refresh()
                            End If
                        End Using
                    Case 1
                        Return
                    Case 2

                End Select
            End Using

            Return
        End If
        ' Existing items open the form for their source record: type 2 looks in criticalItemsAll
        ' and type 4 in trackingAll, both matched on RECORDID equal to the item's Id. Other types
        ' open nothing, and a missing record does nothing.
        Select Case calendarItems.ActivityType
            Case 2
                Dim FMItem = (From _t In MainForm1.criticalItemsAll Where _t.RECORDID = calendarItems.Id Select _t).SingleOrDefault
                If Not FMItem Is Nothing Then
                    Using frmCriticalItemsEditForm As New RequiredItemsEditForm()
                        frmCriticalItemsEditForm.CritItem = FMItem
                        frmCriticalItemsEditForm.ShowDialog()
                        If frmCriticalItemsEditForm.DialogResult = DialogResult.OK Then
                            ' The displayed appointment and its CalendarItemsClass
                            ' entry are both changed here.
                            With e.Appointment
                                .Description = frmCriticalItemsEditForm.CritItem.TYPE

                                ' Start and End both take CRITDATE, matching the load-time mapping
                                ' where an item occupies a single date.
                                .[End] = frmCriticalItemsEditForm.CritItem.CRITDATE.Value
                                .Start = frmCriticalItemsEditForm.CritItem.CRITDATE.Value
                                .Summary = frmCriticalItemsEditForm.CritItem.FILENO
                            End With
                            calendarItems.ActivityName = frmCriticalItemsEditForm.CritItem.TYPE
                            calendarItems.NeedByDate = frmCriticalItemsEditForm.CritItem.CRITDATE
                            calendarItems.FileNumber = frmCriticalItemsEditForm.CritItem.FILENO
                            Me.RadScheduler1.Refresh()
                        End If
                    End Using
                End If
            Case 4
                Dim tracking = (From _t In MainForm1.trackingAll Where _t.RECORDID = calendarItems.Id Select _t).SingleOrDefault
                If Not tracking Is Nothing Then
                    Using frmTrackingEditForm As New TrackingEditForm()
                        frmTrackingEditForm.Activity = tracking
                        frmTrackingEditForm.ShowDialog()
                        If frmTrackingEditForm.DialogResult = DialogResult.OK Then
                            ' Only the appointment is updated in this branch; the
                            ' CalendarItemsClass entry keeps its earlier values.
                            With e.Appointment
                                .Description = frmTrackingEditForm.Activity.TACTNAME
                                ' End falls back to the need-by date when there is no end date, as
                                ' it does when a tracking item is created.
                                .[End] = If(frmTrackingEditForm.Activity.TACTEDDATE, frmTrackingEditForm.Activity.TACTNDDATE).Value
                                .Start = frmTrackingEditForm.Activity.TACTNDDATE.Value
                                .Summary = frmTrackingEditForm.Activity.TACTFILENO
                                .Location = frmTrackingEditForm.Activity.TACTOPERNM
                            End With
                            Me.RadScheduler1.Refresh()
                        End If
                    End Using
                End If
        End Select
    End Sub

    Private Sub RadScheduler1_AppointmentFormatting(sender As Object, e As SchedulerAppointmentEventArgs) Handles RadScheduler1.AppointmentFormatting
        ' TryCast yields Nothing for an appointment with no CalendarItemsClass behind it, such as
        ' one added directly on creation; reading ActivityType then throws, and the empty Catch
        ' leaves the default title.
        Dim Appointment As CalendarItemsClass = TryCast(e.Appointment.DataItem, CalendarItemsClass)
        Try
            ' The title is built per type from the entry's fields with simple HTML tags, and {2}
            ' is left in for the scheduler to fill. For ActivityName "Survey" and an empty
            ' TrackingName, type 2 shows {2} in bold, then Survey, then "Ordered: " and StartDate,
            ' each on its own line.
            Select Case Appointment.ActivityType
                Case 2
                    If Not Appointment.TrackingName = String.Empty Then
                        e.AppointmentElement.TitleFormat = "<b>{2} - " & Appointment.TrackingName & "</b><br />" & Appointment.ActivityName & "<br />Ordered: " & Appointment.StartDate
                    Else
                        e.AppointmentElement.TitleFormat = "<b>{2}</b><br />" & Appointment.ActivityName & "<br />Ordered: " & Appointment.StartDate
                    End If
                    ' Notes are shown only for type 2 items, and only when not empty.
                    If Not Appointment.Notes = String.Empty Then
                        e.AppointmentElement.TitleFormat &= "<br />Notes: " & Appointment.Notes
                    End If
                Case 4
                    If Not Appointment.TrackingName = String.Empty Then
                        e.AppointmentElement.TitleFormat = "<b>{2} - " & Appointment.TrackingName & "</b><br />" & Appointment.ActivityName & "<br />Assigned: " & Appointment.AssignedTo & "<br />Ordered: " & Appointment.StartDate
                    Else
                        e.AppointmentElement.TitleFormat = "<b>{2}</b><br />" & Appointment.ActivityName & "<br />Assigned: " & Appointment.AssignedTo & "<br />Ordered: " & Appointment.StartDate
                    End If
                ' Types 5 and 6, and any other type, keep the format set at load.
                Case 5
                Case 6

            End Select
        Catch ex As Exception

        End Try

        Console.WriteLine("")

    End Sub

    Private Sub RadScheduler1_ContextMenuOpening(sender As Object, e As SchedulerContextMenuOpeningEventArgs) Handles RadScheduler1.ContextMenuOpening
        Dim menu As RadContextMenu = e.Menu
        For Each item As Telerik.WinControls.RadItem In menu.Items
            ' Spaces are stripped before matching, so "Edit Appointment" and "New Appointment" are
            ' caught; those two are relabelled and every other item is collapsed.
            Select Case item.Text.Replace(" ", String.Empty)
                Case "EditAppointment"
                    item.Text = "Edit Item"
                Case "NewAppointment"
                    item.Text = "Add Item"
                Case Else
                    item.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
            End Select

            Console.WriteLine(item.Text)
        Next
        Dim t = RadScheduler1.ContextMenuStrip
        Console.WriteLine("")
    End Sub

    Private Sub uxUsersDropDown_SelectedValueChanged(sender As Object, e As EventArgs) Handles uxUsersDropDown.SelectedValueChanged
        Dim CalendarItems As New List(Of CalendarItemsClass)
        ' -1 is the number of the "-- All --" entry inserted at load, which shows every item
        ' unsorted.
        If uxUsersDropDown.SelectedValue = -1 Then
            For Each item In MainForm1.CalendarItems
                CalendarItems.Add(item)
            Next
        Else
            ' Any other selection keeps the items whose AssignedTo equals the operator name shown,
            ' ordered by need-by date.
            CalendarItems = (From c In MainForm1.CalendarItems Where c.AssignedTo = uxUsersDropDown.Text Order By c.NeedByDate).ToList
        End If

        ' Assigning a new list and then reassigning the data source rebinds the scheduler to the
        ' filtered set, using the mapping set at load.
        dataSource.EventProvider.DataSource = CalendarItems
        RadScheduler1.DataSource = dataSource
    End Sub

    Private Sub uxPrintCalendar_Click(sender As Object, e As EventArgs) Handles uxPrintCalendar.Click
        Try
            Dim SchedulerDailyPrintStyle2 As Telerik.WinControls.UI.SchedulerDailyPrintStyle = New Telerik.WinControls.UI.SchedulerDailyPrintStyle()
            SchedulerDailyPrintStyle2.AppointmentFont = New System.Drawing.Font("Segoe UI", 8.0!, System.Drawing.FontStyle.Regular)
            SchedulerDailyPrintStyle2.AllDayAppointmentHeight = 55
            SchedulerDailyPrintStyle2.MaxAllDayAreaHeight = 500
            SchedulerDailyPrintStyle2.DateHeadingFont = New System.Drawing.Font("Segoe UI", 8.0!, System.Drawing.FontStyle.Bold)
            ' A default SelectionStartDate means nothing is selected, so only today is printed;
            ' otherwise the selected range is printed.
            If Not RadScheduler1.SelectionBehavior.SelectionStartDate = New DateTime() Then
                SchedulerDailyPrintStyle2.DateStartRange = RadScheduler1.SelectionBehavior.SelectionStartDate
                SchedulerDailyPrintStyle2.DateEndRange = RadScheduler1.SelectionBehavior.SelectionEndDate
            Else
                SchedulerDailyPrintStyle2.DateStartRange = Now()
                SchedulerDailyPrintStyle2.DateEndRange = Now()
            End If
            ' Each printed day covers 8:00 to 18:00.
            SchedulerDailyPrintStyle2.TimeStartRange = TimeSpan.FromHours(8)
            SchedulerDailyPrintStyle2.TimeEndRange = TimeSpan.FromHours(18)
            SchedulerDailyPrintStyle2.ShowTimezone = False
            SchedulerDailyPrintStyle2.HoursColumnWidth = 50
            RadScheduler1.PrintStyle = SchedulerDailyPrintStyle2
            RadScheduler1.PrintPreview()
        Catch ex As Exception
            ' Any failure while building the style or the preview is shown to the user instead of
            ' propagating.
            MessageBox.Show(ex.Message)

        End Try
    End Sub

    Private Sub RadScheduler1_AppointmentPrintElementFormatting(sender As Object, e As PrintAppointmentEventArgs) Handles RadScheduler1.AppointmentPrintElementFormatting
        ' Builds plain printed text from the same fields as the on-screen title, with line breaks
        ' and MM/dd/yyyy start dates. A missing item or StartDate throws, and the empty Catch
        ' leaves the element's default text.
        Dim Appointment As CalendarItemsClass = TryCast(e.AppointmentElement.Appointment.DataItem, CalendarItemsClass)
        Try
            Select Case Appointment.ActivityType
                Case 2
                    If Not Appointment.TrackingName = String.Empty Then
                        ' For FileNumber "F1" and TrackingName "Phase A" the first line reads "F1
                        ' - Phase A", followed by the activity name and the ordered date.
                        e.AppointmentElement.Text = Appointment.FileNumber & " - " & Appointment.TrackingName & vbNewLine & Appointment.ActivityName & vbNewLine & "Ordered: " & Appointment.StartDate.Value.ToString("MM/dd/yyyy")
                    Else
                        e.AppointmentElement.Text = Appointment.FileNumber & vbNewLine & Appointment.ActivityName & vbNewLine & "Ordered: " & Appointment.StartDate.Value.ToString("MM/dd/yyyy")
                    End If
                    If Not Appointment.Notes = String.Empty Then
                        e.AppointmentElement.Text &= vbNewLine & "Notes: " & Appointment.Notes
                    End If
                Case 4
                    If Not Appointment.TrackingName = String.Empty Then
                        e.AppointmentElement.Text = Appointment.FileNumber & " - " & Appointment.TrackingName & vbNewLine & Appointment.ActivityName & vbNewLine & "Ordered: " & Appointment.StartDate.Value.ToString("MM/dd/yyyy")
                    Else
                        e.AppointmentElement.Text = Appointment.FileNumber & vbNewLine & Appointment.ActivityName & vbNewLine & "Ordered: " & Appointment.StartDate.Value.ToString("MM/dd/yyyy")
                    End If
                    ' Type 4 prints the assignee, when present, in the place where type 2 prints
                    ' notes.
                    If Not Appointment.AssignedTo = String.Empty Then
                        e.AppointmentElement.Text &= vbNewLine & "Assigned: " & Appointment.AssignedTo
                    End If
                Case 5
                Case 6

            End Select
        Catch ex As Exception

        End Try

    End Sub
End Class
