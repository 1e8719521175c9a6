' Runs the workflow feature end to end. An admin form defines an area with its user and a task;
' then a saved file moves through the supervisor view's unassigned, assigned and completed lists
' as the assignment editor assigns it and the task editor completes its task. WorkflowJob holds
' one set of credentials. It drives each form by calling its DoWork and click handlers by name,
' and reads DoWorkEventArgs.Result or grid data. The test's calls run in order: the area and task
' exist before the file is saved, and Assign comes before WorkMyTasks. One test points the forms
' at a listener that returns empty answers.
Imports System.ComponentModel

''' <summary>
''' The workflow through the back end's stand-in: 010's WorkflowAdmin sets up an area and its task, and
''' 009's supervisor view, assignment editor (WorkflowAdminEdit), task list and task editor (WorkFlowEdit)
''' take a synced file from unassigned to assigned to completed; its actions when the back end sends nothing back.
''' </summary>
<Collection("Forms")>
Public Class WorkflowTests

    ''' <summary>
    ''' Deriving from MarshalByRefObject lets the job be created in another application domain and
    ''' called through a proxy.
    ''' </summary>
    Public Class WorkflowJob
        Inherits MarshalByRefObject

        ''' <summary>
        ''' The one user for every form; its userName is also the area's user and default assignee.
        ''' </summary>
        Private ReadOnly ann As New welteTix.Models.Credentials.LinkCredentials With {.userName = "ann@example.com", .userPassword = "pw"}

        ''' <summary>
        ''' Runs the admin form's update DoWork on the calling thread and reads success from the
        ''' Response it leaves in Result. In SetUpArea the argument starting True goes with pending
        ''' areas and the one starting False with pending tasks.
        ''' </summary>
        Private Shared Function Saved(admin As welteTix.WorkflowAdmin, argument As String) As Boolean
            Dim e As New DoWorkEventArgs(argument)
            Invoke(admin, "_UpdateThread_DoWork", admin, e)
            Return CType(e.Result, welteTix.Response).success
        End Function

        ''' <summary>010's admin form adds an area worked by Ann and a task in it.</summary>
        Public Function SetUpArea() As String()
            Using admin As New welteTix.WorkflowAdmin With {.clientID = 7, .creds = ann}
                Dim area As New welteTix.tlkpArea With {.AreaName = "Title", .ClientID = 7, .SortOrder = 1, .DefaultAssigneduser = ann.userName}
                ' updateUsers is set so the user list is sent together with the area.
                SetMember(admin, "updateAreas", New welteTix.AddUpdateAreaRequest With {.areas = New List(Of welteTix.Arearequest) From {
                    New welteTix.Arearequest With {.area = area, .updateUsers = True, .users = New List(Of String) From {ann.userName}}}})
                Dim areaSaved = Saved(admin, "True~0")
                ' Reloading gives the saved area the id the back end assigned, and the task below
                ' needs that id as its lkpAreaID.
                Invoke(admin, "GetTasksAndAreas", True)
                Dim areas = CType(CType(Member(admin, "uxAreas"), Telerik.WinControls.UI.RadGridView).DataSource, List(Of welteTix.tlkpArea))
                SetMember(admin, "updateTasks", New List(Of welteTix.tlkpTask) From {
                    New welteTix.tlkpTask With {.lkpAreaID = areas(0).lkpAreaID, .TaskName = "Order title", .SortOrder = 1, .NeedByDate = "ClosingDate - 2"}})
                Return {CStr(areaSaved), String.Join(",", areas.Select(Function(a) a.AreaName)), CStr(Saved(admin, "False~0"))}
            End Using
        End Function

        ''' <summary>The area, selected on load, gets its task edited (Update Task), then Update Area: the area's
        ''' users and default user as the back end keeps them after.</summary>
        Public Function EditTaskThenUpdateArea() As String
            Using admin As New welteTix.WorkflowAdmin With {.clientID = 7, .creds = ann}
                Invoke(admin, "WorkflowAdmin_Load", admin, EventArgs.Empty)
                Dim worker = CType(Member(admin, "_UpdateThread"), BackgroundWorker)
                CType(Member(admin, "txtTaskDesc"), Telerik.WinControls.UI.RadTextBox).Text = "Order title and tax certificate"
                ' Each click may start the update worker. Waiting while it is busy, with DoEvents
                ' pumping messages so its completion can run, keeps the second click from calling
                ' RunWorkerAsync on a busy worker, which BackgroundWorker rejects.
                For Each button In {"uxAddUpdateTask_Click", "btnUpdateArea_Click"}
                    Invoke(admin, button, admin, EventArgs.Empty)
                    While worker.IsBusy
                        Application.DoEvents()
                    End While
                Next
                ' Read only after both saves have finished. The expected string is the area's
                ' users joined by commas, then its default user.
                Dim tasksandusers = CType(Member(admin, "tasksandusers"), welteTix.GetAreasAndTasksByClientIDResponse)
                Return String.Join(",", tasksandusers.userassignedtoArea.Select(Function(u) u.User)) & " " & tasksandusers.areas.Single().DefaultAssigneduser
            End Using
        End Function

        Public Function SaveFile(fileNo As String) As Long
            Using c As New welteTix.ccLink.TelteNexClient
                ' Only status and closing date are filled; the closing date is what the task's
                ' need-by date is counted from.
                c.SaveFullFile(fileNo, "1007", New welteTix.ccLink.FullFile With {
                    .CCMaster = New welteTix.ccLink.CCMASTER With {.FILENO = fileNo, .FILESTATUS = "O", .CLOSEDATE = #1/8/2021#}})
                ' The file is saved under client number 1007 but looked up by client id 7, the
                ' pair the clients record seeded by the test joins.
                Return c.GetCCMasterIdByClientIdAndFileNo(7, fileNo)
            End Using
        End Function

        ''' <summary>
        ''' Load is never run. The handlers invoked on this form read only the client id and
        ''' credentials set here.
        ''' </summary>
        Private Function Dashboard() As welviLix.MainForm1
            Dim form As New welviLix.MainForm1
            SetMember(form, "_clientId", 7)
            SetMember(form, "creds", ann)
            Return form
        End Function

        ''' <summary>The supervisor view's files with one of its buttons checked.</summary>
        Public Function Supervisor(button As String) As String
            Using form = Dashboard()
                ' The view's worker (made in Load) loads the list when a button is checked.
                Dim worker As New BackgroundWorker
                ' The worker is never started by this code. If checking the button starts it, the
                ' loop below waits for that run before the form is disposed.
                SetMember(form, "_supervisorViewThread", worker)
                CType(Member(form, button), Telerik.WinControls.UI.RadRadioButton).IsChecked = True
                Dim e As New DoWorkEventArgs(Nothing)
                ' The list is read from this direct call's Result, not from whatever the worker's
                ' own run produced.
                Invoke(form, "_supervisorViewThread_DoWork", form, e)
                While worker.IsBusy
                    Application.DoEvents()
                End While
                Return String.Join(",", CType(e.Result, welviLix.WF.AssignedFilesResponse).files.Select(Function(f) f.fileno))
            End Using
        End Function

        ''' <summary>009's assignment editor gives each area of the file its default user and saves.</summary>
        Public Function Assign(ccMasterId As Long) As Boolean
            ' The editor's ccMasterID is an Integer, so CInt throws OverflowException for an id
            ' beyond Integer's range.
            Using form = Dashboard(), edit As New welviLix.WorkflowAdminEdit With {._clientID = 7, .ccMasterID = CInt(ccMasterId), .creds = ann}
                Invoke(form, "AssignedTasksThread_DoWork", form, New DoWorkEventArgs(Nothing))
                ' Users per area come from the main form's assigned-tasks work, which stores them
                ' in its userstoArea field.
                edit.userstoArea = CType(Member(form, "userstoArea"), welviLix.WF.UsersByAreaResponse)
                Dim e As New DoWorkEventArgs(Nothing)
                Invoke(edit, "_GetAreasThread_DoWork", edit, e)
                ' The grid is filled by hand from the areas DoWork result, since no completion
                ' handler runs to do it.
                CType(Member(edit, "rgFileWorkflow"), Telerik.WinControls.UI.RadGridView).DataSource = CType(e.Result, welviLix.WF.GetAreasResponse).areas
                ' Default assignment gives each area in the grid its default user, and
                ' UpdateAssigneduser then saves and reports success.
                Invoke(edit, "uxDefAssignment_Click", edit, EventArgs.Empty)
                Return edit.UpdateAssigneduser()
            End Using
        End Function

        ''' <summary>Tasks Created By Me, Add Task and the assignment editor's save when the back end sends nothing back: the
        ''' tasks listed and whether the save counted as done.</summary>
        Public Function WithoutAnswers() As String
            Using form = Dashboard(), edit As New welviLix.WorkflowAdminEdit With {._clientID = 7, .ccMasterID = 1, .creds = ann,
                .userstoArea = New welviLix.WF.UsersByAreaResponse With {.users = New List(Of welviLix.WF.tblAreaToUser)}}
                Dim saved = True
                Answering(Sub()
                              CType(Member(form, "uxTasksCreatedbyme"), Telerik.WinControls.UI.RadRadioButton).IsChecked = True
                              Member(form, "txtTaskDescOthertask").Text = "Call the buyer"
                              CType(Member(form, "uxONeedBy"), Telerik.WinControls.UI.RadDateTimePicker).Value = Today
                              Invoke(form, "btnAddOtherTask_Click", form, EventArgs.Empty) ' its error is shown
                              CType(Member(edit, "rgFileWorkflow"), Telerik.WinControls.UI.RadGridView).DataSource =
                                  New List(Of welviLix.WF.Area) From {New welviLix.WF.Area With {.AreaName = "Title", .AssignedUser = ann.userName}}
                              ' With no answer from the back end, the test expects this to come
                              ' back False.
                              saved = edit.UpdateAssigneduser()
                          End Sub)
                ' Expected "0 False": no task rows listed and the save not counted as done.
                Return CType(Member(form, "uxMyAssignedTasks"), Telerik.WinControls.UI.RadGridView).Rows.Count & " " & saved
            End Using
        End Function

        ''' <summary>Ann's open tasks, then each started and completed through the task editor.</summary>
        Public Function WorkMyTasks() As String
            Using form = Dashboard(), edit As New welviLix.WorkFlowEdit With {.clientID = 7, .creds = ann}
                Dim e As New DoWorkEventArgs(Nothing)
                ' Only tasks assigned to the credentials' user are returned.
                Invoke(form, "AssignedTasksThread_DoWork", form, e)
                Dim tasks = CType(e.Result, welviLix.WF.GetTasksAssignedToUserresponse).tasks
                For Each task In tasks
                    ' StartTask, then complete, then EditRow, then update: the task is started
                    ' before it is marked complete and saved.
                    edit.StartTask(task)
                    edit.complete = True
                    edit.EditRow(task)
                    Invoke(edit, "btnUpdate_Click", edit, EventArgs.Empty)
                Next
                ' The closing date is a Friday, so two weekdays back is the Wednesday before. That
                ' date has passed, so the status is Red.
                Return String.Join(",", tasks.Select(Function(t) $"{t.fileno} {t.TaskName} {t.AssignedUser} {t.needByDate:MM/dd/yyyy} {t.Status}"))
            End Using
        End Function
    End Class

    <Fact>
    Public Sub AFileGoesFromUnassignedToAssignedToCompleted()
        Using backEnd As New BackEndStandIn(5195)
            backEnd.Put("clients", "7", "{ ""ClientId"": 7, ""ClientNo"": ""1007"", ""EnableWorkFlow"": 1 }")
            backEnd.Put("users", "ann@example.com", "{ ""Email"": ""ann@example.com"", ""Password"": ""pw"", ""Active"": true, ""ClientID"": 7 }")
            Dim job = backEnd.Job(Of WorkflowJob)()
            Assert.Equal({"True", "Title", "True"}, job.SetUpArea())
            Dim id = job.SaveFile("WF-1")

            ' The file starts unassigned because no one has been assigned to its area yet.
            Assert.Equal("WF-1", job.Supervisor("uxShowUnassignedFiles"))
            Assert.True(job.Assign(id))
            ' After Assign it leaves the unassigned list and appears among assigned files.
            Assert.Equal("", job.Supervisor("uxShowUnassignedFiles"))
            Assert.Equal("WF-1", job.Supervisor("uxShowAssignedFiles"))

            ' Two weekdays before the closing date, Friday 01/08/2021, past: red.
            Assert.Equal("WF-1 Order title ann@example.com 01/06/2021 Red", job.WorkMyTasks())
            Assert.Equal("", job.Supervisor("uxShowAssignedFiles"))
            ' Completing its only task moves the file to the completed list.
            Assert.Equal("WF-1", job.Supervisor("uxSVCompletedFiles"))
            ' No open task is left for the user, so the string is empty.
            Assert.Equal("", job.WorkMyTasks())
        End Using
    End Sub

    <Fact>
    Public Sub TheWorkflowActionsGoOnWhenTheBackEndSendsNothingBack()
        ' The listener on the same port answers every request with nothing, which is the condition
        ' the job checks.
        Using listener = EmptyAnswers(5814), backEnd As New BackEndDomain(5814, False)
            Assert.Equal("0 False", backEnd.Job(Of WorkflowJob)().WithoutAnswers())
        End Using
    End Sub

    <Fact>
    Public Sub UpdatingAnAreaAfterEditingItsTaskKeepsItsUsers()
        Using backEnd As New BackEndStandIn(7200)
            backEnd.Put("clients", "7", "{ ""ClientId"": 7, ""ClientNo"": ""1007"", ""EnableWorkFlow"": 1 }")
            backEnd.Put("users", "ann@example.com", "{ ""Email"": ""ann@example.com"", ""Password"": ""pw"", ""Active"": true, ""ClientID"": 7 }")
            Dim job = backEnd.Job(Of WorkflowJob)()
            Assert.Equal({"True", "Title", "True"}, job.SetUpArea())
            ' Both the area's user and its default user are still the same user after the task
            ' edit and the area update.
            Assert.Equal("ann@example.com ann@example.com", job.EditTaskThenUpdateArea())
        End Using
    End Sub

End Class
