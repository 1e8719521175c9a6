' Edits a single workflow task in a dialog: EditRow loads a task into the controls and keeps it in
' Updaterow, then the update button posts notes, dates and an optional file number to the workflow
' API and copies accepted values back onto that same task object. The caller sets creds, clientID
' and complete before EditRow, and reads updated after the dialog hides to learn whether the task
' changed. IgnoreTask and StartTask call the API for a given row without showing the dialog, and
' the clear-start-date button sends its own web request.
Imports welteTix
Imports System.IO
Imports System.Net
Imports Newtonsoft.Json

Public Class WorkFlowEdit
    ''' <summary>
    ''' Row clicked to bring up the dialog
    ''' </summary>
    Public Updaterow As welviLix.WF.Task

    ''' <summary>
    ''' The row was updated
    ''' </summary>
    Public updated As Boolean = False

    ''' <summary>
    ''' The user's credentials
    ''' </summary>
    Public creds As welteTix.Models.Credentials.LinkCredentials

    ''' <summary>
    ''' The user's client
    ''' </summary>
    Public clientID As Integer

    ''' <summary>
    ''' If they happen to send only completion date and no notes to save
    ''' </summary>
    Public complete As Boolean = False


    ''' <summary>
    ''' Shows the row information and assigns it to a local variable
    ''' </summary>
    ''' <param name="row"></param>
    Public Sub EditRow(row As welviLix.WF.Task)
        Updaterow = row
        Me.Text = "Edit Task -" + Updaterow.TaskName

        ' Focusing today makes the drop-down calendar open on the current month; the element is
        ' checked first because it can be Nothing.
        If uxCompletionDate.DateTimePickerElement IsNot Nothing Then
            uxCompletionDate.DateTimePickerElement.Calendar.FocusedDate = DateTime.Today
        End If

        ' Clearing the new-note box and the updated flag drops state left from an earlier row,
        ' since the dialog is hidden rather than closed and can be shown again.
        txtNotes.Text = ""
        updated = False
        lblTaskName.Text = row.TaskName

        If row.needByDate Is Nothing Then
            uxNeedBy.NullableValue = Nothing
            uxNeedBy.SetToNullValue()
            ' NeedByDate keeps the loaded value so btnUpdate_Click can tell whether the user
            ' changed the need-by date.
            NeedByDate = Nothing
        Else
            uxNeedBy.Text = row.needByDate
            NeedByDate = row.needByDate
        End If

        If row.completionDate IsNot Nothing Then
            uxCompletionDate.Text = row.completionDate
        ElseIf complete Then
            uxCompletionDate.Text = DateTime.Today
        Else
            uxCompletionDate.NullableValue = Nothing
            uxCompletionDate.SetToNullValue()
        End If

        If row.startDate IsNot Nothing Then
            uxStartDate.Text = row.startDate
        End If
        txtNotesHistory.Text = row.Notes

        txtFileNumber.Text = ""
        ' Only tasks whose ccmasterid is 0 show the file-number box; for others it stays hidden,
        ' which also keeps btnUpdate_Click from looking a file number up.
        If row.ccmasterid = 0 Then
            lblFileNum.Visible = True
            txtFileNumber.Visible = True
        Else
            lblFileNum.Visible = False
            txtFileNumber.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Sets or clears the ignore flag of a task
    ''' </summary>
    ''' <returns></returns>
    Public Function IgnoreTask(row As welviLix.WF.Task, ignore As Boolean) As String
        ' The task ID and flag go into the query string as text, so taskID 42 with ignore True
        ' gives ...taskID=42&ignore=True; the JSON reply is read into a Response.
        Dim preturn As String = APIFunctions.CallBrariZaAPI(WebMethods.GETMethod, "/Workflow/IgnoreTask?taskID=" + row.TaskID.ToString + "&ignore=" + ignore.ToString, "")

        Dim retVal As welviLix.WF.Response

        retVal = JsonConvert.DeserializeObject(Of welviLix.WF.Response)(preturn)

        ' On success only ignoring changes the local row, setting Status to "None"; clearing the
        ' flag leaves Status as it was.
        If retVal.success Then
            If (ignore) Then
                row.Status = "None"
            End If
        Else
            MsgBox(retVal.ErrorMessage, vbCritical, "Ignore Task")
            Return False
        End If

        Return True

    End Function

    ''' <summary>
    ''' Starts a task
    ''' </summary>
    ''' <param name="row"></param>
    Public Sub StartTask(row As welviLix.WF.Task)
        ' An already started task is left as it is and no request is sent.
        If row.startDate Is Nothing Then 'Not started, so start it.
            Dim preturn As String = APIFunctions.CallBrariZaAPI(WebMethods.GETMethod, "/Workflow/StartATask?TaskID=" + row.TaskID.ToString, "")

            Dim retVal As welviLix.WF.Response

            retVal = JsonConvert.DeserializeObject(Of welviLix.WF.Response)(preturn)

            If retVal.success Then
                ' The local start date becomes today's date, not a value returned by the server.
                row.startDate = DateTime.Today
            Else
                MsgBox(retVal.ErrorMessage, vbCritical, "Start Task")
            End If
        End If


    End Sub

    ''' <summary>
    ''' Closes the dialog doing nothing
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        updated = False
        Me.Hide()
    End Sub

    Private NeedByDate As Nullable(Of DateTime)

    ''' <summary>
    ''' Updates the row
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub btnUpdate_Click(sender As Object, e As EventArgs) Handles btnUpdate.Click
        Dim notes As String = Updaterow.Notes
        If Not String.IsNullOrEmpty(txtNotes.Text) Then
            ' A new note is stamped and placed above the existing history, e.g. "( MM/dd/yyyy
            ' hh:mm tt user )-text " then a newline and the old notes; with an empty box the
            ' stored notes are sent unchanged.
            notes = String.Format("( {0} {1} )-{2} ", (DateTime.Now.ToString("MM/dd/yyyy hh:mm tt")), creds.userName, txtNotes.Text) + Environment.NewLine + Updaterow.Notes
        End If

        Dim notifyChange As Boolean = False

        ' notifyChange is True only when the need-by date differs from the value EditRow loaded;
        ' both empty counts as unchanged.
        If Not uxNeedBy.NullableValue.HasValue AndAlso NeedByDate Is Nothing Then
            notifyChange = False
        ElseIf Not Nullable.Equals(uxNeedBy.NullableValue, NeedByDate) Then
            notifyChange = True
        End If

        'lookup
        Dim updateCCMasterID As Long = 0

        ' The file number is looked up only for other tasks whose file box is visible and filled;
        ' a result of 0 shows a message and leaves the dialog open without saving.
        If ((Updaterow.OtherTaskID <> 0) AndAlso txtFileNumber.Visible AndAlso Not String.IsNullOrEmpty(txtFileNumber.Text)) Then
            Using ccLink As New ccLink.TelteNexClient
                updateCCMasterID = ccLink.GetCCMasterIdByClientIdAndFileNo(clientID, txtFileNumber.Text.Trim)
            End Using

            If updateCCMasterID = 0 Then
                MsgBox("File Number " + txtFileNumber.Text + " does not exist. Please verify.", vbCritical, Me.Text)
                Exit Sub
            End If

        End If

        Dim rval As welviLix.WF.Response
        ' Other tasks are posted with OtherTaskID and the looked-up ccMasterID (0 when no lookup
        ' ran), regular tasks with their own TaskID and ccmasterid; both go to the same
        ' CompleteATask endpoint.
        If (Updaterow.OtherTaskID <> 0) Then
            Dim compRecord = New With {.ccMasterID = updateCCMasterID, .emailAddress = creds.userName, .ClientID = clientID, .taskID = Updaterow.OtherTaskID, .NeedByDate = uxNeedBy.Value, .updateNeedBy = notifyChange, .completionDate = uxCompletionDate.Value, .notes = notes, .OtherTask = True}
            rval = JsonConvert.DeserializeObject(Of welviLix.WF.Response)(APIFunctions.CallBrariZaAPI(WebMethods.POSTMethod, "Workflow/CompleteATask", JsonConvert.SerializeObject(compRecord)))
        Else
            Dim compRecord = New With {.ccMasterID = Updaterow.ccmasterid, .emailAddress = creds.userName, .ClientID = clientID, .taskID = Updaterow.TaskID, .NeedByDate = uxNeedBy.Value, .updateNeedBy = notifyChange, .completionDate = uxCompletionDate.Value, .notes = notes, .OtherTask = False}
            rval = JsonConvert.DeserializeObject(Of welviLix.WF.Response)(APIFunctions.CallBrariZaAPI(WebMethods.POSTMethod, "Workflow/CompleteATask", JsonConvert.SerializeObject(compRecord)))
        End If

        ' The row is changed locally only after the server accepts the save: a completion date
        ' turns a Yellow status Green, and the notes take the stamped entry.
        If rval.success Then
            If (uxCompletionDate.Value <> Nothing) AndAlso (uxCompletionDate.Value <> Nothing) Then
                Updaterow.completionDate = uxCompletionDate.Value
                If Updaterow.Status = "Yellow" Then
                    Updaterow.Status = "Green"
                End If
            End If
            If Updaterow.OtherTaskID <> 0 AndAlso updateCCMasterID <> 0 Then
                ' fileno is copied only when a lookup returned a nonzero ccMasterID.
                Updaterow.fileno = txtFileNumber.Text
            End If
            Updaterow.Notes = notes
            updated = True
            Me.Hide()
        Else
            MsgBox(rval.ErrorMessage, vbCritical, Me.Text)
        End If
    End Sub

    ''' <summary>
    ''' Checks for keyup keys
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub WorkFlowEdit_KeyUp(sender As Object, e As KeyEventArgs) Handles Me.KeyUp

        ' Releasing U while the form receives the KeyUp triggers the update as if the button were
        ' clicked.
        If e.KeyValue = Keys.U Then
            Me.btnUpdate.PerformClick()
        End If
    End Sub

    Private Sub WorkFlowEdit_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' When opened to complete a task the update button takes focus so it can be pressed at
        ' once; otherwise typing starts in the notes box.
        If complete Then
            btnUpdate.Focus()
        Else
            txtNotes.Focus()
        End If
    End Sub

    Private Sub uxClearStartDateButton_Click(sender As Object, e As EventArgs) Handles uxClearStartDateButton.Click
        Try
            'assemble & make request
            Dim request As WebRequest
            ' The task ID goes into the query string, and the call counts as successful only when
            ' the body is exactly "true".
            request = WebRequest.Create(APIFunctions.MakeRequestPath("Workflow/UnStartATask?taskID=" + Updaterow.TaskID.ToString))
            request.Method = "GET"
            request.Timeout = 60000
            request.ContentType = "application/json"
            ' TLS 1.0, 1.1 and 1.2 are enabled for the whole process before the response is
            ' fetched.
            ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls Or SecurityProtocolType.Tls11 Or SecurityProtocolType.Tls12

            'get response
            Using s As StreamReader = New StreamReader(request.GetResponse.GetResponseStream)
                Dim preturn As String = s.ReadToEnd

                If preturn = "true" Then
                    '   ok
                    updated = True
                Else
                    MsgBox("The start date could not be cleared.", vbCritical, Me.Text)
                End If
            End Using

        Catch ex As Exception
            ' Any failure, including a timeout after 60 seconds, is shown as a message.
            MsgBox(ex.Message, vbCritical, Me.Text)
        End Try

        ' The dialog hides whether or not the clear worked; updated is True only when the server
        ' answered "true".
        Me.Hide()

    End Sub
End Class
