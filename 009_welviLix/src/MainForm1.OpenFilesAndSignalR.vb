' Loads, filters and shows the dashboard's list of files, styles the main tabs, and shows
' notifications that arrive through SignalR. File loading is split across threads: the background
' worker FilesOpenThread runs GetOpenFiles, which fetches the list from the web API into the
' shared field _files and marks each file as locked or not. Then, back on the UI thread,
' RunWorkerCompleted applies the filter and binds _files to the grid. ApplyFileFilter rebuilds the
' grid's filter from the file type, search text and critical checkbox whenever any of them change.
' StartSignalR connects to the hub and routes incoming messages to showMessage, and
' ConnectionClosed reconnects unless FormClosing has set _isformClosing.
Imports System.ComponentModel
Imports System.IO
Imports System.Threading
Imports welteTix.APIFunctions
Imports welteTix.DataPaths
Imports dalreZa
Imports Microsoft.AspNet.SignalR.Client
Imports Newtonsoft.Json
Imports Telerik.WinControls
Imports Telerik.WinControls.Data
Imports Telerik.WinControls.UI
Imports Telerik.WinControls.UI.Data

Partial Public Class MainForm1
    Inherits RadForm

#Region " class wide dimensions"
    ''' <summary>
    ''' Both fonts are made once and reused on every tab switch by SelectedPageChanging, instead of
    ''' building new Font objects each time.
    ''' </summary>
    Private ReadOnly _tabBoldFont As New Font("Segoe UI", 10, FontStyle.Bold)
    Private ReadOnly _tabRegularFont As New Font("Segoe UI", 10, FontStyle.Regular)
#End Region

    ''' <summary>
    ''' The refresh timer is paused while the modal dialog is open. After the dialog closes, the
    ''' grid layout is reset, and only then does the timer restart, whatever the dialog returned.
    ''' </summary>
    Private Sub uxAddCriticalItem_Click(sender As Object, e As EventArgs) Handles uxAddCriticalItem.Click
        uxCriticalItemsAllTimer.Stop()
        Using Dialog As New RequiredItemsEditForm
            Dialog.CritItem = Nothing
            Dialog.ShowDialog()
            uxCriticalItemsGridView.TableElement.Update(GridUINotifyAction.Reset)
        End Using
        uxCriticalItemsAllTimer.Start()
    End Sub

    ''' <summary>
    ''' Changing fires before the switch, so e.Page is the incoming page. Its tab turns bold and
    ''' every other named tab turns regular; pages with an empty Name keep their font.
    ''' </summary>
    Private Sub uxMainPageView_SelectedPageChanging(sender As Object, e As RadPageViewCancelEventArgs) _
        Handles uxMainPageView.SelectedPageChanging
        For Each page As RadPageViewPage In uxMainPageView.Pages
            If page.Name = String.Empty Then Continue For
            If page.Name = e.Page.Name Then
                page.Item.Font = _tabBoldFont
            Else
                page.Item.Font = _tabRegularFont
            End If
        Next
    End Sub

    Private Sub uxMainPageView_SelectedPageChanged(sender As Object, e As EventArgs) _
        Handles uxMainPageView.SelectedPageChanged
        ' Pages are matched by their caption text. Either of these two pages turns the search row
        ' off on both grids, not only on the grid the page shows.
        If uxMainPageView.SelectedPage.Text = "Tracking Activities" OrElse uxMainPageView.SelectedPage.Text =
                                                                           "Required Items" Then
            uxCriticalItemsGridView.AllowSearchRow = False
            uxTrackingGridView.AllowSearchRow = False
        ElseIf _
            uxMainPageView.SelectedPage Is
            Me.uxSupervisorView Then
            Me.uxShowUnassignedFiles.IsChecked = True
        End If
    End Sub

#Region "Files Filter"

    Private Sub uxFileNumberTextBox_TextChanged(sender As Object, e As EventArgs) _
        Handles uxFileNumberTextBox.TextChanged
        ApplyFileFilter()
    End Sub

    ''' <summary>
    ''' Called from FilesOpenThread_DoWork, so it only fills _files and sets flags on the items.
    ''' Binding to the grid is left to RunWorkerCompleted on the UI thread. Any failure is shown as
    ''' a message box and leaves _files as the empty list.
    ''' </summary>
    Private Sub GetOpenFiles(fileNumber As String, fileType As String, userName As String)
        Try
            ' A new empty list is started, so a failed call leaves the grid with no files rather
            ' than the previous ones; the list the grid is bound to is not touched here.
            _files = New List(Of DashboardFiles)
            ' With nothing selected, the first entry is forced, which gives the 30-day window.
            If uxDaysFilter.SelectedIndex = -1 Then uxDaysFilter.SelectedIndex = 0
            Dim days As Integer = 0

            ' Index to days: 0→30, 1→60, 2→90, 3→120, 4→0. Any other index also leaves 0. For
            ' example, index 2 sends Days=90.
            If uxDaysFilter.SelectedIndex = 0 Then
                days = 30
            ElseIf uxDaysFilter.SelectedIndex = 1 Then
                days = 60
            ElseIf uxDaysFilter.SelectedIndex = 2 Then
                days = 90
            ElseIf uxDaysFilter.SelectedIndex = 3 Then
                days = 120
            ElseIf uxDaysFilter.SelectedIndex = 4 Then
                days = 0
            End If

            ' "Opened" asks GetDashBoardFiles for status "O" without a file number. Any other type
            ' asks GetDashboardbyFileNumber for status "P", filtered by fileNumber.
            If fileType = "Opened" Then
                ' "-- All --" is sent as an empty user, so clientId 5, index 0 and all users give
                ' "ClientID=5&Days=30&fileStatus=O&user=&OperatorID=" followed by the operator
                ' dropdown's value.
                If userName = "-- All --" Then userName = ""
                Dim data =
                        JsonConvert.DeserializeObject(Of
                        DashboardFilesResponse)(welteTix.APIFunctions.CallBrariZaAPI(welteTix.WebMethods.GETMethod,
                                String.Format(
                                    "/ccData/GetDashBoardFiles?ClientID={0}&Days={1}&fileStatus={2}&user={3}&OperatorID={4}",
                                    _clientId, days, "O", userName, uxFileNumberUserDropdown.SelectedValue), ""))


                _files = data.files
            Else
                If userName = "-- All --" Then userName = ""
                Dim data =
                        JsonConvert.DeserializeObject(Of
                        DashboardFilesResponse)(welteTix.APIFunctions.CallBrariZaAPI(welteTix.WebMethods.GETMethod,
                                String.Format(
                                    "/ccData/GetDashboardbyFileNumber?ClientID={0}&fileStatus={1}&filenum={2}&days={3}&userName={4}&OperatorID={5}",
                                    _clientId, "P", fileNumber, days, userName, uxFileNumberUserDropdown.SelectedValue), ""))
                _files = data.files
            End If
            ' Each file is first cleared, then locked if any tracking activity for its file number
            ' has a need-by date after now. Only when none does are critical items checked for a
            ' CRITDATE after now. A file with one activity due tomorrow is locked without scanning
            ' critical items. A list that is Nothing counts as zero matches.
            For Each file As DashboardFiles In _files
                file.FILELOCKED = False
                Dim tactcount As Integer = 0

                If _
                    Me.trackingAll Is Nothing = False Then
                    tactcount = (From c In Me.trackingAll Where
                                  c.TACTFILENO = file.FileNo AndAlso
                                  c.TACTNDDATE > Date.Now Select c).Count
                End If

                If tactcount > 0 Then
                    file.FILELOCKED = True
                Else
                    If _
                        Me.criticalItemsAll Is Nothing = False Then
                        tactcount = (From itmx In Me.criticalItemsAll Where
                           (itmx.FILENO = file.FileNo) AndAlso
                           (itmx.CRITDATE > Date.Now) Select
                           itmx).Count
                    End If

                    If tactcount > 0 Then file.FILELOCKED = True
                End If

            Next

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Rebuilds the grid filter from scratch on every call. Filtering is switched off while the
    ''' descriptors are replaced and back on at the end.
    ''' </summary>
    Private Sub ApplyFileFilter()
        uxFileNumberGridView.FilterDescriptors.Clear()
        uxFileNumberGridView.EnableFiltering = False
        Dim compositeFilter As CompositeFilterDescriptor = Nothing
        ' The text filter exists only for "Opened" with non-empty text. It matches FileNo OR
        ' TrackName containing the text.
        If Me.uxFileTypes.Text = "Opened" Then
            If Me.uxFileNumberTextBox.Text = String.Empty Then
            Else
                compositeFilter = New CompositeFilterDescriptor()
                compositeFilter.FilterDescriptors.Add(New FilterDescriptor("FileNo", FilterOperator.Contains,
                                                                           Me.uxFileNumberTextBox.Text))
                compositeFilter.FilterDescriptors.Add(New FilterDescriptor("TrackName", FilterOperator.Contains,
                                                                           Me.uxFileNumberTextBox.Text))
                compositeFilter.LogicalOperator = FilterLogicalOperator.Or
            End If
        End If

        ' With the critical box on, IsCritical = "True" is required. Text "12" with the box on
        ' gives (FileNo contains "12" OR TrackName contains "12") AND IsCritical = "True"; with no
        ' text, only the IsCritical filter is added.
        If uxCriticalCheckbox.ToggleState = Telerik.WinControls.Enumerations.ToggleState.Off Then
            If compositeFilter IsNot Nothing Then uxFileNumberGridView.FilterDescriptors.Add(compositeFilter)
        Else
            Dim filter = New FilterDescriptor("IsCritical", FilterOperator.IsEqualTo, "True")
            If compositeFilter IsNot Nothing Then
                Dim compositeFilter2 = New CompositeFilterDescriptor()
                compositeFilter2.FilterDescriptors.Add(compositeFilter)
                compositeFilter2.FilterDescriptors.Add(filter)
                compositeFilter2.LogicalOperator = FilterLogicalOperator.And
                uxFileNumberGridView.FilterDescriptors.Add(compositeFilter2)
            Else
                uxFileNumberGridView.FilterDescriptors.Add(filter)
            End If
        End If

        ' The grid's own filtering row is hidden for "Opened", where the search box drives
        ' filtering, and shown for other types.
        If Me.uxFileTypes.Text = "Opened" Then
            uxFileNumberGridView.ShowFilteringRow = False
        Else
            uxFileNumberGridView.ShowFilteringRow = True
        End If

        uxFileNumberGridView.EnableFiltering = True
        ' The current row is cleared so no row stays selected under a changed filter.
        uxFileNumberGridView.CurrentRow = Nothing
    End Sub

#End Region

#Region "Thread Routines"

    Private Sub FilesOpenThread_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) _
        Handles FilesOpenThread.DoWork
        ' e.Argument is read late-bound, so the object passed to RunWorkerAsync must expose
        ' fileNumber, filetype and username members.
        GetOpenFiles(e.Argument.fileNumber, e.Argument.filetype, e.Argument.username)
    End Sub

    ''' <summary>
    ''' Runs on the UI thread after GetOpenFiles. The filter is set before the new list is bound,
    ''' and the first row is made current only when the list has items.
    ''' </summary>
    Private Sub FilesOpenThread_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) _
        Handles FilesOpenThread.RunWorkerCompleted
        ApplyFileFilter()
        uxFileNumberGridView.DataSource = _files

        If _files IsNot Nothing AndAlso _files.Count > 0 Then uxFileNumberGridView.ChildRows(0).IsCurrent = True
        Me.uxFilesWaitingBar.Visible = False
    End Sub

#End Region

#Region "Notifications"

    Private Sub NotificationsThread_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) _
        Handles NotificationsThread.DoWork
        ' The value LoadInitialNotifications returns becomes e.Result, which the completed handler
        ' shows after "Total: ".
        e.Result = LoadInitialNotifications(_clientId)
    End Sub

    Private Sub NotificationsThread_RunWorkerCompleted(sender As Object,
                                                       e As System.ComponentModel.RunWorkerCompletedEventArgs) _
        Handles NotificationsThread.RunWorkerCompleted
        Me.lblCount.Text = "Total: " & e.Result
    End Sub


#End Region

#Region "File Types"

    Private Sub uxFileTypes_SelectedIndexChanged(sender As Object, e As PositionChangedEventArgs) _
        Handles uxFileTypes.SelectedIndexChanged
        ' Clearing the text raises TextChanged, which reapplies the filter. Other types reload
        ' through the refresh button. A cleared selection (the branch switch clears it before
        ' picking "Opened") loads nothing.
        If e.Position = -1 Then Exit Sub
        Me.uxFileNumberTextBox.Text = String.Empty
        If uxFileTypes.Text = "Opened" Then
            ' "Opened" restores the search box border colour and shows the files waiting bar with
            ' no caption. Other types go through the refresh button instead.
            uxFileNumberTextBox.TextBoxElement.Border.ForeColor = _foreColor
            SetWaitingBars(uxFilesWaitingBar, True, String.Empty)
        Else
            uxRefresh.PerformClick()
        End If

    End Sub

#End Region

    ''' <summary>
    ''' Regrouping is ignored during the initial load (_isLoaded False) and while critical items are
    ''' still loading. The timer is paused so a tick cannot run during the regrouping.
    ''' </summary>
    Private Sub uxCriticalItemsSortDropdown_SelectedValueChanged(sender As Object, e As EventArgs) _
        Handles uxCriticalItemsSortDropdown.SelectedValueChanged
        If Not _isLoaded Then Exit Sub
        If CriticalItemsOpenThread.IsBusy Then Exit Sub
        uxCriticalItemsAllTimer.Stop()
        ApplyCriticalItemsGrouping()
        uxCriticalItemsAllTimer.Start()
    End Sub

    Private Sub MainForm1_Resize(sender As Object, e As EventArgs) Handles MyBase.Resize
        ' Any error in this handler is skipped rather than raised.
        On Error Resume Next
        If Me.WindowState = FormWindowState.Minimized Then Exit Sub


        ' Centres the picture horizontally. A form 1000 wide with a picture 200 wide gives Left =
        ' 500 − 100 = 400.
        Me.PictureBox1.Left = Me.Width / 2 - (Me.PictureBox1.Width / 2)

    End Sub

    Private Sub uxCriticalCheckbox_ToggleStateChanged(sender As Object, args As StateChangedEventArgs) _
        Handles uxCriticalCheckbox.ToggleStateChanged
        ApplyFileFilter()
    End Sub

    ''' <summary>
    ''' When a branch is set, both timer handlers are run once straight away to fill the lists.
    ''' _isLoaded is held False around them so the sort dropdown handler ignores changes made during
    ''' the load.
    ''' </summary>
    Private Sub MainForm1_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        RadAboutBox1.Close()
        If branchCurrent IsNot Nothing Then
            _isLoaded = False
            uxTrackingAllTimer_Tick(uxTrackingAllTimer, System.EventArgs.Empty)
            uxCriticalItemsAllTimer_Tick(uxCriticalItemsAllTimer, System.EventArgs.Empty)
            _isLoaded = True
        End If
        If branchCurrent IsNot Nothing Then
            ' Choosing index 0 raises uxFileTypes_SelectedIndexChanged. Clearing the selection
            ' gives position −1, which that handler ignores.
            uxFileTypes.SelectedIndex = 0
        Else
            uxFileTypes.SelectedItem = Nothing
        End If

        _formLoaded = True
    End Sub


    Private Sub uxFileNumberGridView_Click(sender As Object, e As EventArgs) _
        Handles uxFileNumberGridView.Click



    End Sub

    ''' <summary>
    ''' Rebuilds the shared CalendarItems list from critical items only, with type 2 for critical
    ''' items and 4 for tracking activities. The tracking name is looked up through the DAL once per
    ''' item added. For critical items, NOTES fills both Notes and AssignedTo.
    ''' </summary>
    Private Sub uxCalendarButton_Click(sender As Object, e As EventArgs) Handles uxCalendarButton.Click
        CalendarItems.Clear()
        Dim dal As welteTix.CcMasterDAL = New welteTix.CcMasterDAL(dataPaths.DatabasesPath, dbEngineDataLink)
        For Each item In criticalItemsAll
            If item.ISCRITICAL Then
                Dim newCalendarItems As New CalendarItemsClass With
                        {
                            .Id = item.RECORDID, .FileNumber = item.FILENO, .ActivityName = item.TYPE,
                            .StartDate = item.ORDERDATE, .NeedByDate = item.CRITDATE, .FinishDate = item.RECVDDATE,
                            .IsCritical = item.ISCRITICAL, .Notes = item.NOTES
                        }
                newCalendarItems.CriticalItemId = item.ID
                newCalendarItems.AssignedTo = item.NOTES
                newCalendarItems.ActivityType = 2
                newCalendarItems.TrackingName = dal.GetTrackingName(item.FILENO)

                CalendarItems.Add(newCalendarItems)
            End If
        Next
        For Each track In trackingAll
            If track.ISCRITICAL Then
                Dim newCalendarItems As New CalendarItemsClass With
                        {
                            .Id = track.RECORDID, .FileNumber = track.TACTFILENO,
                            .StartDate = track.TACTSTDATE, .NeedByDate = track.TACTNDDATE,
                            .FinishDate = track.TACTEDDATE,
                            .Notes = track.TACTNOTES, .IsCritical = track.ISCRITICAL,
                            .ActivityCode = track.TACTCODE, .ActivityName = track.TACTNAME,
                            .AssignedTo = track.TACTOPERNM, .Manager = track.TACTMANGNM
                        }
                newCalendarItems.ActivityType = 4
                newCalendarItems.TrackingName = dal.GetTrackingName(track.TACTFILENO)
                CalendarItems.Add(newCalendarItems)
            End If
        Next
        Using dlg As New Calendar
            dlg.ShowDialog()
        End Using
    End Sub

    ''' <summary>
    ''' Only the first three columns' widths are stored in _dashboardOptions; changes to other
    ''' columns are not kept.
    ''' </summary>
    Private Sub uxFileNumberGridView_ColumnWidthChanged(sender As Object, e As System.Windows.Forms.ColumnWidthChangedEventArgs) _
        Handles uxFileNumberGridView.ColumnWidthChanged
        Select Case e.ColumnIndex
            Case 0
                _dashboardOptions.FileColWidth = uxFileNumberGridView.Columns(e.ColumnIndex).Width
            Case 1
                _dashboardOptions.TrackingColWidth = uxFileNumberGridView.Columns(e.ColumnIndex).Width
            Case 2
                _dashboardOptions.ClosingDateColWidth = uxFileNumberGridView.Columns(e.ColumnIndex).Width
        End Select

    End Sub

    ''' <summary>
    ''' Only header cell menus are changed; menus opened elsewhere in the grid are left as built.
    ''' Items are matched by caption text.
    ''' </summary>
    Private Sub uxFileNumberGridView_ContextMenuOpening(sender As Object, e As ContextMenuOpeningEventArgs) _
        Handles uxFileNumberGridView.ContextMenuOpening

        If TypeOf e.ContextMenuProvider Is GridHeaderCellElement Then
            For i As Integer = 0 To e.ContextMenu.Items.Count - 1
                Select Case e.ContextMenu.Items(i).Text
                    Case "Conditional Formatting"
                        e.ContextMenu.Items(i).Visibility = ElementVisibility.Collapsed
                        ' The item right after "Conditional Formatting" is collapsed along with
                        ' it.
                        e.ContextMenu.Items(i + 1).Visibility = ElementVisibility.Collapsed
                    Case "Column Chooser"
                        e.ContextMenu.Items(i).Visibility = ElementVisibility.Collapsed
                    Case "Hide Column"
                        e.ContextMenu.Items(i).Visibility = ElementVisibility.Collapsed
                    Case "Pinned state"
                        e.ContextMenu.Items(i).Visibility = ElementVisibility.Collapsed
                End Select
            Next
            Exit Sub


        End If
    End Sub


    Private Sub uxBranches_SelectedIndexChanging(sender As Object,
                                                 args As PositionChangingCancelEventArgs) _
        Handles uxBranches.SelectedIndexChanging
        ' A branch change is refused while any of the three loaders is running, so _files and the
        ' item lists are not reloaded for a new branch during a load.
        If CriticalItemsOpenThread.IsBusy OrElse TrackingOpenThread.IsBusy OrElse FilesOpenThread.IsBusy Then _
            args.Cancel = True
    End Sub


    Private Sub uxMainPageView_PageAdded(sender As Object, e As RadPageViewEventArgs) _
        Handles uxMainPageView.PageAdded
        ' Takes the added page's tab to be the last item in ViewElement.Items. It gives that tab a
        ' single border in the content area's border colour.
        Dim z As LightVisualElement =
                CType(Me.uxMainPageView.ViewElement.Items(Me.uxMainPageView.Pages.Count - 1), LightVisualElement)
        z.DrawBorder = True
        z.BorderColor =
            CType(TryCast(Me.uxMainPageView.ViewElement, RadPageViewStripElement).ContentArea, LightVisualElement) _
                .BorderColor
        z.BorderBoxStyle = BorderBoxStyle.SingleBorder

    End Sub


    ''' <summary>
    ''' Trims the path and adds a trailing separator in the style it already uses. On Windows,
    ''' "C:\data" becomes "C:\data\", "C:/data" becomes "C:/data/", and "C:\data\" is returned
    ''' unchanged.
    ''' </summary>
    Private Function PathAddBackslash(ByVal pathName As String) As String

        Dim dirSep As String = System.IO.Path.DirectorySeparatorChar.ToString()
        Dim altDirSep As String = System.IO.Path.AltDirectorySeparatorChar.ToString()
        pathName = pathName.Trim()

        If pathName.EndsWith(dirSep) OrElse pathName.EndsWith(altDirSep) Then
            PathAddBackslash = pathName
        ElseIf pathName.Contains(altDirSep) Then
            PathAddBackslash = pathName + altDirSep
        Else
            PathAddBackslash = pathName + dirSep
        End If

    End Function

    Private Sub uxCriticalItemsGridView_CellFormatting(sender As Object, e As CellFormattingEventArgs) _
        Handles uxCriticalItemsGridView.CellFormatting
        ' The exact-type test matches only GridCommandCellElement itself, not subclasses. For
        ' those cells, the button's fill and border are hidden.
        If e.CellElement.[GetType]() = GetType(GridCommandCellElement) Then
            Dim cell As GridCommandCellElement = TryCast(e.CellElement, GridCommandCellElement)
            If cell IsNot Nothing Then
                cell.CommandButton.ButtonFillElement.Visibility = ElementVisibility.Collapsed
                cell.CommandButton.BorderElement.Visibility = ElementVisibility.Collapsed
            End If
        End If
    End Sub

#Region " Signal R"

    Private Function StartSignalR() As Boolean
        ' The hub address is the API request path with "/api/" removed.
        Dim hubConnection As HubConnection = New HubConnection(welteTix.APIFunctions.MakeRequestPath("").Replace("/api/", ""))

        Try
            Dim hubProxy As IHubProxy = hubConnection.CreateHubProxy("NotificationHub")
            ' Both hub events go to showMessage, which also raises a desktop alert.
            hubProxy.[On](Of Notification)("broadcastMessage", Sub(message) showMessage(message))
            hubProxy.[On](Of Notification)("addChatMessage", Sub(message) showMessage(message))
            ' Wait blocks the caller until the connection starts or fails; a failure surfaces here
            ' and lands in the Catch.
            hubConnection.Start().Wait()
            ' The group join is sent without waiting for its result.
            hubProxy.Invoke(Of String)("joinGroup", _clientId.ToString())
            If (hubConnection.State = Microsoft.AspNet.SignalR.Client.ConnectionState.Connected) Then
                signalrConnected = True
                ' Each call builds a new HubConnection, and its Closed event is hooked only when
                ' it reached Connected.
                AddHandler hubConnection.Closed, AddressOf ConnectionClosed
            End If
        Catch ex As Exception
            uxSignalrConnected.Text = "Error Connecting " & ex.Message
        End Try

        If (signalrConnected) Then
            uxSignalrConnected.Text = "Connected"
        Else
            uxSignalrConnected.Text = "Disconnected"
        End If

        Return signalrConnected
    End Function

    ''' <summary>
    ''' After a drop, StartSignalR is retried repeatedly for up to 120 seconds, unless the form is
    ''' closing. It stops at the first connected attempt.
    ''' </summary>
    Private Sub ConnectionClosed()
        signalrConnected = False
        uxSignalrConnected.Text = "Disconnected"
        If (_isformClosing) Then Exit Sub
        Dim timeoutDuration As TimeSpan = TimeSpan.FromSeconds(120)
        Dim timeoutDT As DateTime = DateTime.UtcNow.Add(timeoutDuration)

        Do While (DateTime.UtcNow < timeoutDT)
            signalrConnected = StartSignalR()
            If (signalrConnected) Then
                uxSignalrConnected.Text = "Connected"
                Exit Sub
            End If
        Loop

    End Sub

    Public Sub showMessage(message As Notification, Optional showNotification As Boolean = True)
        Try
            ' Each notification becomes a chat message authored under its Title. It is inserted at
            ' index 0 so the newest appears first.
            Dim newMessage = New ChatTextMessage(message.Message, New Author(Nothing, message.Title),
                                                 message.CreatedDatetime)
            Dim newDataItem = rcNotifications.ChatElement.ChatFactory.CreateDataItem(newMessage)
            rcNotifications.ChatElement.MessagesViewElement.Items.Insert(0, newDataItem)

            If showNotification Then
                Dim theDelegate As MethodInvoker =
                        New MethodInvoker(Sub()
                                              showAlert(message)
                                          End Sub)
                ' The alert is raised through Invoke so it runs on the form's UI thread. Any
                ' exception in this method is discarded.
                Me.Invoke(theDelegate)
            End If
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Same as showMessage, but appends to uxNotificationRange through AddMessage and has no
    ''' exception handling.
    ''' </summary>
    Public Sub showMessageRange(message As Notification, Optional showNotification As Boolean = True)
        Dim newMessage = New ChatTextMessage(message.Message, New Author(Nothing, message.Title), message.CreatedDatetime)
        uxNotificationRange.AddMessage(newMessage)
        If showNotification Then
            Dim theDelegate As MethodInvoker =
                   New MethodInvoker(Sub()
                                         showAlert(message)
                                     End Sub)
            Me.Invoke(theDelegate)
        End If
    End Sub

    Public Sub showAlert(message As Notification)
        Try
            Dim alert As RadDesktopAlert = New RadDesktopAlert()
            ' The alert closes itself after the delay of 7 without user action.
            alert.AutoCloseDelay = 7
            alert.AutoClose = True
            alert.CaptionText = message.Title
            alert.ContentText = message.Message
            alert.Show()
        Catch ex As Exception
            MsgBox("notification Error" & ex.Message)
        End Try
    End Sub


#End Region

    Private Sub MainForm1_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        ' ConnectionClosed reads this flag so that closing the form does not start reconnect
        ' attempts.
        _isformClosing = True
    End Sub

    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        ' The chat list is emptied before reloading. The return value of LoadInitialNotifications
        ' is not used here, so lblCount is not updated by this button.
        rcNotifications.ChatElement.MessagesViewElement.Items.Clear()
        LoadInitialNotifications(_clientId)
    End Sub
End Class
