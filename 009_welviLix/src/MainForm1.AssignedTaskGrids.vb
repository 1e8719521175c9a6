' Loads and shows the current user's workflow tasks in Telerik grids after a background worker
' fetches them, and handles the grids' command buttons, cell styling and group headers. The
' refresh button starts AssignedTasksThread, and its completion handler reads the result according
' to which view option is checked: completed files, reassign files, or open tasks. In the task
' views, file data is joined onto each task, and one list is bound to both a grid grouped by file
' number and a grid grouped by due-date bucket. The bucket labels come from GetGroupingString and
' its week helpers. Start and Complete clicks change a task and then reload everything through the
' same refresh button.
Imports Telerik.WinControls.UI
Imports Telerik.WinControls.Data
Imports Telerik.WinControls.Primitives
Imports System.IO
Imports TXTextControl
Imports TXTextControl.DocumentServer
Imports System.Threading
Imports System.ComponentModel
Imports System.Globalization

Partial Public Class MainForm1
    Inherits RadForm

    ''' <summary>
    ''' Runs on the UI thread when the worker finishes. The result's type is read from whichever
    ''' option is checked at that moment, and the waiting bar is hidden on every path, including
    ''' when there is no result.
    ''' </summary>
    Private Sub AssignedTasksThread_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles AssignedTasksThread.RunWorkerCompleted
        Dim tasksResponse As WF.GetTasksAssignedToUserresponse
        Dim completedResponse As WF.AssignedFilesResponse

        If e.Result IsNot Nothing Then

            If uxMyCompletedFiles.IsChecked Then
                completedResponse = e.Result
                If completedResponse.success Then
                    ' This is an inner join on ccmasterid, so a task with no matching file is
                    ' dropped, and a task matching two files appears twice. Each row is a new
                    ' WF.Task that takes closingDate, fileno, FileStatus and propertyAddress from
                    ' the file and every other field from the task.
                    completedResponse.tasks = (From t In completedResponse.tasks Join f In completedResponse.files On t.ccmasterid Equals f.ccmasterid Select New WF.Task() With
                            {.AreaName = t.AreaName,
                             .AreaSortOrder = t.AreaSortOrder,
                             .AssignedUser = t.AssignedUser,
                             .ccmasterid = t.ccmasterid,
                             .closingDate = f.closingDate,
                             .completionDate = t.completionDate,
                             .CreatedBy = t.CreatedBy,
                             .fileCreationDate = t.fileCreationDate,
                             .fileno = f.fileno,
                             .FileStatus = f.FileStatus,
                             .Grouping = t.Grouping,
                             .ignoreTask = t.ignoreTask,
                             .lkpAreaID = t.lkpAreaID,
                             .needByDate = t.needByDate,
                             .Notes = t.Notes,
                             .OtherTaskID = t.OtherTaskID,
                             .propertyAddress = f.propertyAddress,
                             .sortOrder = t.sortOrder,
                             .startDate = t.startDate,
                             .Status = t.Status,
                             .TaskID = t.TaskID,
                             .TaskName = t.TaskName}).ToList

                    uxMyAssignedFiles.DataSource = completedResponse.tasks
                    uxMyAssignedFiles.TableElement.RowHeight = 40

                    ' The BindingList wraps the same list rather than copying it, so the Grouping
                    ' values set below on its items also show up in this grid.
                    Dim bindingList As New System.ComponentModel.BindingList(Of WF.Task)(completedResponse.tasks)

                    uxMyAssignedFiles.DataSource = bindingList

                    uxMyAssignedFiles.GroupDescriptors.Clear()
                    Dim GroupC As New GroupDescriptor
                    GroupC.GroupNames.Add("fileno", System.ComponentModel.ListSortDirection.Ascending)
                    uxMyAssignedFiles.GroupDescriptors.Add(GroupC)

                    ' For these two client ids the file groups start collapsed; all other clients
                    ' see them expanded.
                    If _clientId = 43 OrElse _clientId = 591 Then
                        uxMyAssignedFiles.AutoExpandGroups = False
                    Else
                        uxMyAssignedFiles.AutoExpandGroups = True
                    End If

                    ' Each task gets a bucket label with a numeric prefix ("1.Today" to
                    ' "5.Later"), so the ascending group sort in uxMyAssignedTasks follows time
                    ' order and not the alphabet.
                    completedResponse.tasks.ForEach(Sub(i)
                                        i.Grouping = GetGroupingString(i.needByDate)
                                    End Sub)

                    ' Both grids share the same task objects, so a change made through one grid is
                    ' visible in the other.
                    uxMyAssignedTasks.DataSource = completedResponse.tasks

                    uxMyAssignedTasks.GroupDescriptors.Clear()
                    Dim GroupD As New GroupDescriptor
                    GroupD.GroupNames.Add("Grouping", System.ComponentModel.ListSortDirection.Ascending)
                    uxMyAssignedTasks.GroupDescriptors.Add(GroupD)

                    ' Fills the reassign-to list with all users and preselects the signed-in
                    ' user's name.
                    uxAssignedToOtherTask.DataSource = userstoArea.allUsers
                    uxAssignedToOtherTask.Text = creds.userName

                Else
                    MsgBox(completedResponse.ErrorMessage, MsgBoxStyle.Critical, Me.Text)
                End If

            ElseIf uxReassignFiles.IsChecked Then

                ' No success flag is checked here. The files become the master rows, and the areas
                ' feed the first child template.
                Dim FilesResponse As WF.AssignedFilesResponse = e.Result

                rgMyAssignFiles.ClearSelection()

                rgMyAssignFiles.DataSource = FilesResponse.files
                ' The child template is cleared of both data and groups before it is bound again,
                ' so no old grouping is applied to the new area list.
                rgMyAssignFiles.Templates(0).DataSource = Nothing
                rgMyAssignFiles.Templates(0).GroupDescriptors.Clear()
                rgMyAssignFiles.Columns("Assign").IsVisible = True

                rgMyAssignFiles.Templates(0).DataSource = FilesResponse.areas
                rgMyAssignFiles.TableElement.RowHeight = 40
            Else
                tasksResponse = e.Result
                If tasksResponse.success Then
                    'tasks with ccmasterid = 0 are admin tasks
                    Dim adminTasks = (From i In tasksResponse.tasks Where i.ccmasterid = 0).ToList
                    tasksResponse.tasks = (From t In tasksResponse.tasks Join f In tasksResponse.tfiles On t.ccmasterid Equals f.ccmasterid Select New WF.Task() With
                            {.AreaName = t.AreaName,
                             .AreaSortOrder = t.AreaSortOrder,
                             .AssignedUser = t.AssignedUser,
                             .ccmasterid = t.ccmasterid,
                             .closingDate = f.closingDate,
                             .completionDate = t.completionDate,
                             .CreatedBy = t.CreatedBy,
                             .fileCreationDate = t.fileCreationDate,
                             .fileno = f.fileno,
                             .FileStatus = f.FileStatus,
                             .Grouping = t.Grouping,
                             .ignoreTask = t.ignoreTask,
                             .lkpAreaID = t.lkpAreaID,
                             .needByDate = t.needByDate,
                             .Notes = t.Notes,
                             .OtherTaskID = t.OtherTaskID,
                             .propertyAddress = f.propertyAddress,
                             .sortOrder = t.sortOrder,
                             .startDate = t.startDate,
                             .Status = t.Status,
                             .TaskID = t.TaskID,
                             .TaskName = t.TaskName}).ToList

                    'combine admin tasks with file tasks
                    tasksResponse.tasks.AddRange(adminTasks)

                    ' The plain List is bound here, and the row reselection below depends on that
                    ' when it casts DataSource back to List(Of WF.Task).
                    uxMyAssignedFiles.DataSource = tasksResponse.tasks
                    uxMyAssignedFiles.GroupDescriptors.Clear()
                    Dim GroupC As New GroupDescriptor
                    GroupC.GroupNames.Add("fileno", System.ComponentModel.ListSortDirection.Ascending)
                    uxMyAssignedFiles.GroupDescriptors.Add(GroupC)

                    If _clientId = 43 OrElse _clientId = 591 Then
                        uxMyAssignedFiles.AutoExpandGroups = False
                    Else
                        uxMyAssignedFiles.AutoExpandGroups = True
                    End If

                    tasksResponse.tasks.ForEach(Sub(i)
                                        i.Grouping = GetGroupingString(i.needByDate)
                                    End Sub)

                    uxMyAssignedTasks.DataSource = tasksResponse.tasks

                    uxMyAssignedFiles.TableElement.RowHeight = 40 'Taller rows make the start and complete commands easier to select
                    uxMyAssignedTasks.GroupDescriptors.Clear()
                    Dim GroupD As New GroupDescriptor
                    GroupD.GroupNames.Add("Grouping", System.ComponentModel.ListSortDirection.Ascending)
                    uxMyAssignedTasks.GroupDescriptors.Add(GroupD)

                    uxAssignedToOtherTask.DataSource = userstoArea.allUsers
                    uxAssignedToOtherTask.Text = creds.userName

                    'make sure whatever file the user had previously selected to complete the task edits for gets selected again
                    If Not String.IsNullOrEmpty(openFile) Then
                        ' If no task has that file number, FirstOrDefault returns Nothing and
                        ' IndexOf gives -1, so nothing gets selected.
                        Dim FileRowList As List(Of WF.Task) = uxMyAssignedFiles.DataSource

                        ' The index in the bound list is used directly as the grid row index,
                        ' which assumes Rows keeps the list's order. The first task of the file is
                        ' made current, selected and expanded.
                        Dim rowIndex As Integer = FileRowList.IndexOf(FileRowList.Where(Function(i) i.fileno = openFile).FirstOrDefault)

                        If rowIndex >= 0 Then
                            uxMyAssignedFiles.Rows(rowIndex).IsCurrent = True
                            uxMyAssignedFiles.Rows(rowIndex).IsSelected = True
                            uxMyAssignedFiles.Rows(rowIndex).IsExpanded = True
                        End If

                    End If
                Else
                    MsgBox(tasksResponse.ErrorMessage, MsgBoxStyle.Critical, Me.Text)
                End If
            End If
        End If

        uxMyAssignedFilesWaitingBar.Visible = False
        uxMyAssignedFilesWaitingBar.StopWaiting()
    End Sub

    ''' <summary>
    ''' Buckets are checked in order, so the first match wins. Overdue dates also fall into
    ''' "1.Today", and a missing date goes to "5.Later". Example with a Sunday-first culture on a
    ''' Wednesday: Thursday gives "2.Tomorrow", Friday or Saturday gives "3.This Week", and the next
    ''' Sunday through Saturday gives "4.Next Week".
    ''' </summary>
    Private Function GetGroupingString(needByDate As Date?) As String

        If needByDate.HasValue Then
            If needByDate.Value.Date <= Date.Today Then
                Return "1.Today"
            ElseIf needByDate.Value.Date = Date.Today.AddDays(1) Then
                Return "2.Tomorrow"
            ElseIf needByDate.Value.Date >= Date.Today AndAlso needByDate.Value.Date <= GetEndofWeek() Then
                Return "3.This Week"
            ElseIf DateisNextWeek(needByDate) Then
                Return "4.Next Week"
            Else
                Return "5.Later"
            End If
        Else
            Return "5.Later"
        End If

    End Function

    ''' <summary>
    ''' Finds the culture's first day of the week on or before today, then adds 6 days.
    ''' </summary>
    Private Function GetEndofWeek() As Date

        ' Worked example: with Monday as first day (1) and today Sunday (0), the difference is 1.
        ' That is positive, so 7 is subtracted to get -6, which moves back to the previous Monday,
        ' and the end of the week is today.
        Dim prevFirstDayDiff As Integer = CInt(CultureInfo.CurrentCulture.DateTimeFormat.FirstDayOfWeek) - CInt(Date.Today.DayOfWeek)
        If prevFirstDayDiff > 0 Then prevFirstDayDiff -= 7
        Dim PrevFirstDay As Date = Date.Today.AddDays(prevFirstDayDiff)

        Return PrevFirstDay.AddDays(6)
    End Function

    ''' <summary>
    ''' Uses the same week start as GetEndofWeek and returns True only for dates from the following
    ''' week's first day to six days after it, both ends included. Nothing and the default Date
    ''' return False.
    ''' </summary>
    Private Function DateisNextWeek(Val As Date?) As Boolean

        If Not Val.HasValue OrElse Val = New Date() Then Return False

        Dim prevFirstDayDiff As Integer = CInt(CultureInfo.CurrentCulture.DateTimeFormat.FirstDayOfWeek) - CInt(Date.Today.DayOfWeek)
        If prevFirstDayDiff > 0 Then prevFirstDayDiff -= 7
        Dim PrevFirstDay As Date = Date.Today.AddDays(prevFirstDayDiff)
        Dim nextFirstDay As Date = PrevFirstDay.AddDays(7)

        If Val >= nextFirstDay Then
            Return Val <= nextFirstDay.AddDays(6)
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' The IsBusy check stops a second fetch while one is running. The waiting bar shown here is
    ''' hidden again in RunWorkerCompleted.
    ''' </summary>
    Private Sub btnRefreshMyAssignedTasks_Click(sender As Object, e As EventArgs) Handles btnRefreshMyAssignedTasks.Click

        If Not AssignedTasksThread.IsBusy Then
            uxMyAssignedFilesWaitingBar.Visible = True
            uxMyAssignedFilesWaitingBar.StartWaiting()
            AssignedTasksThread.RunWorkerAsync()
        End If

    End Sub

    ''' <summary>
    ''' Start changes the task in place and only redraws the grid. Complete opens the edit flow and
    ''' reloads only if EditRow reports a change.
    ''' </summary>
    Private Sub uxMyAssignedFiles_CommandCellClick(sender As Object, e As GridViewCellEventArgs) Handles uxMyAssignedFiles.CommandCellClick
        Dim UpdateData As Boolean = False

        If e.Column.Name = "Start" OrElse e.Column.Name = "Complete" Then


            If e.Column.Name = "Start" Then
                'Start the file
                uxMyAssignedFiles.BeginUpdate()
                workflowEdit.StartTask(DirectCast(uxMyAssignedFiles.CurrentRow.DataBoundItem, WF.Task))
                uxMyAssignedFiles.Refresh()
                uxMyAssignedFiles.EndUpdate()

            ElseIf e.Column.Name = "Complete" Then
                ' The file number is saved before editing so the reload in RunWorkerCompleted can
                ' reselect and expand this file.
                openFile = DirectCast(uxMyAssignedFiles.CurrentRow.DataBoundItem, WF.Task).fileno
                UpdateData = EditRow(DirectCast(uxMyAssignedFiles.CurrentRow.DataBoundItem, WF.Task), True)

            End If

            ' PerformClick goes through the refresh handler, so its IsBusy check still applies.
            If UpdateData Then btnRefreshMyAssignedTasks.PerformClick()

        ElseIf e.Column.Name.ToLower = "reassign" Then

            ' In this column the bound task supplies the file, and a change refreshes the
            ' supervisor view rather than my tasks.
            Dim drv As WF.Task = DirectCast(uxMyAssignedFiles.CurrentRow.DataBoundItem, WF.Task)

            ' The admin dialog gets the credentials, client id, user-to-area data and the file id
            ' before it opens as a modal window. Its updateData flag is read only after the window
            ' closes.
            workflowAdminEdit.isreassign = True
            workflowAdminEdit.creds = Me.creds
            workflowAdminEdit._clientID = _clientId
            workflowAdminEdit.userstoArea = userstoArea
            workflowAdminEdit.ccMasterID = drv.ccmasterid
            workflowAdminEdit.Text = "Assign/Reassign File - " & drv.fileno
            workflowAdminEdit.ShowDialog()

            If workflowAdminEdit.updateData Then
                btnRefreshSupervisorView.PerformClick()
            End If

        End If

    End Sub

    ''' <summary>
    ''' Works like the file grid's handler, but Complete does not set openFile, so no file is
    ''' reselected after the reload.
    ''' </summary>
    Private Sub uxMyAssignedTasks_CommandCellClick(sender As Object, e As GridViewCellEventArgs) Handles uxMyAssignedTasks.CommandCellClick

        If e.Column.Name = "Start" OrElse e.Column.Name = "Complete" OrElse e.Column.Name = "ignoretask" Then

            Dim UpdateData As Boolean = False

            If e.Column.Name = "Start" Then
                'Start the file
                uxMyAssignedTasks.BeginUpdate()
                workflowEdit.StartTask(DirectCast(uxMyAssignedTasks.CurrentRow.DataBoundItem, WF.Task))
                uxMyAssignedTasks.Refresh()
                uxMyAssignedTasks.EndUpdate()
            ElseIf e.Column.Name = "Complete" Then

                UpdateData = EditRow(DirectCast(uxMyAssignedTasks.CurrentRow.DataBoundItem, WF.Task), True)
            ElseIf e.Column.Name = "ignoreTask" Then

                Dim chk As GridViewCheckBoxColumn = e.Column

                workflowEdit.IgnoreTask(DirectCast(uxMyAssignedTasks.CurrentRow.DataBoundItem, WF.Task), chk.Checked)
                UpdateData = True

            End If

            ' Redraws after any handled command so CellFormatting can re-check which buttons to
            ' show for changed dates.
            uxMyAssignedTasks.BeginUpdate()
            uxMyAssignedTasks.Refresh()
            uxMyAssignedTasks.EndUpdate()

            If UpdateData Then btnRefreshMyAssignedTasks.PerformClick()

        End If

    End Sub

    ''' <summary>
    ''' Cell visuals come from the bound task's values. Status values other than Red, Green or
    ''' Yellow leave the cell image unchanged.
    ''' </summary>
    Private Sub uxMyAssignedFiles_CellFormatting(sender As Object, e As CellFormattingEventArgs) Handles uxMyAssignedFiles.CellFormatting

        If e.Column.Name = "Status" Then
            Dim drv As WF.Task = e.Row.DataBoundItem
            If drv.Status = "Red" Then
                e.CellElement.Image = My.Resources.red_button
            ElseIf drv.Status = "Green" Then
                e.CellElement.Image = My.Resources.green_button
            ElseIf drv.Status = "Yellow" Then
                e.CellElement.Image = My.Resources.yellow_button
            End If
        ElseIf e.Column.Name = "Start" Then
            ' Start shows only for tasks not yet started. Complete shows only for tasks started
            ' but not completed. Both are hidden in the completed-files view.
            If Not DirectCast(e.Row.DataBoundItem, WF.Task).startDate.HasValue AndAlso Not uxMyCompletedFiles.IsChecked Then
                e.CellElement.Visibility = Telerik.WinControls.ElementVisibility.Visible
            Else
                e.CellElement.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
            End If
        ElseIf e.Column.Name = "Complete" Then
            Dim drv As WF.Task = e.Row.DataBoundItem
            If Not drv.completionDate.HasValue AndAlso drv.startDate.HasValue AndAlso Not uxMyCompletedFiles.IsChecked Then
                e.CellElement.Visibility = Telerik.WinControls.ElementVisibility.Visible
            Else
                e.CellElement.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
            End If
        End If

        'Make button background invisible "Border" in cell
        If e.CellElement.GetType Is GetType(GridCommandCellElement) Then
            Dim cmdCell As GridCommandCellElement
            cmdCell = TryCast(e.CellElement, GridCommandCellElement)
            If (cmdCell IsNot Nothing) AndAlso Not CType(e.CellElement.Children(0), RadButtonElement).Image Is Nothing Then
                cmdCell.CommandButton.ButtonFillElement.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
                cmdCell.CommandButton.BorderElement.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
            End If
        End If

        ' Any FileStatus other than Red or Green, including Nothing, shows the yellow flag.
        If e.Column.Name = "FileStatus" Then
            Dim drv As WF.Task = e.Row.DataBoundItem
            If drv.FileStatus = "Red" Then
                e.CellElement.Image = My.Resources.red_flag
            ElseIf drv.FileStatus = "Green" Then
                e.CellElement.Image = My.Resources.green_Flag
            Else
                e.CellElement.Image = My.Resources.yellow_flag
            End If
        End If

    End Sub

    ''' <summary>
    ''' Uses the same Start and Complete visibility rules as the file grid, but without the
    ''' completed-files check.
    ''' </summary>
    Private Sub uxMyassignedTasks_CellFormatting(sender As Object, e As CellFormattingEventArgs) Handles uxMyAssignedTasks.CellFormatting

        If e.Column.Name = "fileNo" Then
            Dim dataRow As WF.Task = e.Row.DataBoundItem

        ElseIf e.Column.Name = "Start" Then
            If Not DirectCast(e.Row.DataBoundItem, WF.Task).startDate.HasValue Then
                e.CellElement.Visibility = Telerik.WinControls.ElementVisibility.Visible
            Else
                e.CellElement.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
            End If
        ElseIf e.Column.Name = "Complete" Then

            Dim data As WF.Task = e.Row.DataBoundItem
            If Not data.completionDate.HasValue AndAlso data.startDate.HasValue Then
                e.CellElement.Visibility = Telerik.WinControls.ElementVisibility.Visible
            Else
                e.CellElement.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
            End If
        End If

        'Make button background invisible "Border" in cell
        If e.CellElement.GetType Is GetType(GridCommandCellElement) Then
            Dim cmdCell As GridCommandCellElement
            cmdCell = TryCast(e.CellElement, GridCommandCellElement)
            If (cmdCell IsNot Nothing) AndAlso Not CType(e.CellElement.Children(0), RadButtonElement).Image Is Nothing Then
                cmdCell.CommandButton.ButtonFillElement.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
                cmdCell.CommandButton.BorderElement.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
            End If
        End If

    End Sub

    ''' <summary>
    ''' The summary value must contain a comma, because arr(1) is read. The text before and after
    ''' the first comma is shown as "first . second".
    ''' </summary>
    Private Sub uxSupervisorgrid_GroupSummaryEvaluate(sender As Object, e As GroupSummaryEvaluationEventArgs) Handles uxSupervisorgrid.GroupSummaryEvaluate
        If e.SummaryItem.Name = "AreaSortOrder" Then
            ' here you can simply split the data and add extra text
            Dim arr = e.Value.ToString().Split(","c)
            e.FormatString = String.Format("{0} . {1}", arr(0), arr(1))
        End If
    End Sub


    ''' <summary>
    ''' Removes the sort prefix from the bucket label, so "3.This Week" shows as "This Week". With
    ''' no placeholder in FormatString, only that text appears.
    ''' </summary>
    Private Sub uxMyAssignedTasks_GroupSummaryEvaluate(sender As Object, e As GroupSummaryEvaluationEventArgs) Handles uxMyAssignedTasks.GroupSummaryEvaluate
        If Not e.Value = "" Then
            ' here you can simply split the data and add extra text
            Dim arr = e.Value.ToString().Split("."c)
            e.FormatString = arr(1)
        End If
    End Sub

    ''' <summary>
    ''' Same comma-splitting format as the supervisor grid, applied to the lkpAreaID summary item.
    ''' It also needs at least one comma in the value.
    ''' </summary>
    Private Sub uxMyAssignedFiles_GroupSummaryEvaluate(sender As Object, e As GroupSummaryEvaluationEventArgs)
        If e.SummaryItem.Name = "lkpAreaID" Then
            ' here you can simply split the data and add extra text
            Dim arr = e.Value.ToString().Split(","c)
            e.FormatString = String.Format("{0} . {1}", arr(0), arr(1))
        End If
    End Sub

End Class
