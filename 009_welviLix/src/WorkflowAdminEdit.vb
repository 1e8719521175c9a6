' A dialog for assigning one user to each workflow area of a ccMasterID and client, then posting
' those assignments back. On load it fills the user list, fetches the areas on a background worker
' and binds them to rgFileWorkflow. Unless reassigning, it then fills each area from
' userstoArea.defaults. A close with savePage set validates every row and posts the grid's list,
' cancelling the close if that fails. Callers set creds, userstoArea, ccMasterID, _clientID and
' isreassign before showing the form, and read updateData afterwards.
Imports welteTix
Imports welviLix.WF
Imports Telerik.WinControls
Imports Telerik.WinControls.UI
Imports Newtonsoft.Json
Imports System.Windows.Forms

Partial Public Class WorkflowAdminEdit
    Public args() As String
    Public userstoArea As UsersByAreaResponse

    Public creds As Models.Credentials.LinkCredentials

    Public _clientID As Integer
    Public ccMasterID As Integer
    Public isreassign As Boolean
    Public updateData As Boolean

    Public Sub New()
        InitializeComponent()
        AddHandler rgFileWorkflow.SelectionChanged, AddressOf rgFileWorkflow_SelectionChanged
        AddHandler rgFileWorkflow.CellEditorInitialized, AddressOf rgFileWorkflow_CellEditorInitialized
    End Sub

    Public Function UpdateAssigneduser() As Boolean
        Dim _returnval As Boolean
        Dim _UpdateAreaAssignmentRequest As New UpdateAreaAssignmentRequest

        _UpdateAreaAssignmentRequest.ccMasterID = ccMasterID
        _UpdateAreaAssignmentRequest.ClientID = _clientID
        _UpdateAreaAssignmentRequest.emailAddress = creds.userName
        _UpdateAreaAssignmentRequest.areas = rgFileWorkflow.DataSource

        'if the default text is assigned change to blank
        For Each x In _UpdateAreaAssignmentRequest.areas
            ' The placeholder check ignores case, so "Please Select User" is sent as an empty
            ' string.
            If x.AssignedUser.ToLower.Contains("please select") Then
                x.AssignedUser = ""
            End If
        Next
        Dim _response = JsonConvert.DeserializeObject(Of WF.Response)(APIFunctions.
            CallBrariZaAPI(WebMethods.POSTMethod, "/WorkFlow/UpdateAreaAssignment", JsonConvert.SerializeObject(_UpdateAreaAssignmentRequest)))

        ' A response that deserializes to Nothing counts as a failure; the null-conditional then
        ' leaves the message ending at the dash.
        If _response Is Nothing OrElse _response.success = False Then
            MsgBox("Error updating assignment " & Environment.NewLine & "  -" & _response?.ErrorMessage, MsgBoxStyle.Critical, Me.Text)
            ' Returning False makes Form_Closing cancel the close, so the user can retry.
            _returnval = False
        Else
            Return True
        End If

        Return _returnval
    End Function
    Private Sub WorkflowAdminEdit_Load(sender As Object, e As EventArgs) Handles Me.Load
        updateData = False

        ' In reassign mode the defaults button is hidden and defaults are never applied on load.
        If isreassign = True Then
            uxDefAssignment.Visible = False
        Else
            uxDefAssignment.Visible = True
        End If

        ' userstoArea must already be set by the caller, or this line throws before any area
        ' request starts.
        uxAllUsers.DataSource = userstoArea.allUsers
        _GetAreasThread.RunWorkerAsync()

    End Sub

    ' load all the file defaults
    Private WithEvents _GetAreasThread As New System.ComponentModel.BackgroundWorker
    Private Sub _GetAreasThread_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles _GetAreasThread.DoWork
        ' Runs off the UI thread and only builds and sends the request. The user name is escaped
        ' because email addresses contain characters such as @ and +.
        e.Result = JsonConvert.DeserializeObject(Of GetAreasResponse)(APIFunctions.CallBrariZaAPI(WebMethods.GETMethod, String.Format("/WorkFlow/GetAreasByClientIdCCmasterID?ccMasterID={0}&clientID={1}&reAssign={2}&emailAddress={3}", ccMasterID, _clientID, isreassign, Uri.EscapeDataString(creds.userName)), ""))

    End Sub
    Private Sub _GetAreasThread_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles _GetAreasThread.RunWorkerCompleted
        If e.Error IsNot Nothing Then
            MsgBox(e.Error.Message)
        ElseIf e.Result Is Nothing = False Then
            Dim _getAreasResponse As GetAreasResponse = CType(e.Result, GetAreasResponse)
            If _getAreasResponse.success = True Then
                rgFileWorkflow.DataSource = _getAreasResponse.areas
                If isreassign = False Then
                    ' PerformClick reuses the default-fill handler once DataSource is set, so that
                    ' handler finds a list to fill.
                    uxDefAssignment.PerformClick()
                End If

            Else
                MsgBox(_getAreasResponse.ErrorMessage)
            End If


        End If


    End Sub
    ''' <summary>
    ''' Decides whether closing saves: btnclose and btnAssignOne set it, btnCancel clears it.
    ''' </summary>
    Dim savePage As Boolean = False
    Public Sub Form_Closing(sender As Object, e As FormClosingEventArgs) Handles Me.Closing
        If savePage = True Then
            If ValidatePage() = True Then
                If UpdateAssigneduser() = False Then
                    e.Cancel = True
                Else
                    ' updateData becomes True only after validation and the post both succeed.
                    updateData = True
                End If

            Else
                e.Cancel = True
            End If

        End If


    End Sub
    Private Function ValidatePage() As Boolean
        Dim _isValid = True
        Dim _msg As String = ""
        For Each x In rgFileWorkflow.Rows
            Dim _arearow As Area = CType(x.DataBoundItem, Area)
            ' Stops at the first empty or placeholder row, so only one message appears per
            ' attempt.
            If _arearow.AssignedUser = "" OrElse _arearow.AssignedUser.ToLower.Contains("please select") Then
                MsgBox("Please select an user for Area - " & _arearow.AreaName, MsgBoxStyle.Critical, Me.Text)
                _isValid = False
                Exit For
            End If


        Next
        Return _isValid

    End Function
    Private Sub btnclose_Click(sender As Object, e As EventArgs) Handles btnclose.Click

        savePage = True
        Me.Close()


    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        'closes without updating the data
        savePage = False
        Me.Close()


    End Sub

    Private Sub uxDefAssignment_Click(sender As Object, e As EventArgs) Handles uxDefAssignment.Click
        Dim _alist As List(Of WF.Area) = rgFileWorkflow.DataSource
        ' Before the areas have loaded, or when their load failed, there is nothing to fill.
        If _alist Is Nothing Then Exit Sub
        rgFileWorkflow.BeginUpdate()
        For Each ix In _alist

            ' Looks up the default user whose key equals the area's lkpAreaID; with no match
            ' FirstOrDefault gives Nothing. For example, lkpAreaID 3 with a default (3, "a@x")
            ' sets "a@x".
            Dim firstElement As String = (From i As KeyValuePair(Of Integer, String) In userstoArea.defaults
                                          Where i.Key = ix.lkpAreaID
                                          Select i.Value).FirstOrDefault()


            ' Areas with no default keep whatever user they already had.
            If String.IsNullOrEmpty(firstElement) = False Then
                ix.AssignedUser = firstElement
            End If

        Next
        ' BeginUpdate and EndUpdate suspend grid redraws during the loop, and Refresh shows the
        ' changed bound objects.
        rgFileWorkflow.Refresh()
        rgFileWorkflow.EndUpdate()


    End Sub

    Private Sub btnCancelOne_Click(sender As Object, e As EventArgs) Handles btnCancelOne.Click
        ' Resets only the user combo to its first entry; no grid row changes.
        uxAllUsers.SelectedIndex = 0

    End Sub

    Private Sub btnAssignOne_Click(sender As Object, e As EventArgs) Handles btnAssignOne.Click
        rgFileWorkflow.BeginUpdate()
        For Each row In rgFileWorkflow.Rows


            Dim _area As WF.Area = CType(row.DataBoundItem, WF.Area)
            ' Copies the combo's displayed text into every row, overwriting any default already
            ' filled in.
            _area.AssignedUser = uxAllUsers.Text
        Next
        rgFileWorkflow.Refresh()
        rgFileWorkflow.EndUpdate()
        ' Marks the page for saving, so a later close validates and posts.
        savePage = True
    End Sub
End Class
