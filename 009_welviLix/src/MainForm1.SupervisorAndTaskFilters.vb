' This code runs the workflow side of the main form: a supervisor grid that loads in the
' background, a set of personal task and file views switched by toggle buttons, keyboard shortcuts
' that start, edit or complete tasks, and dialogs to assign, reassign, cancel or add work.
' Supervisor data flows from GetSupervisorViewFiles to the worker's DoWork, which picks an
' endpoint from the checked toggle, and then to RunWorkerCompleted, which binds files and, for
' completed files, their tasks as child rows. The personal views reload by clicking
' btnRefreshMyAssignedTasks. The shared workflowEdit and workflowAdminEdit dialog instances are
' reused, so callers set their properties before each ShowDialog.
Imports welteTix
Imports System.Windows.Forms
Imports Newtonsoft

Partial Public Class MainForm1
    Inherits Telerik.WinControls.UI.RadForm

    ''' <summary>
    ''' Fixes the detail area of an expanded file row at 100 pixels. MaxHeight is set along with
    ''' Height, so the child row cannot grow past that size.
    ''' </summary>
    Private Sub uxMyAssignedFiles_RowFormatting(sender As Object, e As Telerik.WinControls.UI.RowFormattingEventArgs)
        'using row with child
        Dim hierarchyRow As Telerik.WinControls.UI.GridViewHierarchyRowInfo = TryCast(e.RowElement.RowInfo, Telerik.WinControls.UI.GridViewHierarchyRowInfo)

        ' The TryCast gives Nothing for plain data rows and group rows, so only rows that own a
        ' child row are resized.
        If hierarchyRow IsNot Nothing AndAlso hierarchyRow.ChildRow IsNot Nothing Then
            Dim rowHeight As Integer = 100

            hierarchyRow.ChildRow.MaxHeight = rowHeight
            hierarchyRow.ChildRow.Height = rowHeight
        End If
    End Sub

    Private Sub uxMyassignedTasks_RowFormatting(sender As Object, e As Telerik.WinControls.UI.RowFormattingEventArgs) Handles uxMyAssignedTasks.RowFormatting
        ' The DirectCast assumes the formatted row is bound to a WF.Task. The compare is exact and
        ' case-sensitive, so only "Red" turns a row red. The Else branch resets the color because
        ' row elements are recycled while scrolling; without it, a reused element would keep the
        ' red text.
        If DirectCast(e.RowElement.Data.DataBoundItem, WF.Task).Status = "Red" Then
            e.RowElement.ForeColor = Color.Red
        Else
            e.RowElement.ForeColor = Color.Black
        End If
    End Sub

    ''' <summary>
    ''' Any change to this toggle reloads the supervisor grid. The Changing handler below blocks the
    ''' change while a load is running.
    ''' </summary>
    Private Sub uxShowUnassignedFiles_ToggleStateChanged(ByVal sender As Object, ByVal args As Telerik.WinControls.UI.StateChangedEventArgs) Handles uxShowUnassignedFiles.ToggleStateChanged
        GetSupervisorViewFiles()
    End Sub

    ''' <summary>
    ''' Works the same way as the unassigned toggle: any state change starts a reload.
    ''' </summary>
    Private Sub uxShowAssignedFiles_ToggleStateChanged(ByVal sender As Object, ByVal args As Telerik.WinControls.UI.StateChangedEventArgs) Handles uxShowAssignedFiles.ToggleStateChanged
        GetSupervisorViewFiles()
    End Sub

    ''' <summary>
    ''' DoWork reads the toggles while it runs. Cancelling the change while the worker is busy keeps
    ''' the checked toggle matching the data being loaded.
    ''' </summary>
    Private Sub uxShowAssignedFiles_ToggleStateChanging(ByVal sender As System.Object, ByVal args As Telerik.WinControls.UI.StateChangingEventArgs) Handles uxShowAssignedFiles.ToggleStateChanging, uxShowUnassignedFiles.ToggleStateChanging
        If _supervisorViewThread.IsBusy Then
            args.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' BackgroundWorker.RunWorkerAsync throws if the worker is already running, so a busy worker
    ''' makes this call do nothing. The waiting bar shown here is hidden in RunWorkerCompleted,
    ''' which pairs each start with one stop.
    ''' </summary>
    Private Sub GetSupervisorViewFiles()
        If Not _supervisorViewThread.IsBusy Then
            uxSupervisorWaitingBar.Visible = True
            uxSupervisorWaitingBar.StartWaiting()
            _supervisorViewThread.RunWorkerAsync()
        End If
    End Sub

    ''' <summary>
    ''' The order of the checks sets precedence: assigned first, then unassigned, then completed. If
    ''' none is checked, e.Result stays Nothing. An exception thrown here reaches RunWorkerCompleted
    ''' as e.Error.
    ''' </summary>
    Private Sub _supervisorViewThread_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles _supervisorViewThread.DoWork
        'if uxShowUnassigned is check then get unassigned files, if show assigned files is checked, get assigned files, otherwise get completed files


        If uxShowAssignedFiles.IsChecked Then
            Dim assignedFilesResponseJson As String = APIFunctions.CallBrariZaAPI(WebMethods.GETMethod, "WorkFlow/GetAssignedFiles?emailAddress=" + Uri.EscapeDataString(creds.userName) + "&ClientID=" + _clientId.ToString + "&byUser=" + "false", "")
            Dim assignedFilesReponse As WF.AssignedFilesResponse =
                Json.JsonConvert.DeserializeObject(Of WF.AssignedFilesResponse)(assignedFilesResponseJson)

            ' The result is handed to RunWorkerCompleted on the UI thread.
            e.Result = assignedFilesReponse

        ElseIf uxShowUnassignedFiles.IsChecked Then
            ' The unassigned request sends only the user and client id, with no byUser parameter.
            Dim unassignedFilesResponseJson As String = APIFunctions.CallBrariZaAPI(WebMethods.GETMethod, "WorkFlow/GetUnAssignedFiles?emailAddress=" + Uri.EscapeDataString(creds.userName) + "&ClientID=" + _clientId.ToString, "")
            Dim unAssignedFilesReponse As WF.AssignedFilesResponse =
                Json.JsonConvert.DeserializeObject(Of WF.AssignedFilesResponse)(unassignedFilesResponseJson)
            e.Result = unAssignedFilesReponse
        ElseIf uxSVCompletedFiles.IsChecked Then
            ' The completed-files reply also carries the tasks, which the completed handler binds
            ' as child rows.
            Dim completedfilesResponseJson As String = APIFunctions.CallBrariZaAPI(WebMethods.GETMethod, "WorkFlow/GetCompletedFiles?emailAddress=" + Uri.EscapeDataString(creds.userName) + "&ClientID=" + _clientId.ToString, "")
            Dim completedFilesReponse As WF.AssignedFilesResponse =
                Json.JsonConvert.DeserializeObject(Of WF.AssignedFilesResponse)(completedfilesResponseJson)
            e.Result = completedFilesReponse
        End If

    End Sub


    Private Sub _supervisorViewThread_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles _supervisorViewThread.RunWorkerCompleted
        ' RunWorkerCompletedEventArgs.Result throws when Error is set, so the result is read only
        ' after a clean run.
        Dim fileresponse As WF.AssignedFilesResponse = If(e.Error Is Nothing, e.Result, Nothing)

        ' An empty reply (CallBrariZaAPI has shown a failed call) or no option checked leaves the grid as it was.
        If fileresponse Is Nothing Then
            ' Only a thrown error shows a message. A Nothing result with no error passes silently,
            ' but the waiting bar is still hidden below.
            If e.Error IsNot Nothing Then MsgBox(e.Error.Message, MsgBoxStyle.Critical, Me.Text)
        ElseIf fileresponse.success Then
            ' The selection is cleared before rebinding so it does not point at a row from the
            ' previous list.
            uxSupervisorgrid.ClearSelection()
            uxSupervisorgrid.DataSource = fileresponse.files
            ' The child template is reset on every load, so tasks and grouping from the completed
            ' view do not carry over into the assigned or unassigned views.
            uxSupervisorgrid.Templates(0).DataSource = Nothing
            uxSupervisorgrid.Templates(0).GroupDescriptors.Clear()
            If uxSVCompletedFiles.IsChecked Then

                'setup grouping and populate detail grid
                uxSupervisorgrid.Templates(0).DataSource = fileresponse.tasks
                ' One descriptor holding two names makes a single group level keyed on both
                ' fields, so areas are ordered by AreaSortOrder and then by AreaName.
                Dim areaGroup As New Telerik.WinControls.Data.GroupDescriptor
                areaGroup.GroupNames.Add("AreaSortOrder", System.ComponentModel.ListSortDirection.Ascending)
                areaGroup.GroupNames.Add("AreaName", System.ComponentModel.ListSortDirection.Ascending)
                uxSupervisorgrid.Templates(0).GroupDescriptors.Add(areaGroup)
                ' Completed files offer neither Assign nor Cancel.
                uxSupervisorgrid.Columns("Assign").IsVisible = False
                uxSupervisorgrid.Columns("Cancel").IsVisible = False
            Else
                ' Assign shows for both assigned and unassigned files. Cancel is first hidden and
                ' then shown only for assigned files.
                uxSupervisorgrid.Columns("Assign").IsVisible = True
                uxSupervisorgrid.Columns("Cancel").IsVisible = False
                If uxShowAssignedFiles.IsChecked Then
                    uxSupervisorgrid.Columns("Cancel").IsVisible = True
                End If

            End If

            ' The row height is applied after each successful bind.
            uxSupervisorgrid.TableElement.RowHeight = 40
        Else
            ' A reply that arrives with success False shows the server's message, and the grid
            ' keeps its old data.
            MsgBox(fileresponse.ErrorMessage, MsgBoxStyle.Critical, Me.Text)
        End If

        ' This runs on every completion path, so the bar started in GetSupervisorViewFiles always
        ' stops.
        uxSupervisorWaitingBar.Visible = False
        uxSupervisorWaitingBar.StopWaiting()

    End Sub

    ''' <summary>
    ''' Keys act only on child rows (Parent set), that is, tasks under a file. A file's group header
    ''' row has no bound item and is skipped; the exact-type check skips any row whose bound item is
    ''' not a WF.Task.
    ''' </summary>
    Private Sub uxMyAssignedFiles_KeyDown(sender As Object, e As KeyEventArgs) Handles uxMyAssignedFiles.KeyDown
        'if S is pressed start work if row is a task not a file
        If uxMyAssignedFiles.CurrentRow IsNot Nothing AndAlso uxMyAssignedFiles.CurrentRow.Parent IsNot Nothing AndAlso uxMyAssignedFiles.CurrentRow.DataBoundItem IsNot Nothing Then

            ' Only E and C can set this flag. S updates the task in place and does not reload.
            Dim updated As Boolean = False

            If e.KeyCode = Keys.S Then
                ' The exact type compare rejects any other bound item, including a subclass of
                ' WF.Task.
                If uxMyAssignedFiles.CurrentRow.DataBoundItem.GetType() = GetType(WF.Task) Then
                    ' BeginUpdate and EndUpdate wrap the start and the refresh, so the grid
                    ' repaints once with the task's new state.
                    uxMyAssignedFiles.BeginUpdate()
                    workflowEdit.StartTask(uxMyAssignedFiles.CurrentRow.DataBoundItem)
                    uxMyAssignedFiles.Refresh()
                    uxMyAssignedFiles.EndUpdate()
                End If
            ElseIf e.KeyCode = Keys.E Then
                'if e then edit task
                workflowEdit.complete = False
                ' complete is set before the type check, and EditRow sets it again. EditRow
                ' returns False for a task that has not started, so no reload follows.
                If uxMyAssignedFiles.CurrentRow.DataBoundItem.GetType() = GetType(WF.Task) Then
                    updated = EditRow(uxMyAssignedFiles.CurrentRow.DataBoundItem, False)
                End If
            ElseIf e.KeyCode = Keys.C Then
                'if C then complete task
                workflowEdit.complete = True
                If uxMyAssignedFiles.CurrentRow.DataBoundItem.GetType() = GetType(WF.Task) Then
                    ' openFile takes the task's file number only on the complete path, before the
                    ' dialog opens.
                    openFile = DirectCast(uxMyAssignedFiles.CurrentRow.DataBoundItem, WF.Task).fileno
                    updated = EditRow(uxMyAssignedFiles.CurrentRow.DataBoundItem, True)
                End If
            End If

            ' Clicking the refresh button reuses the same reload as the button itself.
            If updated Then
                btnRefreshMyAssignedTasks.PerformClick()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Unlike the file grid, this grid has no parent or type check. Every bound item goes straight
    ''' to StartTask or EditRow.
    ''' </summary>
    Private Sub uxMyAssignedTasks_KeyDown(sender As Object, e As KeyEventArgs) Handles uxMyAssignedTasks.KeyDown
        ' A group header row has no bound task, so the keys act on task rows only.
        If uxMyAssignedTasks.CurrentRow IsNot Nothing AndAlso uxMyAssignedTasks.CurrentRow.DataBoundItem IsNot Nothing Then
            Dim updated As Boolean = False
            If e.KeyCode = Keys.S Then
                uxMyAssignedTasks.BeginUpdate()
                workflowEdit.StartTask(uxMyAssignedTasks.CurrentRow.DataBoundItem)
                uxMyAssignedTasks.Refresh()
                uxMyAssignedTasks.EndUpdate()
            ElseIf e.KeyCode = Keys.E Then
                updated = EditRow(uxMyAssignedTasks.CurrentRow.DataBoundItem, False)
            ElseIf e.KeyCode = Keys.C Then
                updated = EditRow(uxMyAssignedTasks.CurrentRow.DataBoundItem, True)
            End If

            If updated Then
                btnRefreshMyAssignedTasks.PerformClick()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns Object holding a Boolean: True only when the edit dialog reports an update. A task
    ''' with no startDate is refused before the dialog opens. For example, a task without a start
    ''' and complete set to True shows "Please start the task before attempting to complete" and
    ''' returns False, so the caller does not refresh.
    ''' </summary>
    Private Function EditRow(ByVal row As WF.Task, ByVal complete As Boolean)
        'check if task is started
        If Not row.startDate.HasValue Then
            Dim message As String
            If complete Then
                message = "Please start the task before attempting to complete"
            Else
                message = "Please start the task before editing it"
            End If

            MsgBox(message, MsgBoxStyle.Critical, Me.Text)
            Return False
        End If

        ' This overrides any value the caller set earlier, so the flag always matches this call.
        workflowEdit.complete = complete ' set complete flag.

        workflowEdit.EditRow(row)
        workflowEdit.ShowDialog()
        ' updated is read after the modal dialog closes, so it reflects that dialog session.
        Return workflowEdit.updated
    End Function

    Private Sub uxMyAssignedFiles_CellValueChanged(sender As Object, e As Telerik.WinControls.UI.GridViewCellEventArgs) Handles uxMyAssignedFiles.CellValueChanged
        ' ToLower lets the column named "ignoreTask" match. Changes to any other column are
        ' ignored.
        If e.Column.Name.ToLower = "ignoretask" Then
            ' The current row's bound item is assumed to be a WF.Task. Its ignoreTask value at
            ' event time is sent as "True" or "False".
            Dim selectedTask As WF.Task = uxMyAssignedFiles.CurrentRow.DataBoundItem

            Dim resp As WF.Response = Json.JsonConvert.DeserializeObject(Of WF.Response)(APIFunctions.CallBrariZaAPI(WebMethods.GETMethod, "/Workflow/IgnoreTask?TaskID=" + selectedTask.TaskID.ToString + "&ignore=" + selectedTask.ignoreTask.ToString, ""))

            ' An empty reply makes resp Nothing. resp?.success then gives Nothing, which If treats
            ' as False, so the error branch runs.
            If resp?.success Then
                uxMyAssignedFiles.BeginUpdate()
                ' Status is cleared locally inside one update block, and then the list is
                ' reloaded.
                selectedTask.Status = ""
                uxMyAssignedFiles.Refresh()
                uxMyAssignedFiles.EndUpdate()

                btnRefreshMyAssignedTasks.PerformClick()
            Else
                MsgBox(resp?.ErrorMessage, MsgBoxStyle.Critical, "Update Task")
            End If
        End If
    End Sub

    Private Sub uxMyAssignedTasks_CellValueChanged(sender As Object, e As Telerik.WinControls.UI.GridViewCellEventArgs) Handles uxMyAssignedTasks.CellValueChanged
        If e.Column.Name.ToLower = "ignoretask" Then
            ' This uses the same flow as the file grid: send the ignore flag, clear Status and
            ' reload on success.
            Dim selectedTask As WF.Task = uxMyAssignedTasks.CurrentRow.DataBoundItem

            Dim resp As WF.Response = Json.JsonConvert.DeserializeObject(Of WF.Response)(APIFunctions.CallBrariZaAPI(WebMethods.GETMethod, "/Workflow/IgnoreTask?TaskID=" + selectedTask.TaskID.ToString + "&ignore=" + selectedTask.ignoreTask.ToString, ""))

            ' As in the file grid, a Nothing reply falls through to the error message.
            If resp?.success Then
                uxMyAssignedTasks.BeginUpdate()
                selectedTask.Status = ""
                uxMyAssignedTasks.Refresh()
                uxMyAssignedTasks.EndUpdate()

                btnRefreshMyAssignedTasks.PerformClick()
            Else
                MsgBox(resp?.ErrorMessage, MsgBoxStyle.Critical, "Update Task")
            End If
        End If
    End Sub

    ''' <summary>
    ''' In the completed view, a double-click only flips the row's expansion. Otherwise it opens the
    ''' shared admin dialog in assign mode, setting every property first because the instance is
    ''' reused. The grid reloads after the dialog closes whether or not anything changed.
    ''' </summary>
    Private Sub uxSupervisorgrid_DoubleClick(sender As Object, e As EventArgs) Handles uxSupervisorgrid.DoubleClick
        If uxSupervisorgrid.SelectedRows IsNot Nothing AndAlso uxSupervisorgrid.SelectedRows.Count > 0 Then

            If uxSVCompletedFiles.IsChecked Then
                uxSupervisorgrid.SelectedRows(0).IsExpanded = Not (uxSupervisorgrid.SelectedRows(0).IsExpanded)
                Exit Sub
            End If

            'open file
            Dim row As WF.files = uxSupervisorgrid.SelectedRows(0).DataBoundItem
            workflowAdminEdit.isreassign = False
            workflowAdminEdit.creds = creds
            workflowAdminEdit._clientID = _clientId
            workflowAdminEdit.userstoArea = userstoArea
            workflowAdminEdit.ccMasterID = row.ccmasterid
            workflowAdminEdit.Text = "Assign/Reassign File - " + row.fileno
            workflowAdminEdit.ShowDialog()
            btnRefreshSupervisorView.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' Opens the admin dialog in reassign mode for the current row. Unlike the supervisor
    ''' double-click, it reloads only when the dialog reports updateData.
    ''' </summary>
    Private Sub rgMyAssignFiles_DoubleClick(sender As Object, e As EventArgs) Handles rgMyAssignFiles.DoubleClick
        If rgMyAssignFiles.SelectedRows IsNot Nothing AndAlso rgMyAssignFiles.SelectedRows.Count > 0 Then
            'open file
            Dim row As WF.files = rgMyAssignFiles.CurrentRow.DataBoundItem

            workflowAdminEdit.isreassign = True
            workflowAdminEdit.creds = creds
            workflowAdminEdit._clientID = _clientId
            workflowAdminEdit.userstoArea = userstoArea
            workflowAdminEdit.ccMasterID = row.ccmasterid
            workflowAdminEdit.Text = "Assign/Reassign File - " + row.fileno
            workflowAdminEdit.ShowDialog()
            If workflowAdminEdit.updateData Then
                btnRefreshMyAssignedTasks.PerformClick()
            End If
        End If
    End Sub

    Private Sub btnRefreshSupervisorView_Click(sender As Object, e As EventArgs) Handles btnRefreshSupervisorView.Click
        GetSupervisorViewFiles()
    End Sub

    ''' <summary>
    ''' Flips the first selected row between expanded and collapsed.
    ''' </summary>
    Private Sub uxMyAssignedFiles_DoubleClick(sender As Object, e As EventArgs) Handles uxMyAssignedFiles.DoubleClick
        If uxMyAssignedFiles.SelectedRows IsNot Nothing AndAlso uxMyAssignedFiles.SelectedRows.Count > 0 Then
            If uxMyAssignedFiles.SelectedRows(0).IsExpanded Then
                uxMyAssignedFiles.SelectedRows(0).IsExpanded = False
                Exit Sub
            End If

            uxMyAssignedFiles.SelectedRows(0).IsExpanded = True

        End If
    End Sub

    ''' <summary>
    ''' Builds a separate credentials object that copies only the user name and password for the
    ''' admin window. Using disposes the window after it closes, and the task list then reloads.
    ''' </summary>
    Private Sub btnWorkflowAdmin_Click(sender As Object, e As EventArgs) Handles btnWorkflowAdmin.Click
        Dim admincreds As New Models.Credentials.LinkCredentials

        admincreds.userName = creds.userName
        admincreds.userPassword = creds.userPassword

        Using admin As New WorkflowAdmin
            admin.clientID = _clientId
            admin.args = args
            admin.creds = admincreds
            admin.ShowDialog()
        End Using

        btnRefreshMyAssignedTasks.PerformClick()

    End Sub

    ''' <summary>
    ''' Each view handler acts only when its toggle becomes checked, so a toggle turning off does
    ''' nothing. The by-task view hides the assignee and shows the start, complete and ignore
    ''' columns.
    ''' </summary>
    Private Sub uxByTask_ToggleStateChanged(ByVal sender As Object, ByVal args As Telerik.WinControls.UI.StateChangedEventArgs) Handles uxByTask.ToggleStateChanged
        If uxByTask.IsChecked Then
            uxMyAssignedFiles.Visible = False
            uxMyAssignedTasks.Visible = True
            rgMyAssignFiles.Visible = False
            uxMyAssignedTasks.Columns("AssignedUser").IsVisible = False
            uxMyAssignedTasks.Columns("Complete").IsVisible = True
            uxMyAssignedTasks.Columns("Start").IsVisible = True
            uxMyAssignedTasks.Columns("ignoreTask").IsVisible = True
            btnRefreshMyAssignedTasks.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' This is the reverse of the by-task column setup: the assignee is shown, and the action
    ''' columns are hidden so the keys and ignore box are not offered.
    ''' </summary>
    Private Sub uxAllTasks_ToggleStateChanged(sender As Object, args As Telerik.WinControls.UI.StateChangedEventArgs) Handles uxAllTasks.ToggleStateChanged
        If uxAllTasks.IsChecked Then
            uxMyAssignedFiles.Visible = False
            uxMyAssignedTasks.Visible = True
            rgMyAssignFiles.Visible = False
            uxMyAssignedTasks.Columns("AssignedUser").IsVisible = True
            uxMyAssignedTasks.Columns("Complete").IsVisible = False
            uxMyAssignedTasks.Columns("Start").IsVisible = False
            uxMyAssignedTasks.Columns("ignoreTask").IsVisible = False
            btnRefreshMyAssignedTasks.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' The file view shows only the file grid and then reloads.
    ''' </summary>
    Private Sub uxByFile_ToggleStateChanged(ByVal sender As Object, ByVal args As Telerik.WinControls.UI.StateChangedEventArgs) Handles uxByFile.ToggleStateChanged
        If uxByFile.IsChecked Then
            uxMyAssignedFiles.Visible = True
            uxMyAssignedTasks.Visible = False
            rgMyAssignFiles.Visible = False
            btnRefreshMyAssignedTasks.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' This view loads directly on the UI thread instead of through the refresh button. An empty
    ''' reply binds Nothing and clears the grid. The ignoreTask column is left as the previous view
    ''' set it.
    ''' </summary>
    Private Sub uxTasksCreatedbyme_ToggleStateChanged(ByVal sender As Object, ByVal args As Telerik.WinControls.UI.StateChangedEventArgs) Handles uxTasksCreatedbyme.ToggleStateChanged
        If uxTasksCreatedbyme.IsChecked Then
            Dim tasksByMeResponseJson As String = APIFunctions.CallBrariZaAPI(WebMethods.GETMethod, "Workflow/GetTasksCreatedBy?emailAddress=" + Uri.EscapeDataString(creds.userName) + "&ClientID=" + _clientId.ToString, "")
            Dim taskResponse As WF.GetTasksAssignedToUserresponse = Json.JsonConvert.DeserializeObject(Of WF.GetTasksAssignedToUserresponse)(tasksByMeResponseJson)

            uxMyAssignedTasks.DataSource = taskResponse?.tasks
            uxMyAssignedTasks.GroupDescriptors.Clear()
            Dim taskGroup As New Telerik.WinControls.Data.GroupDescriptor
            taskGroup.GroupNames.Add("Grouping", System.ComponentModel.ListSortDirection.Ascending)
            uxMyAssignedTasks.GroupDescriptors.Add(taskGroup)

            uxMyAssignedFiles.Visible = False
            uxMyAssignedTasks.Visible = True
            rgMyAssignFiles.Visible = False
            uxMyAssignedTasks.Columns("AssignedUser").IsVisible = True
            uxMyAssignedTasks.Columns("Complete").IsVisible = False
            uxMyAssignedTasks.Columns("Start").IsVisible = False
        End If
    End Sub

    ''' <summary>
    ''' The completed-files view reuses the file grid and reloads.
    ''' </summary>
    Private Sub UxMyCompletedFiles_ToggleStateChanged(ByVal sender As Object, ByVal args As Telerik.WinControls.UI.StateChangedEventArgs) Handles uxMyCompletedFiles.ToggleStateChanged
        If uxMyCompletedFiles.IsChecked Then
            uxMyAssignedFiles.Visible = True
            uxMyAssignedTasks.Visible = False
            rgMyAssignFiles.Visible = False
            btnRefreshMyAssignedTasks.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' Checks run in this order: description, need-by date, then file number. Each failure shows a
    ''' message and reopens the add-task popup so the entry can be fixed.
    ''' </summary>
    Private Sub btnAddOtherTask_Click(sender As Object, e As EventArgs) Handles btnAddOtherTask.Click
        If String.IsNullOrEmpty(txtTaskDescOthertask.Text.Trim) Then
            MsgBox("Please enter task Description", MsgBoxStyle.Critical, Me.Text)
            uxAddTask.PopupEditorElement.ShowPopup()
            Exit Sub
        End If
        ' DateTime.MinValue counts as no date entered.
        If uxONeedBy.Value = DateTime.MinValue Then
            MsgBox("Please enter Need By Date", MsgBoxStyle.Critical, Me.Text)
            uxAddTask.PopupEditorElement.ShowPopup()
            Exit Sub
        End If

        'lookup ccMasterId with file number if one is entered

        Dim ccmasterID As Long = 0

        ' The file number is optional. When it is blank, ccmasterID stays 0 and is sent with an
        ' empty fileNo.
        If Not String.IsNullOrEmpty(txtFileNumOtherTask.Text.Trim) Then
            Using client As New welteTix.ccLink.TelteNexClient
                ccmasterID = client.GetCCMasterIdByClientIdAndFileNo(_clientId, txtFileNumOtherTask.Text.Trim)
            End Using

            ' A lookup that returns 0 means the number was not found for this client, and no task
            ' is created.
            If ccmasterID = 0 Then
                MsgBox("File Number " + txtFileNumOtherTask.Text + " does not exist. Please verify.", MsgBoxStyle.Critical, Me.Text)
                uxAddTask.PopupEditorElement.ShowPopup()
                Exit Sub
            End If
        End If


        ' The anonymous type is serialized with its property names as written, for example
        ' {"fileNo":"","ccMasterID":0,...}.
        Dim newTask = New With {.fileNo = txtFileNumOtherTask.Text.Trim, .ccMasterID = ccmasterID, .ClientID = _clientId, .TaskDesc = txtTaskDescOthertask.Text.Trim, .NeedBy = uxONeedBy.Value, .CreatedBy = creds.userName, .AssignedTo = uxAssignedToOtherTask.Text}

        Dim response As WF.Response = Json.JsonConvert.DeserializeObject(Of WF.Response)(APIFunctions.CallBrariZaAPI(WebMethods.POSTMethod, "Workflow/CreatenewTask", Json.JsonConvert.SerializeObject(newTask)))

        ' On success, the form is reset for the next task: need-by becomes today and the assignee
        ' goes back to the current user.
        If response?.success Then
            MsgBox("Task Added", MsgBoxStyle.Information, "Add Task")
            txtTaskDescOthertask.Text = ""
            uxONeedBy.Value = DateTime.Today
            uxAssignedToOtherTask.Text = creds.userName
            txtFileNumOtherTask.Text = ""
        Else
            MsgBox("Error adding Task - " + response?.ErrorMessage, MsgBoxStyle.Critical, "Add Task")
        End If

    End Sub

    ''' <summary>
    ''' A command cell opens the same reassign dialog as a double-click and reloads only when
    ''' updateData is set.
    ''' </summary>
    Private Sub rgMyAssignFiles_CommandCellClick(sender As Object, e As Telerik.WinControls.UI.GridViewCellEventArgs) Handles rgMyAssignFiles.CommandCellClick
        If Not rgMyAssignFiles.SelectedRows Is Nothing Then
            If rgMyAssignFiles.SelectedRows Is Nothing OrElse rgMyAssignFiles.SelectedRows.Count = 0 Then
                Exit Sub
            End If
            'open file
            Dim row As WF.files = rgMyAssignFiles.CurrentRow.DataBoundItem

            workflowAdminEdit.isreassign = True
            workflowAdminEdit.creds = creds
            workflowAdminEdit._clientID = _clientId
            workflowAdminEdit.userstoArea = userstoArea
            workflowAdminEdit.ccMasterID = row.ccmasterid
            workflowAdminEdit.Text = "Assign/Reassign File - " + row.fileno
            workflowAdminEdit.ShowDialog()

            If workflowAdminEdit.updateData Then
                btnRefreshMyAssignedTasks.PerformClick()
            End If
        End If
    End Sub

    ''' <summary>
    ''' The clicked column decides the action. Assign opens the dialog in assign mode. Cancel sends
    ''' the cancel request for the selected file.
    ''' </summary>
    Private Sub uxSupervisorgrid_CommandCellClick(sender As Object, e As Telerik.WinControls.UI.GridViewCellEventArgs) Handles uxSupervisorgrid.CommandCellClick
        If Not uxSupervisorgrid.SelectedRows Is Nothing Then
            If uxSupervisorgrid.SelectedRows Is Nothing OrElse uxSupervisorgrid.SelectedRows.Count = 0 Then
                Exit Sub
            End If
            'open file
            Dim row As WF.files = uxSupervisorgrid.SelectedRows(0).DataBoundItem
            If e.Column.Name = "Assign" Then
                workflowAdminEdit.isreassign = False
                workflowAdminEdit.creds = creds
                workflowAdminEdit._clientID = _clientId
                workflowAdminEdit.userstoArea = userstoArea
                workflowAdminEdit.ccMasterID = row.ccmasterid
                workflowAdminEdit.Text = "Assign/Reassign File - " + row.fileno
                workflowAdminEdit.ShowDialog()

                If workflowAdminEdit.updateData Then
                    btnRefreshSupervisorView.PerformClick()
                End If
            ElseIf e.Column.Name = "Cancel" Then
                ' String.Format places the escaped user into {0}, the client id into {1} and the
                ' file's ccmasterid into {2}. The untyped reply is converted to Boolean, so only a
                ' reply that reads as true reloads the grid.
                Dim resp As Boolean = Json.JsonConvert.DeserializeObject(APIFunctions.CallBrariZaAPI(WebMethods.GETMethod, String.Format("WorkFlow\CancelWFFile?emailAddress={0}&ClientID={1}&ccMasterID={2}", Uri.EscapeDataString(creds.userName), _clientId, row.ccmasterid), ""))
                If resp Then
                    btnRefreshSupervisorView.PerformClick()
                Else
                    MsgBox("Error cancelling file. Please try again", MsgBoxStyle.Critical, "Cancel")
                End If

            End If
        End If
    End Sub

    ''' <summary>
    ''' The reassign view shows only rgMyAssignFiles and then reloads.
    ''' </summary>
    Private Sub UxReassignFiles_ToggleStateChanged(ByVal sender As Object, args As Telerik.WinControls.UI.StateChangedEventArgs) Handles uxReassignFiles.ToggleStateChanged
        If uxReassignFiles.IsChecked Then
            uxMyAssignedFiles.Visible = False
            uxMyAssignedTasks.Visible = False
            rgMyAssignFiles.Visible = True
            btnRefreshMyAssignedTasks.PerformClick()
        End If
    End Sub


End Class
