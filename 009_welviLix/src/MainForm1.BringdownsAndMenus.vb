' Handles the main form's menu commands and its notification, bring-down, previous-file and task
' panels. Most handlers build a query string for CallBrariZaAPI, deserialize the JSON reply with
' Newtonsoft.Json and bind the result to Telerik controls. Bring-downs are kept in the in-memory
' bringDowns list, which the search and show-all handlers filter or rebind, and OpenBringDown
' picks a dialog by partner name. Slow loads run on background workers, and each handler checks
' IsBusy so a worker is not started twice. Previous files open as one tab per file number, and an
' existing tab is reused when its text matches.
Imports welteTix
Imports System.IO
Imports Telerik.WinControls
Imports Telerik.WinControls.UI
Imports System.ComponentModel
Imports welteTix.ccLink
Imports Newtonsoft.Json

Partial Public Class MainForm1
    Inherits Telerik.WinControls.UI.RadForm

    ''' <summary>
    ''' Clearing the chat view first makes each run replace the list rather than append to it. Dates
    ''' go to the server as MM/dd/yyyy, and the file number is URI-escaped.
    ''' </summary>
    Private Sub uxNotifictionRun_Click(ByVal sender As Object, ByVal e As EventArgs) Handles uxNotifictionRun.Click
        uxNotificationRange.ChatElement.MessagesViewElement.Items.Clear()

        Dim notificationResponse = JsonConvert.DeserializeObject(Of NotificationResponse)(APIFunctions.CallBrariZaAPI(WebMethods.GETMethod, "Notifications/GetNotificationsForDateRangeAndTypeAndStatus?ClientID=" & _clientId & "&FromDate=" & uxNotificationFromDate.Value.ToString("MM/dd/yyyy") & "&ToDate=" & uxNotificationThruDate.Value.ToString("MM/dd/yyyy") & "&notificationType=" & uxNotificationTypes.Text & "&status=" & uxItemStatus.SelectedItem.Value & "&fileNo=" & Uri.EscapeDataString(uxFileNum4.Text), ""))
        ' A null response or a null notifications list becomes an empty list, so the count shows
        ' "Total : 0" and nothing is drawn. The list is sorted newest first.
        Dim query As List(Of Notification) = If(notificationResponse?.notifications, New List(Of Notification)).OrderByDescending(Function(i) i.CreatedDatetime).ToList()
        lblHIstoryCount.Text = "Total : " & query.Count()
        ' The count label is updated even when showNotification is false, but messages are drawn
        ' only when it is true. SuspendUpdate and ResumeUpdate wrap the loop so the view redraws
        ' once, and setting the scrollbar to 0 shows the top of the list, which holds the newest
        ' items.
        If (notificationResponse IsNot Nothing AndAlso notificationResponse.showNotification = True) Then
            Me.uxNotificationRange.SuspendUpdate()
            For Each item In query
                showMessageRange(item, False)
            Next
            Me.uxNotificationRange.ChatElement.MessagesViewElement.Scroller.Scrollbar.Value = 0
            Me.uxNotificationRange.ResumeUpdate()
        End If
    End Sub
    Private Sub mnuDownloaddocsfromCloud_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuDownloaddocsfromCloud.Click
        ' The Using block disposes the dialog once ShowDialog returns. The dialog gets this form's
        ' client id, client number, data paths and credentials.
        Using frm As New frmDownloadDocs
            frm._ClientID = _clientId
            frm._ClientNo = Me._clientNo
            frm._dataPaths = Me.dataPaths
            frm.creds = Me.creds
            frm.StartPosition = FormStartPosition.CenterParent
            frm.ShowDialog()
        End Using
    End Sub

    Private Sub mnuExit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuExit.Click
        Me.Close()
    End Sub

    Private Sub mnuImportFiles_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuImportFiles.Click
        ' The dialog is opened in file-import mode with the shared args array and the dbEngine2
        ' engine, and is disposed when it closes.
        Using frm As New ImportFiles
            frm.args = args
            frm.formType = ImportFileType.Files
            frm.dbEngine = dbEngine2
            frm.ShowDialog()
        End Using
    End Sub

    ''' <summary>
    ''' Time separators are left-aligned and bold, and their text is replaced by the short date of
    ''' the message they belong to, so each day header shows a date only.
    ''' </summary>
    Private Sub uxNotificationRange_ItemFormatting(sender As Object, e As ChatItemElementEventArgs) Handles uxNotificationRange.ItemFormatting
        ' Formatting of the date separator element
        If TypeOf e.ItemElement Is ChatTimeSeparatorItemElement Then
            Dim textElement As LightVisualElement = CType(e.ItemElement, LightVisualElement)
            textElement.TextAlignment = ContentAlignment.MiddleLeft
            e.ItemElement.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
            Dim dataItem As ChatTimeSeparatorDataItem = CType(e.ItemElement.Data, ChatTimeSeparatorDataItem)
            e.ItemElement.Text = CType(dataItem.TiemSeparatorMessage, ChatMessage).TimeStamp.ToShortDateString()
        End If
    End Sub

    ''' <summary>
    ''' A separator is added only when two neighbouring messages fall on different calendar dates.
    ''' For example, 09:00 and 17:00 on the same day get no separator, while 23:00 and 01:00 the
    ''' next day get one. When either item is missing, the control's own choice stands.
    ''' </summary>
    Private Sub uxNotificationRange_TimeSeparatorAdding(sender As Object, e As TimeSeparatorEventArgs) Handles uxNotificationRange.TimeSeparatorAdding
        If Not e.Item Is Nothing AndAlso Not e.PreviousItem Is Nothing Then
            If e.PreviousItem.Message.TimeStamp.Date <> e.Item.Message.TimeStamp.Date Then
                e.ShouldAddSeparator = True
            Else
                e.ShouldAddSeparator = False
            End If
        End If
    End Sub

#Region "Open File"

    ''' <summary>
    ''' Search values are copied from the controls into an OpenFilesParams object and passed as the
    ''' worker argument, so the worker gets a snapshot of the inputs. A click while a load is
    ''' running is ignored.
    ''' </summary>
    Private Sub uxRefresh_Click(ByVal sender As Object, ByVal e As EventArgs) Handles uxRefresh.Click
        If Not FilesOpenThread.IsBusy Then
            uxFilesWaitingBar.Visible = True
            Dim queryParams As New OpenFilesParams
            queryParams.fileNumber = uxFileNumberTextBox.Text
            queryParams.fileType = uxFileTypes.Text
            queryParams.userName = uxFileNumberUserDropdown.Text
            FilesOpenThread.RunWorkerAsync(queryParams)
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Only the "bringdown" command column opens a bring-down. The row's bound item must be a
    ''' BringDown.
    ''' </summary>
    Private Sub rgBringDowns_CommandCellClick(ByVal sender As Object, ByVal e As GridViewCellEventArgs) Handles rgBringDowns.CommandCellClick
        If e.Column.Name = "bringdown" Then
            Dim row As BringDown = CType(e.Row.DataBoundItem, BringDown)
            OpenBringDown(row)
        End If
    End Sub

    Private Sub uxBringdownRefresh_Click(ByVal sender As Object, ByVal e As EventArgs) Handles uxBringdownRefresh.Click
        ' A click while the bring-downs still load does nothing; that load refreshes the list.
        If Not BringdownsThread.IsBusy Then
            bringdownWaitingBar.Visible = True
            bringdownWaitingBar.StartWaiting()
            BringdownsThread.RunWorkerAsync()
        End If
    End Sub

    ''' <summary>
    ''' Ordered bring-downs get a solid light-green fill. Grid row elements are reused while
    ''' scrolling, so the else branch clears the local fill values; without it, a reused row could
    ''' keep the green colour from an earlier row.
    ''' </summary>
    Private Sub rgBringDowns_RowFormatting(ByVal sender As Object, ByVal e As RowFormattingEventArgs) Handles rgBringDowns.RowFormatting
        If CType(e.RowElement.Data.DataBoundItem, BringDown).bringDownOrdered = True Then
            e.RowElement.DrawFill = True
            e.RowElement.GradientStyle = GradientStyles.Solid
            e.RowElement.BackColor = Color.LightGreen

        Else
            e.RowElement.ResetValue(LightVisualElement.BackColorProperty, ValueResetFlags.Local)
            e.RowElement.ResetValue(LightVisualElement.GradientStyleProperty, ValueResetFlags.Local)
            e.RowElement.ResetValue(LightVisualElement.DrawFillProperty, ValueResetFlags.Local)
        End If
    End Sub

    ''' <summary>
    ''' The command button is disabled for rows whose bring-down is already ordered. It is
    ''' explicitly re-enabled otherwise, because cell elements are reused across rows.
    ''' </summary>
    Private Sub rgBringDowns_CellFormatting(ByVal sender As Object, ByVal e As CellFormattingEventArgs)
        If TypeOf e.CellElement Is GridCommandCellElement Then
            Dim cmdCell As GridCommandCellElement = CType(e.CellElement, GridCommandCellElement)
            If Not cmdCell Is Nothing Then
                If CType(e.Row.DataBoundItem, BringDown).bringDownOrdered = True Then
                    cmdCell.Enabled = False
                Else
                    cmdCell.Enabled = True
                End If
            End If
        End If
    End Sub
    Private Sub uxBringDownSearch_Click(ByVal sender As Object, ByVal e As EventArgs) Handles uxBringDownSearch.Click
        ' A date range takes priority over the file number when both are set. The range is
        ' inclusive at both ends and compares CloseDate with the picked dates' Date part. The
        ' file-number match ignores case, and only the typed text is trimmed.
        If uxBringDownFrom.Value <> Nothing AndAlso uxBringDownThru.Value <> Nothing Then
            Dim bd = bringDowns.Where(Function(i) i.CloseDate >= uxBringDownFrom.Value.Date And i.CloseDate <= uxBringDownThru.Value.Date).ToList()
            rgBringDowns.DataSource = bd
        ElseIf Not String.IsNullOrEmpty(txtFileNum.Text) Then
            Dim bd = bringDowns.Where(Function(i) i.fileNo.ToLower() = txtFileNum.Text.Trim().ToLower()).ToList()
            rgBringDowns.DataSource = bd
        Else
            MsgBox("Please select From and Thru date Or File Number", vbInformation + vbOKOnly, "BringDown")
        End If

    End Sub

    ''' <summary>
    ''' Both filters are cleared and the grid is rebound to the full list.
    ''' </summary>
    Private Sub uxBringDownShowAll_Click(ByVal sender As Object, ByVal e As EventArgs) Handles uxBringDownShowAll.Click
        uxBringDownThru.SetToNullValue()
        uxBringDownFrom.SetToNullValue()
        txtFileNum.Text = String.Empty
        rgBringDowns.DataSource = bringDowns
    End Sub

    ''' <summary>
    ''' Looks up one file number on the server. A null reply or a reply without a bringDown shows
    ''' the server's Message. If a bring-down is already ordered, the user must confirm before
    ''' another dialog opens. The text box is cleared only when a dialog is actually opened.
    ''' </summary>
    Private Sub RadButton1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles RadButton1.Click
        If String.IsNullOrEmpty(txtFileNum.Text.Trim()) Then
            MsgBox("Please enter File Number", vbCritical + vbOKOnly, Me.Text)
            Exit Sub
        End If
        Dim searchAttempt = JsonConvert.DeserializeObject(Of BringDownResponse)(APIFunctions.CallBrariZaAPI(WebMethods.GETMethod, "TitleSearch/GetAllTitleSearchTWWestCorByFileNumber?ClientID=" & _clientId & "&fileNo=" & Uri.EscapeDataString(txtFileNum.Text), ""))
        If searchAttempt?.bringDown Is Nothing Then
            MsgBox(searchAttempt?.Message, vbCritical + vbOKOnly, "BringDown")
            Exit Sub
        End If
        If searchAttempt.bringDown.bringDownOrdered Then
            Dim orderMsg As String = "An active bringdown exists for this file."
            If searchAttempt.bringDown.BringDownOrderDate IsNot Nothing Then
                orderMsg += "Bringdown Ordered date: " & searchAttempt.bringDown.BringDownOrderDate.Value & "."
            End If
            orderMsg += " Would you like to order another one ?"
            Dim result = MessageBox.Show(orderMsg, "BringDown", MessageBoxButtons.YesNo, MessageBoxIcon.None, MessageBoxDefaultButton.Button1, 0, Nothing, 0, Nothing)
            If result = DialogResult.Yes Then
                OpenBringDown(searchAttempt.bringDown)
                txtFileNum.Text = ""
            End If
        Else
            OpenBringDown(searchAttempt.bringDown)
            txtFileNum.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' args(1) is overwritten with this row's file number. Because args is the form's shared array,
    ''' the dialog and any later user of args see this value. Credentials are copied into a new
    ''' LinkCredentials object for each dialog.
    ''' </summary>
    Private Sub OpenBringDown(ByVal row As BringDown)
        args(1) = row.fileNo
        Select Case row.partnerName
            Case "TitleWave"
                Using frm As New TitleWaveBringDown
                    frm.args = args
                    frm.ccMasterId = row.ccMasterID
                    frm.clientId = _clientId
                    frm.creds = New welteTix.Models.Credentials.LinkCredentials
                    frm.creds.userName = Me.creds.userName
                    frm.creds.userPassword = Me.creds.userPassword
                    frm.partner = "TitleWave"
                    frm.OrderID = row.orderID
                    frm.StartPosition = FormStartPosition.CenterParent
                    frm.CloseDate = row.CloseDate
                    frm.ShowDialog()
                End Using
            ' Two partner names share one dialog. "WestCor" is renamed to "WestcorTitleSearch"
            ' before it is passed as partner, and the other name is passed unchanged. This dialog
            ' uses dbEngineDataLink, and any unlisted partner name only shows a message.
            Case "WestCor", "OldRepublicTitleSearch"
                Dim partnerName = row.partnerName
                If partnerName = "WestCor" Then
                    partnerName = "WestcorTitleSearch"
                End If
                Using frm As New welteTix.BringDown
                    frm.OrderID = row.orderID
                    frm.creds = New welteTix.Models.Credentials.LinkCredentials
                    frm.creds.userName = Me.creds.userName
                    frm.creds.userPassword = Me.creds.userPassword
                    frm.args = args
                    frm.partner = partnerName
                    frm.ccMasterId = row.ccMasterID
                    frm.clientId = _clientId
                    frm.dbEngine = Me.dbEngineDataLink
                    frm.ShowDialog()
                End Using
            Case Else
                MsgBox("Partner not supported " & row.partnerName)
        End Select
    End Sub

#Region "Previous Files"

    ''' <summary>
    ''' Three separate refresh buttons all reload the last-files list.
    ''' </summary>
    Private Sub btnRefreshLastfiles_Click(sender As Object, e As EventArgs) Handles btnRefreshLastfiles.Click, btnFileNumRefresh.Click, uxRefreshLastFiles.Click
        LoadLastFiles()
    End Sub

    ''' <summary>
    ''' The selected file number is upper-cased before the record lookup. If a tab's text already
    ''' equals FILENO, that tab is selected and nothing new is built. Otherwise a page named
    ''' FILENO_Page is added and selected, and a FileNumberInfo control named FILENO_PanelControl
    ''' fills it.
    ''' </summary>
    Private Sub uxPreviousFiles_SelectedIndexChanged(sender As Object, e As Telerik.WinControls.UI.Data.PositionChangedEventArgs) Handles uxPreviousFiles.SelectedIndexChanged
        If uxPreviousFiles.Text <> String.Empty Then
            Dim _mstr As CCMASTER = New CcMasterDAL(dataPaths.DatabasesPath, dbEngineDataLink).GetRecord(uxPreviousFiles.Text.ToUpper())
            If Not _mstr Is Nothing Then
                For Each page As RadPageViewPage In Me.uxMainPageView.Pages
                    If page.Text = _mstr.FILENO Then
                        Me.uxMainPageView.SelectedPage = page
                        Exit Sub
                    End If
                Next
                Dim fileControl As New FileNumberInfo(_mstr, Me._clientId, Me._clientNo, Me.dataPaths, _docsInCloud)
                Dim pnControl As New RadPageViewPage()
                pnControl.Name = _mstr.FILENO & "_Page"
                pnControl.Text = _mstr.FILENO
                pnControl.TextAlignment = ContentAlignment.MiddleLeft
                pnControl.Font = Me.uxMainPageView.Font
                Me.uxMainPageView.Pages.Add(pnControl)
                Me.uxMainPageView.SelectedPage = pnControl
                Me.uxMainPageView.SuspendUpdate()
                fileControl.AutoScaleMode = AutoScaleMode.None
                fileControl.Dock = DockStyle.Fill
                fileControl.Name = _mstr.FILENO & "_PanelControl"
                pnControl.Controls.Add(fileControl)
                ' The tab gets a minimum width of 120 so short file numbers still give a usable
                ' tab.
                pnControl.Item.MinSize = New Size(120, 0)
                Me.uxMainPageView.ResumeUpdate()
            End If
        End If
    End Sub

#End Region
    Private Sub mnuRemittance_Click(sender As Object, e As EventArgs) Handles mnuRemittance.Click
        Dim mainApp As welteTix.ccData = New ccData
        ' Starts the remittance program with the fixed code 38 and the shared args array.
        mainApp.StartProgram(38, args)
    End Sub
    ''' <summary>
    ''' Runs on the worker thread. The radio buttons are checked in order and the first checked one
    ''' picks the endpoint; the default is tasks assigned to the current user. The first two
    ''' branches give an AssignedFilesResponse and the last two a GetTasksAssignedToUserresponse, so
    ''' whatever reads e.Result has to handle both types.
    ''' </summary>
    Private Sub AssignedTasksThread_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles AssignedTasksThread.DoWork
        Try
            If uxMyCompletedFiles.IsChecked = True Then
                e.Result = JsonConvert.DeserializeObject(Of WF.AssignedFilesResponse)(APIFunctions.CallBrariZaAPI(WebMethods.GETMethod, $"/WorkFlow/GetCompletedFiles?emailAddress={Uri.EscapeDataString(creds.userName)}&ClientID={_clientId}", ""))
            ElseIf uxReassignFiles.IsChecked = True Then
                e.Result = JsonConvert.DeserializeObject(Of WF.AssignedFilesResponse)(APIFunctions.CallBrariZaAPI(WebMethods.GETMethod, "WorkFlow/GetAssignedFiles?emailAddress=" & Uri.EscapeDataString(creds.userName) & "&ClientID=" & _clientId & "&byUser=True", ""))
            ElseIf uxAllTasks.IsChecked = True Then
                e.Result = JsonConvert.DeserializeObject(Of WF.GetTasksAssignedToUserresponse)(APIFunctions.CallBrariZaAPI(WebMethods.GETMethod, $"/WorkFlow/GetAllTasks?ClientID={_clientId}", ""))
            Else
                e.Result = JsonConvert.DeserializeObject(Of WF.GetTasksAssignedToUserresponse)(APIFunctions.CallBrariZaAPI(WebMethods.GETMethod, $"/WorkFlow/GetTasksAssignedToUser?emailAddress={Uri.EscapeDataString(creds.userName)}&ClientID={_clientId}", ""))
            End If
            ' userstoArea is fetched only while it is Nothing, so later runs reuse the first
            ' result.
            If userstoArea Is Nothing Then userstoArea = JsonConvert.DeserializeObject(Of WF.UsersByAreaResponse)(APIFunctions.CallBrariZaAPI(WebMethods.GETMethod, $"/WorkFlow/GetUsersByArea?ClientID={_clientId}", ""))
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
End Class
