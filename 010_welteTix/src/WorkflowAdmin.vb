' Provides a Windows Forms admin screen where a client's workflow areas and tasks are added,
' edited, reordered and deleted against a web API. Load fetches areas, tasks and users for the
' client. Selecting an area row fills the area editor, the assigned-user grid and the task grid,
' and selecting a task row fills the task editor. Add, update and reorder actions write a request
' into the shared updateAreas or updateTasks field and start the single BackgroundWorker with a
' "flag~id" string. DoWork posts that request, and RunWorkerCompleted reloads the data and
' reselects the moved row; deletes instead call the API directly on the UI thread.
Imports System.ComponentModel
Imports System.Windows.Forms
Imports welteTix.Models.Credentials
Imports Newtonsoft.Json
Imports Telerik.WinControls
Imports Telerik.WinControls.Data
Imports Telerik.WinControls.UI
Imports Telerik.WinControls.UI.Data

Public Class WorkflowAdmin
  ''' <summary>
  ''' Sent as the ClientID query value when loading, stored on new areas and included in delete
  ''' payloads, so it must be set before the form loads.
  ''' </summary>
  Public clientID As Integer
  Public args() As String
  ''' <summary>
  ''' userName fills every CreatedBy/ModifiedBy value and is also sent, escaped, as the emailAddress
  ''' query value when loading areas and tasks.
  ''' </summary>
  Public creds As LinkCredentials
  ''' <summary>
  ''' The one worker shared by area and task saves; SaveInProgress checks IsBusy first because
  ''' RunWorkerAsync on a busy BackgroundWorker throws InvalidOperationException.
  ''' </summary>
  Public WithEvents _UpdateThread As New BackgroundWorker
  ''' <summary>
  ''' Set while uxTasks_SelectionChanged changes uxStandardTasks in code, so
  ''' uxStandardTasks_SelectedIndexChanged does not overwrite the loaded task description.
  ''' </summary>
  Dim bloading As Boolean
  ''' <summary>
  ''' Last load result; area selection filters its tasks and userassignedtoArea lists locally
  ''' instead of calling the API again.
  ''' </summary>
  Dim tasksandusers As GetAreasAndTasksByClientIDResponse
  ''' <summary>
  ''' Built on the UI thread right before RunWorkerAsync and read by DoWork on the worker thread, so
  ''' it must not be replaced while a save is running.
  ''' </summary>
  Dim updateAreas As AddUpdateAreaRequest
  Dim updateTasks As List(Of tlkpTask)

  ''' <summary>
  ''' One entry per user from AllUsers; the selected flag is what rgAssignedusers shows as ticked,
  ''' and the ticked users become the area's user list on save.
  ''' </summary>
  Dim users As List(Of WFUsers)
  Dim _NewTask As Boolean = False
  ''' <summary>
  ''' Setting it to True switches the task editor to add mode and resets the description, need-by
  ''' combos and standard-task choice; False switches to edit mode and hides the standard-task list.
  ''' </summary>
  Private Property NewTask As Boolean
    Get
      Return _NewTask
    End Get
    Set(value As Boolean)
      _NewTask = value
      If value Then
        btnNewTask.Enabled = False
        uxAddUpdateTask.Text = "Add Task"
        uxNeedByDateVal.SelectedIndex = 0
        uxNeedByDays.SelectedIndex = 0
        rgbTask.Text = "New Task"
        txtTaskDesc.Text = String.Empty
        uxNeedByDateVal.SelectedIndex = 0
        uxNeedByDays.SelectedIndex = 0
        uxStandardTasks.Visible = True
        ' Index 0 is the "no standard task" entry for both the add code and the
        ' SelectedIndexChanged handler, which clears the description here.
        uxStandardTasks.SelectedIndex = 0

      Else
        btnNewTask.Enabled = True
        uxAddUpdateTask.Text = "Update Task"
        rgbTask.Text = "Edit Task"
        uxStandardTasks.Visible = False
      End If
    End Set
  End Property

  Dim _newArea As Boolean
  ''' <summary>
  ''' btnUpdateArea_Click reads this to choose between building a new tlkpArea and editing the
  ''' selected one.
  ''' </summary>
  Public Property NewArea As Boolean
    Get
      Return _newArea
    End Get
    Set(value As Boolean)
      _newArea = value
      If value Then
        btnUpdateArea.Text = "Add Area"
        btnNewArea.Enabled = False
        rgbArea.Text = "New Area"
        ' Index 0 is the "--Please Select--" placeholder inserted by GetTasksAndAreas, meaning no
        ' default user.
        uxDefaultUser.SelectedIndex = 0
      Else
        btnUpdateArea.Text = "Update Area"
        btnNewArea.Enabled = True
        rgbArea.Text = "Update Area"
      End If
    End Set
  End Property
  ''' <summary>
  ''' Clearing runs before the mode switch so the editor and the user ticks are empty when add mode
  ''' starts.
  ''' </summary>
  Private Sub btnNewArea_Click(sender As Object, e As EventArgs) Handles btnNewArea.Click
    ClearArea()
    NewArea = True
  End Sub

  ''' <summary>
  ''' Sends exactly one Arearequest with updateUsers True, so the area's user assignments are saved
  ''' along with its fields.
  ''' </summary>
  Private Sub btnUpdateArea_Click(sender As Object, e As EventArgs) Handles btnUpdateArea.Click
    If SaveInProgress() Then Exit Sub
    Dim Area As New tlkpArea
    If NewArea Then
      If String.IsNullOrEmpty(txtAreaDesc.Text) Then
        MsgBox("Please enter Area Description", MsgBoxStyle.Critical, "Add Area")
        Exit Sub
      Else
        Area.CreatedBy = creds.userName
        Area.Modifedby = creds.userName
        Area.AreaName = txtAreaDesc.Text
        Area.ClientID = clientID
        ' Any index other than the placeholder stores the chosen user's name as the default
        ' assignee.
        If uxDefaultUser.SelectedIndex <> 0 Then
          Area.DefaultAssigneduser = uxDefaultUser.Text
        Else
          Area.DefaultAssigneduser = Nothing
        End If

        ' A new area goes after the current last one: with sort orders 1, 2 and 5 it gets 6, and
        ' an empty grid gives 1.
        Dim listoflistitems As List(Of tlkpArea) = uxAreas.DataSource
        If listoflistitems Is Nothing OrElse listoflistitems.Count = 0 Then
          Area.SortOrder = 1
        Else
          Area.SortOrder = listoflistitems.Max(Function(i) i.SortOrder) + 1
        End If

        updateAreas = New AddUpdateAreaRequest
        updateAreas.areas = New List(Of Arearequest)
        Dim updates As New Arearequest With {.area = Area, .updateUsers = True}
        ' The ticked users in rgAssignedusers become the area's users.
        updates.users = users.Where(Function(i) i.selected).Select(Function(i) i.User).ToList()
        ' The default assignee is added when it is not ticked, so it is always among the users
        ' sent: ticked {A} with default B sends {A, B}.
        If Area.DefaultAssigneduser IsNot Nothing Then
          If Not updates.users.Contains(Area.DefaultAssigneduser) Then
            updates.users.Add(Area.DefaultAssigneduser)
          End If
        End If
        updateAreas.areas.Add(updates)
      End If
    Else
      ' Update mode edits the grid's bound tlkpArea in place, so the row object changes before the
      ' server has accepted the save.
      If uxAreas.SelectedRows IsNot Nothing AndAlso uxAreas.SelectedRows.Count > 0 Then
        Area = uxAreas.SelectedRows(0).DataBoundItem
        Area.Modifedby = creds.userName
        Area.AreaName = txtAreaDesc.Text
        If uxDefaultUser.SelectedIndex <> 0 Then
          Area.DefaultAssigneduser = uxDefaultUser.Text
        Else
          Area.DefaultAssigneduser = Nothing
        End If
        updateAreas = New AddUpdateAreaRequest
        updateAreas.areas = New List(Of Arearequest)
        Dim updates As New Arearequest With {.area = Area, .updateUsers = True}
        updates.users = users.Where(Function(i) i.selected).Select(Function(i) i.User).ToList()
        If Area.DefaultAssigneduser IsNot Nothing Then
          If Not updates.users.Contains(Area.DefaultAssigneduser) Then
            updates.users.Add(Area.DefaultAssigneduser)
          End If
        End If
        updateAreas.areas.Add(updates)

      Else
        MsgBox("Please select a Task to update", MsgBoxStyle.Critical, "Update Task")
        Exit Sub
      End If
    End If

    rwbAreaWaitingBar.Visible = True
    rwbAreaWaitingBar.StartWaiting()

    ' "True" selects the area endpoint in DoWork; id 0 tells the completion handler not to
    ' reselect a row after reloading.
    _UpdateThread.RunWorkerAsync("True~0")
  End Sub

  Private Sub btnNewTask_Click(sender As Object, e As EventArgs) Handles btnNewTask.Click
    ClearTask()
    NewTask = True
  End Sub

  ''' <summary>
  ''' The add path needs a selected area because the task takes its lkpAreaID; in add mode with no
  ''' area selected, control falls to the update branch.
  ''' </summary>
  Private Sub uxAddUpdateTask_Click(sender As Object, e As EventArgs) Handles uxAddUpdateTask.Click
    If SaveInProgress() Then Exit Sub
    Dim task As New tlkpTask
    If NewTask AndAlso uxAreas.SelectedRows IsNot Nothing AndAlso uxAreas.SelectedRows.Count > 0 Then
      If String.IsNullOrEmpty(txtTaskDesc.Text) Then
        MsgBox("Please enter Task Description", MsgBoxStyle.Critical, "Add Task")
        Exit Sub
      Else
        task.CreatedBy = creds.userName
        task.ModifiedBy = creds.userName
        Dim area As tlkpArea = uxAreas.SelectedRows(0).DataBoundItem
        task.lkpAreaID = area.lkpAreaID
        If uxStandardTasks.SelectedIndex <> 0 Then
          ' With ValueMember set to "Key" at load, this is the standard task's dictionary key.
          task.lkpStandardTaskid = uxStandardTasks.SelectedItem.Value
        End If

        ' Stored as the two combo texts joined by one space; uxTasks_SelectionChanged restores it
        ' only if it splits into exactly three parts, e.g. "a b" and "7" give "a b 7".
        task.NeedByDate = uxNeedByDateVal.Text & " " & uxNeedByDays.Text
        Dim listoflistitems As List(Of tlkpTask) = uxTasks.DataSource
        If listoflistitems Is Nothing OrElse listoflistitems.Count = 0 Then
          task.SortOrder = 1
        Else
          task.SortOrder = listoflistitems.Max(Function(i) i.SortOrder) + 1
        End If
        task.TaskName = txtTaskDesc.Text
        task.ExcludeHolidays = ckExcludeHolidays.Checked
      End If

    ElseIf uxTasks.SelectedRows IsNot Nothing AndAlso uxTasks.SelectedRows.Count > 0 Then
      ' Update only changes name, need-by and holiday exclusion; the task's area and standard task
      ' are kept.
      task = uxTasks.SelectedRows(0).DataBoundItem
      task.ModifiedBy = creds.userName
      task.TaskName = txtTaskDesc.Text
      task.NeedByDate = uxNeedByDateVal.Text & " " & uxNeedByDays.Text
      task.ExcludeHolidays = ckExcludeHolidays.Checked
    Else
      MsgBox("Please select a Task to update", MsgBoxStyle.Critical, "Update Task")
      Exit Sub
    End If
    updateTasks = New List(Of tlkpTask)
    updateTasks.Add(task)
    rwbTaskWaitingBar.Visible = True
    rwbTaskWaitingBar.StartWaiting()

    ' "False" selects the task endpoint; 0 means no reselection after the reload.
    _UpdateThread.RunWorkerAsync("False~0")

  End Sub

  ''' <summary>
  ''' Swaps SortOrder with the task shown above and saves both. The grid row index is used as an
  ''' index into the DataSource list, which was bound sorted by SortOrder. Example: at index 2 with
  ''' sort order 3 and sort order 2 above, the two become 2 and 3.
  ''' </summary>
  Private Sub btnTaskUp_Click(sender As Object, e As EventArgs) Handles btnTaskUp.Click
    If SaveInProgress() Then Exit Sub
    If uxTasks.SelectedRows IsNot Nothing AndAlso uxTasks.SelectedRows.Count > 0 AndAlso uxTasks.SelectedRows(0).Index <> 0 Then
      Dim task As tlkpTask = uxTasks.SelectedRows(0).DataBoundItem
      Dim tasks As List(Of tlkpTask) = uxTasks.DataSource
      Try
        Dim _index As Integer = uxTasks.SelectedRows(0).Index
        Dim _task As tlkpTask = tasks(_index)
        Dim _taskToSwap As tlkpTask = tasks(_index - 1)
        Dim _sortorder As Integer = _taskToSwap.SortOrder
        _taskToSwap.SortOrder = _task.SortOrder
        _task.SortOrder = _sortorder
        _taskToSwap.ModifiedBy = creds.userName
        _task.ModifiedBy = creds.userName
        updateTasks = New List(Of tlkpTask)
        updateTasks.Add(_task)
        updateTasks.Add(_taskToSwap)
        rwbTaskWaitingBar.StartWaiting()
        rwbTaskWaitingBar.Visible = True
        ' Passing the moved task's id lets the completion handler reselect it after the task grid
        ' is rebound.
        _UpdateThread.RunWorkerAsync("False~" & _task.lkpTaskID)
      Catch ex As Exception

      End Try
    End If
  End Sub

  Private Sub btnTaskDown_Click(sender As Object, e As EventArgs) Handles btnTaskDown.Click
    If SaveInProgress() Then Exit Sub
    ' The last row cannot move down; the swap is with index + 1, the row shown below.
    If uxTasks.SelectedRows IsNot Nothing AndAlso uxTasks.SelectedRows.Count > 0 AndAlso uxTasks.SelectedRows(0).Index <> uxTasks.Rows.Count - 1 Then
      Dim task As tlkpTask = uxTasks.SelectedRows(0).DataBoundItem
      Dim tasks As List(Of tlkpTask) = uxTasks.DataSource
      Try
        Dim _index As Integer = uxTasks.SelectedRows(0).Index
        Dim _task As tlkpTask = tasks(_index)
        Dim _taskToSwap As tlkpTask = tasks(_index + 1)
        Dim _sortorder As Integer = _taskToSwap.SortOrder
        _taskToSwap.SortOrder = _task.SortOrder
        _task.SortOrder = _sortorder
        _taskToSwap.ModifiedBy = creds.userName
        _task.ModifiedBy = creds.userName
        updateTasks = New List(Of tlkpTask)
        updateTasks.Add(_task)
        updateTasks.Add(_taskToSwap)
        rwbTaskWaitingBar.StartWaiting()
        rwbTaskWaitingBar.Visible = True
        _UpdateThread.RunWorkerAsync("False~" & _task.lkpTaskID)
      Catch ex As Exception

      End Try
    End If
  End Sub


  ''' <summary>
  ''' Runs on the worker thread and touches only the shared request fields and the API. Any
  ''' exception from the call or from deserializing becomes e.Error in RunWorkerCompleted.
  ''' </summary>
  Private Sub _UpdateThread_DoWork(sender As Object, e As DoWorkEventArgs) Handles _UpdateThread.DoWork
    Dim result As Response
    If CBool(e.Argument.ToString.Split("~")(0)) Then
      result = JsonConvert.DeserializeObject(Of Response)(APIFunctions.CallBrariZaAPI(WebMethods.POSTMethod, "workflow/AddUpdateArea", JsonConvert.SerializeObject(updateAreas)))
    Else
      result = JsonConvert.DeserializeObject(Of Response)(APIFunctions.CallBrariZaAPI(WebMethods.POSTMethod, "workflow/AddUpdateTask", JsonConvert.SerializeObject(updateTasks)))
    End If
    ' The response's orderId is overwritten with the whole "flag~id" argument so the completion
    ' handler knows what was saved and what to reselect.
    result.orderId = e.Argument
    e.Result = result
  End Sub

  ''' <summary>
  ''' Runs on the UI thread once the worker finishes. Failures stop both waiting bars and show a
  ''' message. On success the handler reloads the area side or the task side, then reselects the row
  ''' by id.
  ''' </summary>
  Private Sub _UpdateThread_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs) Handles _UpdateThread.RunWorkerCompleted
    If e.Error IsNot Nothing Then
      StopWaitingBars()
      MsgBox(e.Error.Message, MsgBoxStyle.Critical, "Add/Update Area")
      Exit Sub
    End If
    Dim resp As Response = e.Result
    If resp.success Then
      Try
        ' "False~42" reloads tasks and selects task 42; "True~0" reloads areas and selects
        ' nothing. ids(1) is compared with the numbers through VB's implicit conversion.
        Dim ids() As String = resp.orderId.Split("~")
        GetTasksAndAreas(CBool(ids(0)))

        If CBool(ids(0)) Then
          ' Selecting the row raises uxAreas_SelectionChanged, which refills the area editor and
          ' the task grid.
          If ids(1) <> 0 Then
            uxAreas.ClearSelection()
            For Each row As GridViewRowInfo In uxAreas.Rows
              If (CType(row.DataBoundItem, tlkpArea).lkpAreaID = ids(1)) Then
                row.IsSelected = True
                Exit For
              End If
            Next
          End If
          rwbAreaWaitingBar.StopWaiting()
          rwbAreaWaitingBar.Visible = False
        Else
          If ids(1) <> 0 Then
            uxTasks.ClearSelection()
            For Each row As GridViewRowInfo In uxTasks.Rows
              If (CType(row.DataBoundItem, tlkpTask).lkpTaskID = ids(1)) Then
                row.IsSelected = True
                Exit For
              End If
            Next
          End If
          rwbTaskWaitingBar.StopWaiting()
          rwbTaskWaitingBar.Visible = False
        End If
      Catch ex As Exception
        ' Both bars are stopped because a failure here can come from either the area path or the
        ' task path.
        StopWaitingBars()
        MsgBox(ex.Message, MsgBoxStyle.Critical, "Add/Update Area")
      End Try

    Else
      StopWaitingBars()
      MsgBox(resp.ErrorMessage, MsgBoxStyle.Critical, "Add/Update Area")
    End If
  End Sub

  ''' <summary>
  ''' Used on every error path, where the handler does not track which bar was started.
  ''' </summary>
  Private Sub StopWaitingBars()
    rwbAreaWaitingBar.StopWaiting()
    rwbAreaWaitingBar.Visible = False
    rwbTaskWaitingBar.StopWaiting()
    rwbTaskWaitingBar.Visible = False
  End Sub

  ''' <summary>
  ''' Returns True and warns when the worker is busy; every save and reorder handler exits on True.
  ''' </summary>
  Private Function SaveInProgress() As Boolean
    If _UpdateThread.IsBusy Then
      MsgBox("Please wait until the current save has finished.", MsgBoxStyle.Exclamation, Me.Text)
      Return True
    End If
    Return False
  End Function

  ''' <summary>
  ''' Area reorder works like the task version but sends updateUsers False, so user assignments are
  ''' not changed by a move.
  ''' </summary>
  Private Sub btnAreaUp_Click(sender As Object, e As EventArgs) Handles btnAreaUp.Click
    If SaveInProgress() Then Exit Sub
    If uxAreas.SelectedRows IsNot Nothing AndAlso uxAreas.SelectedRows.Count > 0 AndAlso uxAreas.SelectedRows(0).Index <> 0 Then
      Dim tlkpArea As tlkpArea = uxAreas.SelectedRows(0).DataBoundItem
      Dim areas As List(Of tlkpArea) = uxAreas.DataSource
      Try
        Dim _index As Integer = uxAreas.SelectedRows(0).Index
        Dim _area As tlkpArea = areas(_index)
        Dim _areaToSwap As tlkpArea = areas(_index - 1)
        Dim _sortorder As Integer = _areaToSwap.SortOrder
        _areaToSwap.SortOrder = _area.SortOrder
        _area.SortOrder = _sortorder
        _areaToSwap.Modifedby = creds.userName
        _area.Modifedby = creds.userName
        updateAreas = New AddUpdateAreaRequest
        updateAreas.areas = New List(Of Arearequest)
        Dim update1 As New Arearequest With {.updateUsers = False, .area = _area}
        updateAreas.areas.Add(update1)
        Dim update2 As New Arearequest With {.updateUsers = False, .area = _areaToSwap}
        updateAreas.areas.Add(update2)
        rwbAreaWaitingBar.StartWaiting()
        rwbAreaWaitingBar.Visible = True
        _UpdateThread.RunWorkerAsync("True~" & _area.lkpAreaID)
      Catch ex As Exception

      End Try

    End If
  End Sub

  Private Sub btnAreaDown_Click(sender As Object, e As EventArgs) Handles btnAreaDown.Click
    If SaveInProgress() Then Exit Sub
    ' Guards the last row, since the swap partner is the area shown below at index + 1.
    If uxAreas.SelectedRows IsNot Nothing AndAlso uxAreas.SelectedRows.Count > 0 AndAlso uxAreas.SelectedRows(0).Index <> uxAreas.Rows.Count - 1 Then
      Dim tlkpArea As tlkpArea = uxAreas.SelectedRows(0).DataBoundItem
      Dim areas As List(Of tlkpArea) = uxAreas.DataSource
      Try
        Dim _index As Integer = uxAreas.SelectedRows(0).Index
        Dim _area As tlkpArea = areas(_index)
        Dim _areaToSwap As tlkpArea = areas(_index + 1)
        Dim _sortorder As Integer = _areaToSwap.SortOrder
        _areaToSwap.SortOrder = _area.SortOrder
        _area.SortOrder = _sortorder
        _areaToSwap.Modifedby = creds.userName
        _area.Modifedby = creds.userName
        updateAreas = New AddUpdateAreaRequest
        updateAreas.areas = New List(Of Arearequest)
        Dim update1 As New Arearequest With {.updateUsers = False, .area = _area}
        updateAreas.areas.Add(update1)
        Dim update2 As New Arearequest With {.updateUsers = False, .area = _areaToSwap}
        updateAreas.areas.Add(update2)
        rwbAreaWaitingBar.StartWaiting()
        rwbAreaWaitingBar.Visible = True
        _UpdateThread.RunWorkerAsync("True~" & _area.lkpAreaID)
      Catch ex As Exception

      End Try

    End If
  End Sub

  ''' <summary>
  ''' Areas load first, then the standard-task dictionary is bound with its values shown and its
  ''' keys as values.
  ''' </summary>
  Private Sub WorkflowAdmin_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    Text = "Workflow Admin"
    GetTasksAndAreas(True)
    uxStandardTasks.DisplayMember = "Value"
    uxStandardTasks.ValueMember = "Key"
    Dim stds As Dictionary(Of Integer, String) = JsonConvert.DeserializeObject(Of Dictionary(Of Integer, String))(APIFunctions.CallBrariZaAPI(WebMethods.GETMethod, "workflow/GetStandardTasks", ""))
    uxStandardTasks.DataSource = stds
    uxNeedByDays.Items.Clear()
    ' Fills the day combo with "0" to "30", 31 items.
    For i As Integer = 0 To 30
      uxNeedByDays.Items.Add(CStr(i))
    Next
  End Sub

  ''' <summary>
  ''' Always fetches all areas, tasks and users for the client. True rebuilds the user list,
  ''' default-user combo, assigned-user grid and area grid. False only rebinds the task grid for the
  ''' currently selected area, so at least one area row must be selected.
  ''' </summary>
  Private Sub GetTasksAndAreas(UpdateArea As Boolean)
    tasksandusers = JsonConvert.DeserializeObject(Of GetAreasAndTasksByClientIDResponse)(APIFunctions.CallBrariZaAPI(WebMethods.GETMethod, "workflow/GetAreasAndTasksByClientID?ClientID=" & clientID & "&emailAddress=" & Uri.EscapeDataString(creds.userName), ""))
    If tasksandusers.success Then
      If UpdateArea Then
        ' Everyone starts unticked; uxAreas_SelectionChanged later ticks the users assigned to the
        ' selected area.
        users = tasksandusers.AllUsers.Select(Function(e) New WFUsers With {.selected = False, .User = e}).ToList

        Dim userlist = New BindingList(Of String)(tasksandusers.AllUsers)
        ' Because of this placeholder, the user at AllUsers index i sits at combo index i + 1, and
        ' index 0 means no default.
        userlist.Insert(0, "--Please Select--")
        uxDefaultUser.DataSource = userlist
        uxDefaultUser.SelectedIndex = 0
        rgAssignedusers.DataSource = users

        ' Sorting by SortOrder keeps grid row index and list index aligned, which the up and down
        ' buttons rely on.
        uxAreas.DataSource = tasksandusers.areas.OrderBy(Function(i) i.SortOrder).ToList
        ' A client with no areas opens straight into add mode.
        If uxAreas.Rows.Count = 0 Then
          NewArea = True
        End If
      Else
        Dim selectedAreName = CType(uxAreas.SelectedRows(0).DataBoundItem, tlkpArea)
        uxTasks.DataSource = tasksandusers.tasks.Where(Function(i) i.lkpAreaID = selectedAreName.lkpAreaID).OrderBy(Function(i) i.SortOrder).ToList
      End If
    Else
      MsgBox(tasksandusers.ErrorMessage, MsgBoxStyle.Critical, Me.Text)
    End If
  End Sub

  ''' <summary>
  ''' Unticks all users and sorts them by name. Setting DataSource to Nothing first makes the grid
  ''' drop the old list before binding the new one.
  ''' </summary>
  Private Sub ClearArea()
    txtAreaDesc.Text = String.Empty
    users.ForEach(Sub(i) i.selected = False)
    users = users.OrderBy(Function(i) i.User).ToList()
    uxDefaultUser.SelectedIndex = 0
    rgAssignedusers.DataSource = Nothing
    rgAssignedusers.DataSource = users
  End Sub

  Private Sub ClearTask()
    txtTaskDesc.Text = String.Empty
    uxNeedByDateVal.SelectedIndex = 0
    uxNeedByDays.SelectedIndex = 0
  End Sub

  ''' <summary>
  ''' Leaves add mode, clears the editor, then loads the selected area's name, ticked users, default
  ''' assignee and tasks from the cached load result.
  ''' </summary>
  Private Sub uxAreas_SelectionChanged(sender As Object, e As EventArgs) Handles uxAreas.SelectionChanged
    NewArea = False
    ClearArea()
    If uxAreas.SelectedRows IsNot Nothing AndAlso uxAreas.SelectedRows.Count > 0 Then
      Dim selectedArea As tlkpArea = uxAreas.SelectedRows(0).DataBoundItem
      txtAreaDesc.Text = selectedArea.AreaName
      Dim allowedusers = tasksandusers.userassignedtoArea.Where(Function(i) i.lkpAreaID = selectedArea.lkpAreaID).Select(Function(i) i.User).ToList()
      users.ForEach(Sub(i) i.selected = False)
      users.Where(Function(i) allowedusers.Contains(i.User)).ToList.ForEach(Sub(i) i.selected = True)
      ' Ticked users go to the top, then names sort alphabetically: A, B, C with only C assigned
      ' shows C, A, B.
      users = users.OrderByDescending(Function(i) i.selected).ThenBy(Function(i) i.User).ToList()
      rgAssignedusers.DataSource = users
      uxDefaultUser.SelectedIndex = 0
      If Not String.IsNullOrEmpty(selectedArea.DefaultAssigneduser) Then
        uxDefaultUser.SelectedIndex = uxDefaultUser.FindStringExact(selectedArea.DefaultAssigneduser)
      Else
        uxDefaultUser.SelectedIndex = 0
      End If
      ' Tasks come from the cached load, filtered to this area and sorted by SortOrder for the
      ' same index alignment as the area grid.
      uxTasks.DataSource = tasksandusers.tasks.Where(Function(i) i.lkpAreaID = selectedArea.lkpAreaID).OrderBy(Function(i) i.SortOrder).ToList

      ' An area with no tasks switches the task editor to add mode.
      If uxTasks.Rows.Count = 0 Then
        NewTask = True
      End If
    End If
  End Sub

  ''' <summary>
  ''' Leaves add mode and refills the task editor; the need-by combos stay at index 0 unless
  ''' NeedByDate splits into exactly three space-separated parts.
  ''' </summary>
  Private Sub uxTasks_SelectionChanged(sender As Object, e As EventArgs) Handles uxTasks.SelectionChanged
    NewTask = False
    ClearTask()
    If uxTasks.SelectedRows IsNot Nothing AndAlso uxTasks.SelectedRows.Count > 0 Then
      Dim task As tlkpTask = uxTasks.SelectedRows(0).DataBoundItem
      txtTaskDesc.Text = task.TaskName
      If Not String.IsNullOrEmpty(task.NeedByDate) Then
        Dim vals() As String = task.NeedByDate.Split(" ")
        If vals.Count = 3 Then
          uxNeedByDateVal.Text = vals(0) & " " & vals(1)
          uxNeedByDays.Text = vals(2)
        End If
      End If
      ' The flag stops the standard-task handler from replacing the stored task name with the
      ' standard task's text.
      bloading = True
      ' The standard-task list is shown only for tasks linked to one.
      If task.lkpStandardTaskid.HasValue Then
        uxStandardTasks.SelectedValue = task.lkpStandardTaskid
        uxStandardTasks.Visible = True
      Else
        uxStandardTasks.SelectedIndex = 0
        uxStandardTasks.Visible = False
      End If
      bloading = False


    End If
  End Sub


  ''' <summary>
  ''' Handles both need-by combos; the label shows their texts joined with no space between.
  ''' </summary>
  Private Sub uxNeedByDateVal_SelectedIndexChanged(sender As Object, e As PositionChangedEventArgs) Handles uxNeedByDateVal.SelectedIndexChanged, uxNeedByDays.SelectedIndexChanged
    lblNeedBy.Text = String.Empty
    lblNeedBy.Text = uxNeedByDateVal.Text & uxNeedByDays.Text
  End Sub

  ''' <summary>
  ''' Picking a standard task copies its text into the description; going back to index 0 clears it.
  ''' </summary>
  Private Sub uxStandardTasks_SelectedIndexChanged(sender As Object, e As PositionChangedEventArgs) Handles uxStandardTasks.SelectedIndexChanged
    If Not bloading Then
      If uxStandardTasks.SelectedIndex <> 0 Then
        txtTaskDesc.Text = uxStandardTasks.Text
      Else
        txtTaskDesc.Text = String.Empty
      End If
    End If
  End Sub

  ''' <summary>
  ''' The Delete column deletes the selected row's task with isTask True, and on success reloads
  ''' only the task grid for the selected area.
  ''' </summary>
  Private Sub uxTasks_CommandCellClick(sender As Object, e As GridViewCellEventArgs) Handles uxTasks.CommandCellClick
    If e.Column.Name = "Delete" Then
      'messagebox
      Dim theTask = CType(uxTasks.SelectedRows(0).DataBoundItem, tlkpTask)
      If MsgBox("Changes will be only be applied to New files. Are you sure you want to delete this Task?", MsgBoxStyle.YesNo, "Delete Task-" & theTask.TaskName) = vbYes Then
        Dim po = New With {.ID = theTask.lkpTaskID, .isTask = True, .ClientId = clientID}
        Dim resp As Response = JsonConvert.DeserializeObject(Of Response)(APIFunctions.CallBrariZaAPI(WebMethods.POSTMethod, "/workFlow/DeleteTaskArea", JsonConvert.SerializeObject(po)))
        If resp.success Then
          GetTasksAndAreas(False)
        Else
          MsgBox("Error Deleting Task " & Environment.NewLine & resp.ErrorMessage, MsgBoxStyle.Critical, "Delete Task")
        End If
      End If
    End If
  End Sub

  ''' <summary>
  ''' Deleting an area reloads the whole area side, including users and the area grid.
  ''' </summary>
  Private Sub uxAreas_CommandCellClick(sender As Object, e As GridViewCellEventArgs) Handles uxAreas.CommandCellClick
    If e.Column.Name = "Delete" Then
      'messagebox
      Dim theArea = CType(uxAreas.SelectedRows(0).DataBoundItem, tlkpArea)
      If MsgBox("Changes will only be applied to New files. Are you sure you want to delete this Area?", MsgBoxStyle.YesNo, "Delete Area-" & theArea.AreaName) = vbYes Then
        Dim po = New With {.ID = theArea.lkpAreaID, .isTask = False, .ClientId = clientID}
        Dim resp As Response = JsonConvert.DeserializeObject(Of Response)(APIFunctions.CallBrariZaAPI(WebMethods.POSTMethod, "/workFlow/DeleteTaskArea", JsonConvert.SerializeObject(po)))
        If resp.success Then
          GetTasksAndAreas(True)
        Else
          MsgBox("Error Deleting Area " & Environment.NewLine & resp.ErrorMessage, MsgBoxStyle.Critical, "Delete Area")
        End If
      End If
    End If
  End Sub

  ''' <summary>
  ''' Shared by both grids: when a command cell's button has an image, its fill and border are
  ''' collapsed so only the image shows.
  ''' </summary>
  Private Sub uxTasks_CellFormatting(sender As Object, e As CellFormattingEventArgs) Handles uxTasks.CellFormatting, uxAreas.CellFormatting
    If e.CellElement.GetType = GetType(GridCommandCellElement) Then
      Dim cmd As GridCommandCellElement = CType(e.CellElement, GridCommandCellElement)
      If cmd IsNot Nothing AndAlso CType(e.CellElement.Children(0), RadButtonElement).Image IsNot Nothing Then
        cmd.CommandButton.ButtonFillElement.Visibility = ElementVisibility.Collapsed
        cmd.CommandButton.BorderElement.Visibility = ElementVisibility.Collapsed
      End If

    End If
  End Sub

End Class
