' Loads the client's identity from a license file and a web service, loads notifications, and
' drives the dashboard's tracking-activity and critical-item grids. Two background workers reload
' open tracking activities and open critical items. When each one finishes, its grid is filtered,
' grouped the first time only, and a timer is restarted. That timer's Tick calls SetWaitingBars
' again, so each list keeps refreshing. SetWaitingBars is the shared entry point: it centres a
' waiting bar over its grid and, based on the bar's Name, starts the matching worker or loads
' files synchronously. Both loaders recompute each dashboard file's FILELOCKED flag from the
' shared trackingAll and criticalItemsAll lists.
Imports System.IO
Imports System.Threading
Imports DTI.ImageMan.Twain
Imports Newtonsoft.Json
Imports SKCLNET
Imports Telerik.WinControls
Imports Telerik.WinControls.Data
Imports Telerik.WinControls.UI
Imports Telerik.WinControls.UI.Data
Imports TXTextControl
Imports TXTextControl.Windows.Forms
Imports System.Net
Imports CommonUtilities
Imports System.Runtime.CompilerServices
Imports Telerik.WinControls.UI.Export
Imports dalreZa

Partial Public Class MainForm1
    Inherits Telerik.WinControls.UI.RadForm

    ''' <summary>
    ''' The license file name is built by appending COMPANY.LF straight onto path with no separator,
    ''' so path must already end with one. It returns False after a message box when the file is
    ''' missing or cannot be opened. Otherwise it returns True, even when the service finds no
    ''' client; in that case _clientId, _docsInCloud and _workFlowEnabled keep their previous
    ''' values.
    ''' </summary>
    Private Function GetLicenseInfo(path As String) As Boolean
        If Not IO.File.Exists(String.Format("{0}COMPANY.LF", path)) Then
            MessageBox.Show(String.Format("License file not found...{0}{1}", vbCrLf, path))
            Return False

        Else
            ' Every LFile property is assigned before LFHandle is read, and a handle of 0 is
            ' treated as a failure to open.
            Dim lf As LFile = New LFile()

            ' license file type: multi user
            lf.LFOpenFlags = SKLFOPENFLAGS.OF_READ_WITH_SHARE
            lf.LFType = SKLFTYPES.TYPE_MULTIUSER
            ' company password
            lf.LFPassword = "LICENSE_FILE_PASSWORD"
            ' company algorithm
            lf.CPAlgorithm = &H10000
            ' company tolerance
            lf.CPTolerance = 20
            ' path to license file
            lf.LFName = String.Format("{0}COMPANY.LF", path)

            ' open license file
            If lf.LFHandle = 0 Then
                MessageBox.Show(String.Format("Could not open license file.{0}{1}{2}", vbCrLf, vbCrLf, String.Format("{0}COMPANY.LF", path)))
                Return False
            End If

            _clientNo = lf.SerialText.Trim()

            ' Only the last hyphen is removed, and only when there are two or more. For example,
            ' "AB-12-34" splits into 3 parts (2 hyphens), so the hyphen at index 5 is dropped,
            ' giving "AB-1234". A serial such as "AB-12" is left unchanged.
            If _clientNo.Split("-"c).Length - 1 > 1 Then
                Dim index As Integer = _clientNo.LastIndexOf("-")
                _clientNo = _clientNo.Substring(0, index) & _clientNo.Substring(index + 1)
            End If

            _clientName = lf.RegCompany

            ' close license file
            lf.LFClose()
            lf = Nothing
            ' The client record is looked up by the adjusted client number, and the service client
            ' is disposed before the result is examined.
            Dim client As welteTix.ccLink.tblClient
            Using client1 As New welteTix.ccLink.TelteNexClient()
                client = client1.GetClientByClientNo(_clientNo)
            End Using

            If client IsNot Nothing Then
                _clientId = client.ClientId
                ' A null or False AreDocsInCloud leaves _docsInCloud untouched; this method only
                ' ever sets it to True.
                If client.AreDocsInCloud.HasValue AndAlso client.AreDocsInCloud.GetValueOrDefault Then
                    _docsInCloud = True
                End If
                ' EnableWorkFlow is numeric, so any nonzero value counts as enabled.
                If client.EnableWorkFlow.HasValue AndAlso client.EnableWorkFlow.GetValueOrDefault <> 0 Then
                    _workFlowEnabled = True
                End If
            End If

            Return True
        End If
    End Function

    ''' <summary>
    ''' Returns the number of notifications the API reports for the client. Any exception, including
    ''' a bad response that fails to deserialize, shows a message box and returns 0.
    ''' </summary>
    Private Function LoadInitialNotifications(clientId As Integer) As Integer
        Dim strResult As String
        Dim result As NotificationResponse
        Dim notifications As List(Of Notification)

        Try
            strResult = welteTix.APIFunctions.CallBrariZaAPI(welteTix.WebMethods.GETMethod, "Notifications/GetAllNotifications?ClientID=" + clientId.ToString(), "")

            result = JsonConvert.DeserializeObject(Of NotificationResponse)(strResult)

            ' The date-ordered copy is used only for the returned count; the loop below shows
            ' messages in the order the response lists them.
            notifications = result.notifications.OrderBy(Function(i) i.CreatedDatetime).ToList()

            Dim showNotifications As Boolean = result.showNotification

            ' When the response says not to show notifications, the notification tab, label and
            ' connection indicator are collapsed and StartSignalR is not called. The count is
            ' still returned.
            If showNotifications Then
                If Not result Is Nothing Then
                    For Each item In result.notifications
                        showMessage(item, False)
                    Next
                End If

                ' StartSignalR runs only after the existing notifications have been passed to
                ' showMessage.
                StartSignalR()
            Else
                rpvNotifications.Item.Visibility = ElementVisibility.Collapsed
                uxNotificationLabel.Visibility = ElementVisibility.Collapsed
                uxSignalrConnected.Visibility = ElementVisibility.Collapsed
            End If

            Return notifications.Count
        Catch ex As Exception
            MessageBox.Show(ex.Message, "LoadInitialNotifications")
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' Sends a GET with a 60-second timeout. Any network or timeout error is shown to the user and
    ''' yields False.
    ''' </summary>
    Private Function AreDocsInCloudForAClient(clientNo As String) As Boolean

        Dim bRtn As Boolean = False
        Try
            Dim URL = welteTix.APIFunctions.MakeRequestPath("client/areDocsInCloudForAClient?ClientNo=" + clientNo)
            Dim newRequest As WebRequest = WebRequest.Create(URL)
            newRequest.Method = "GET"
            newRequest.Timeout = 60000
            newRequest.ContentType = "application/json"
            ' UPDATE THE SECURITY PROTOCOL
            ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls Or SecurityProtocolType.Tls11 Or SecurityProtocolType.Tls12
            ' The SecurityProtocol setting above applies to the whole process and must be in place
            ' before GetResponse, which is where the request is actually sent.
            Using streamReader As StreamReader = New StreamReader(newRequest.GetResponse().GetResponseStream())
                ' The body must be exactly "true": a different case or surrounding whitespace
                ' counts as False.
                If streamReader.ReadToEnd() = "true" Then
                    bRtn = True
                End If
            End Using
        Catch ex As Exception
            MessageBox.Show(ex.Message, "AreDocsInCloudForAClient")

        End Try
        Return bRtn
    End Function

    ''' <summary>
    ''' Pressing Enter reloads the files only when the file type is "Closed". A lowercase letter is
    ''' replaced by its uppercase form at the caret, and e.Handled stops the original character from
    ''' being inserted too.
    ''' </summary>
    Private Sub uxFileNumberTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles uxFileNumberTextBox.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Return) Then
            If uxFileTypes.Text = "Closed" Then
                SetWaitingBars(uxFilesWaitingBar, True, String.Empty)
            End If
        ElseIf Char.IsLower(e.KeyChar) Then
            uxFileNumberTextBox.TextBoxElement.TextBoxItem.SelectedText = Char.ToUpper(e.KeyChar)
            e.Handled = True
        End If
    End Sub

    Private Sub uxFileNumberUserDropdown_SelectedIndexChanged(sender As Object, e As Telerik.WinControls.UI.Data.PositionChangedEventArgs) Handles uxFileNumberUserDropdown.SelectedIndexChanged
        ' No reload starts while FilesOpenThread is busy. The files branch of SetWaitingBars
        ' itself loads synchronously rather than through that worker.
        If Not FilesOpenThread.IsBusy Then
            SetWaitingBars(uxFilesWaitingBar, True, String.Empty)
        End If
    End Sub

    ''' <summary>
    ''' Descriptors are cleared first so switching the sort choice never stacks groupings. Each
    ''' choice groups by one field and sorts within the groups by another. For example, "User Name"
    ''' groups by TACTOPERNM and orders each group by TACTNDDATE. Text matching no case leaves the
    ''' grid ungrouped and unsorted.
    ''' </summary>
    Private Sub ApplyTrackingGrouping()
        uxTrackingGridView.GroupDescriptors.Clear()
        uxTrackingGridView.SortDescriptors.Clear()


        uxTrackingGridView.EnableSorting = True
        uxTrackingGridView.EnableGrouping = True

        ' With no selection the dropdown text would match no case below, so the first item is
        ' selected to give a default grouping.
        If uxTrackingSortDropdown.SelectedIndex < 0 Then
            uxTrackingSortDropdown.SelectedIndex = 0
        End If

        Select Case uxTrackingSortDropdown.Text.ToUpper
            Case "ACTIVITY NAME"
                uxTrackingGridView.GroupDescriptors.Add(New GroupDescriptor(New SortDescriptor("TACTNAME", System.ComponentModel.ListSortDirection.Ascending)))
                uxTrackingGridView.SortDescriptors.Add(New SortDescriptor("TACTOPERNM", System.ComponentModel.ListSortDirection.Ascending))
            Case "USER NAME"
                uxTrackingGridView.GroupDescriptors.Add(New GroupDescriptor(New SortDescriptor("TACTOPERNM", System.ComponentModel.ListSortDirection.Ascending)))
                uxTrackingGridView.SortDescriptors.Add(New SortDescriptor("TACTNDDATE", System.ComponentModel.ListSortDirection.Ascending))
            Case "NEED BY DATE"
                uxTrackingGridView.GroupDescriptors.Add(New GroupDescriptor(New SortDescriptor("TACTNDDATE", System.ComponentModel.ListSortDirection.Ascending)))
                uxTrackingGridView.SortDescriptors.Add(New SortDescriptor("TACTNAME", System.ComponentModel.ListSortDirection.Ascending))
        End Select

        uxTrackingGridView.AutoExpandGroups = True
        ResizeGridColumns(uxTrackingGridView)
    End Sub
    ''' <summary>
    ''' Maps the filter index to a day span: 0→30, 1→60, 2→90, 3→120. Any other index, including -1
    ''' when nothing is selected, returns -1.
    ''' </summary>
    Private Function GetRequiredFilterDays() As Int32
        If uxRequiredFilter.SelectedIndex = 0 Then
            Return 30
        Else
            If uxRequiredFilter.SelectedIndex = 1 Then
                Return 60
            Else
                If uxRequiredFilter.SelectedIndex = 2 Then
                    Return 90
                Else
                    If uxRequiredFilter.SelectedIndex = 3 Then
                        Return 120
                    Else
                        Return -1
                    End If
                End If
            End If
        End If
    End Function

    ''' <summary>
    ''' Rebuilds the grid from the cached trackingAll without reloading data. "-- ALL --" with
    ''' "OPEN" binds trackingAll itself. Every other combination binds a new BindingList of the
    ''' matching items. If trackingAll is Nothing, or the status text is neither "OPEN" nor
    ''' "CRITICAL", act stays Nothing and the grid is left with no data source.
    ''' </summary>
    Private Sub ApplyTrackingFiltering()
        Dim act As System.ComponentModel.BindingList(Of TRACKACT) = Nothing

        If Not trackingAll Is Nothing Then
            Dim curText As String = uxTrackingUserDropdown.Text.Trim.ToUpper
            Dim curText2 As String = uxTrackingStatusDropdown.Text.Trim.ToUpper

            If curText = "-- ALL --" Then
                Select Case curText2
                    Case "OPEN"
                        act = trackingAll
                    Case "CRITICAL"
                        act = New System.ComponentModel.BindingList(Of TRACKACT)(trackingAll.Where(Function(c) c.ISCRITICAL).ToList)
                End Select

            Else
                Select Case curText2
                    Case "OPEN"
                        ' A user filter compares TACTOPER with the dropdown's SelectedValue, not
                        ' its Text, so the dropdown's value member must hold operator codes.
                        act = New System.ComponentModel.BindingList(Of TRACKACT)(trackingAll.Where(Function(c) c.TACTOPER = uxTrackingUserDropdown.SelectedValue).ToList)
                    Case "CRITICAL"
                        act = New System.ComponentModel.BindingList(Of TRACKACT)(trackingAll.Where(Function(c) (c.TACTOPER = uxTrackingUserDropdown.SelectedValue) AndAlso c.ISCRITICAL).ToList)
                End Select
            End If
        End If

        uxTrackingGridView.DataSource = act
        ResizeGridColumns(uxTrackingGridView)

        ' The first row is made current only when the list has rows, because ChildRows(0) does not
        ' exist on an empty grid.
        If act IsNot Nothing AndAlso act.Count > 0 Then
            uxTrackingGridView.ChildRows(0).IsCurrent = True
        End If
    End Sub

    ''' <summary>
    ''' Runs on the worker thread. On failure the message box is raised from that thread and
    ''' e.Result stays Nothing.
    ''' </summary>
    Private Sub BringdownsThread_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BringdownsThread.DoWork
        Try
            e.Result = JsonConvert.DeserializeObject(Of List(Of BringDown))(welteTix.APIFunctions.CallBrariZaAPI(welteTix.WebMethods.GETMethod, "TitleSearch/GetAllTitleSearchTWWestCor?ClientID=" & _clientId, ""))

        Catch ex As Exception
            MsgBox("Error loading bringdowns " & ex.Message, vbCritical, "BringDown")
        End Try
    End Sub

    Private Sub BringdownsThread_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BringdownsThread.RunWorkerCompleted
        ' The list is bound and the waiting bar is stopped only when a result arrived. After a
        ' failed load the bar is left running.
        If Not e.Result Is Nothing Then
            bringDowns = CType(e.Result, List(Of BringDown))

            rgBringDowns.DataSource = bringDowns

            bringdownWaitingBar.StopWaiting()
            bringdownWaitingBar.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' GetTrackingOpen runs off the UI thread. It replaces trackingAll and rewrites FILELOCKED on
    ''' the shared _files items.
    ''' </summary>
    Private Sub TrackingOpenThread_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles TrackingOpenThread.DoWork
        GetTrackingOpen()
    End Sub

    ''' <summary>
    ''' This runs on the UI thread after the load. Grouping is applied only once because the grid
    ''' keeps its descriptors between rebinds; later grouping changes come from the sort dropdown.
    ''' Restarting the timer schedules the next reload, which makes the refresh a continuous cycle.
    ''' </summary>
    Private Sub TrackingOpenThread_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles TrackingOpenThread.RunWorkerCompleted
        ApplyTrackingFiltering()

        If Not _trackingRunOnce Then
            ApplyTrackingGrouping()
            _trackingRunOnce = True
        End If

        uxTrackingWaitingBar.Visible = False
        uxTrackingAllTimer.Start()
    End Sub

    ''' <summary>
    ''' Each file is unlocked first and then locked if any open tracking activity has its file
    ''' number. Failing that, it is locked if the cached critical-item list has an item with that
    ''' number. For example, file "A1" with no activity but one critical item whose FILENO is "A1"
    ''' ends up locked.
    ''' </summary>
    Private Sub GetTrackingOpen()
        trackingAll = New System.ComponentModel.BindingList(Of TRACKACT)(New TrackActDAL(dataPaths.DatabasesPath, dbEngine).Get_Field_Values_Open(dataPaths.DatabasesPath).ToList)

        If Not _files Is Nothing Then
            For Each DashboardFile In _files
                DashboardFile.FILELOCKED = False

                Dim ta As Integer = 0

                If Not trackingAll Is Nothing Then
                    ta = trackingAll.Where(Function(c) (c.TACTFILENO = DashboardFile.fileNo)).Select(Function(c) c).Count
                End If

                If ta > 0 Then
                    DashboardFile.FILELOCKED = True
                Else
                    Dim ci As Integer = 0

                    If Not criticalItemsAll Is Nothing Then
                        Dim criticalItemsActive = criticalItemsAll.Where(Function(c) (c.FILENO = DashboardFile.fileNo)).Select(Function(c) c)
                        ci = criticalItemsActive.Count
                    End If

                    If ci > 0 Then
                        DashboardFile.FILELOCKED = True
                    End If
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Changes are ignored until the form is loaded and while a tracking load is running. Stopping
    ''' and starting the timer restarts its interval, so the next automatic reload comes a full
    ''' interval after the user's change.
    ''' </summary>
    Private Sub uxTrackingUserDropdown_SelectedValueChanged(sender As Object, e As Telerik.WinControls.UI.Data.ValueChangedEventArgs) Handles uxTrackingUserDropdown.SelectedValueChanged
        If _isLoaded Then
            If Not TrackingOpenThread.IsBusy Then
                uxTrackingAllTimer.Stop()

                ApplyTrackingFiltering()

                uxTrackingAllTimer.Start()
            End If
        End If
    End Sub

    ''' <summary>
    ''' A sort change only regroups the data already bound; it does not filter again.
    ''' </summary>
    Private Sub uxTrackingSortDropDown_SelectedValueChanged(sender As Object, e As Telerik.WinControls.UI.Data.ValueChangedEventArgs) Handles uxTrackingSortDropdown.SelectedValueChanged
        If _isLoaded Then
            If Not TrackingOpenThread.IsBusy Then
                uxTrackingAllTimer.Stop()

                ApplyTrackingGrouping()

                uxTrackingAllTimer.Start()
            End If
        End If
    End Sub

    ''' <summary>
    ''' A status change refilters the cached list in the same way as a user change.
    ''' </summary>
    Private Sub uxTrackingStatusDropDown_SelectedValueChanged(sender As Object, e As Telerik.WinControls.UI.Data.ValueChangedEventArgs) Handles uxTrackingStatusDropdown.SelectedValueChanged
        If _isLoaded Then
            If Not TrackingOpenThread.IsBusy Then
                uxTrackingAllTimer.Stop()

                ApplyTrackingFiltering()

                uxTrackingAllTimer.Start()
            End If
        End If
    End Sub

    ''' <summary>
    ''' If the worker is still busy, the timer keeps running and tries again on the next tick.
    ''' Otherwise it is stopped here and restarted by RunWorkerCompleted.
    ''' </summary>
    Private Sub uxTrackingAllTimer_Tick(sender As Object, e As EventArgs) Handles uxTrackingAllTimer.Tick
        If Not TrackingOpenThread.IsBusy Then
            uxTrackingAllTimer.Stop()

            SetWaitingBars(uxTrackingWaitingBar, True, String.Empty)
        End If
    End Sub

    ''' <summary>
    ''' Called with visible False, it hides, stops and resets the bar, repaints, and returns. Called
    ''' with True, it centres the bar over the grid it belongs to and starts that grid's load. Both
    ''' steps are chosen by the control's Name, so a bar whose Name is not listed is shown but
    ''' starts no work.
    ''' </summary>
    Private Sub SetWaitingBars(waitingBar As Telerik.WinControls.UI.RadWaitingBar, visible As Boolean, fileNo As String)
        If Not visible Then
            waitingBar.Visible = False
            waitingBar.StopWaiting()
            waitingBar.ResetWaiting()

            Me.Refresh()

            Exit Sub
        End If

        Select Case waitingBar.Name
            Case Is = "uxTrackingWaitingBar"
                ' Centres the bar over the grid. For example, a grid with Top 100 and Height 400
                ' and a bar with Height 30 give 100 + (200 − 15) = 285. The "/" division yields a
                ' Double, which CInt rounds.
                waitingBar.Top = CInt(uxTrackingGridView.Top + ((uxTrackingGridView.Height / 2) - (waitingBar.Height / 2)))
                waitingBar.Left = CInt(uxTrackingGridView.Left + ((uxTrackingGridView.Width / 2) - (waitingBar.Width / 2)))

            Case "uxRequiredItemsWaitingBar"
                waitingBar.Top = CInt(uxCriticalItemsGridView.Top + ((uxCriticalItemsGridView.Height / 2) - (waitingBar.Height / 2)))
                waitingBar.Left = CInt(uxCriticalItemsGridView.Left + ((uxCriticalItemsGridView.Width / 2) - (waitingBar.Width / 2)))

            Case "uxFilesWaitingBar"
                waitingBar.Top = CInt(uxFileNumberGridView.Top + ((uxFileNumberGridView.Height / 2) - (waitingBar.Height / 2)))
                waitingBar.Left = CInt(uxFileNumberGridView.Left + ((uxFileNumberGridView.Width / 2) - (waitingBar.Width / 2)))
        End Select

        waitingBar.ResetWaiting()
        waitingBar.Visible = True
        waitingBar.StartWaiting()

        ' The repaint makes the bar visible before work begins. This matters most for the files
        ' branch, which runs on the UI thread and blocks painting until it finishes.
        Me.Refresh()

        Select Case waitingBar.Name
            Case "uxTrackingWaitingBar"
                TrackingOpenThread.RunWorkerAsync()

            Case "uxRequiredItemsWaitingBar"
                CriticalItemsOpenThread.RunWorkerAsync()

            Case "uxFilesWaitingBar"
                ' Loading files is synchronous: the files are fetched, filtered, bound, the first
                ' row is selected, and the bar is hidden, all before this method returns.
                GetOpenFiles(uxFileNumberTextBox.Text, uxFileTypes.Text, uxFileNumberUserDropdown.Text)

                ApplyFileFilter()

                uxFileNumberGridView.DataSource = _files

                If Not _files Is Nothing Then
                    If _files.Count > 0 Then
                        uxFileNumberGridView.ChildRows(0).IsCurrent = True
                    End If
                End If

                uxFilesWaitingBar.Visible = False
        End Select
    End Sub

    ''' <summary>
    ''' Row elements are reused as the grid scrolls. The local ForeColor is therefore reset for
    ''' non-critical rows and rows with no TRACKACT, such as group headers, so red cannot linger on
    ''' a reused row.
    ''' </summary>
    Private Sub uxTrackingGridView_RowFormatting(sender As Object, e As RowFormattingEventArgs) Handles uxTrackingGridView.RowFormatting
        If Not _isLoaded Then Exit Sub

        Dim act = TryCast(e.RowElement.RowInfo.DataBoundItem, TRACKACT)

        If Not act Is Nothing Then
            If act.ISCRITICAL Then
                e.RowElement.ForeColor = Color.Red
            Else
                e.RowElement.ResetValue(VisualElement.ForeColorProperty, ValueResetFlags.Local)
            End If
        Else
            e.RowElement.ResetValue(VisualElement.ForeColorProperty, ValueResetFlags.Local)
        End If
    End Sub

    ''' <summary>
    ''' Bold font for group headers, created on first use from the grid's font at that moment and
    ''' reused afterwards.
    ''' </summary>
    Private _trackingGroupFont As Font

    ''' <summary>
    ''' Group header cells get the cached bold font. Every other cell has its local font reset,
    ''' because cell elements are reused as well.
    ''' </summary>
    Private Sub uxTrackingGridView_ViewCellFormatting(sender As Object, e As CellFormattingEventArgs) Handles uxTrackingGridView.ViewCellFormatting
        If TypeOf e.CellElement Is GridGroupContentCellElement Then
            If _trackingGroupFont Is Nothing Then
                _trackingGroupFont = New Font(uxTrackingGridView.Font.Name, uxTrackingGridView.Font.Size, FontStyle.Bold)
            End If
            e.CellElement.Font = _trackingGroupFont
        Else
            e.CellElement.ResetValue(VisualElement.FontProperty, ValueResetFlags.Local)
        End If
    End Sub

    ''' <summary>
    ''' This tick follows the same stop-and-reload pattern as the tracking timer, and also writes a
    ''' trace line to the console.
    ''' </summary>
    Private Sub uxCriticalItemsAllTimer_Tick(sender As Object, e As EventArgs) Handles uxCriticalItemsAllTimer.Tick
        Console.WriteLine("Critical_Timer_Tick_Start")

        If Not CriticalItemsOpenThread.IsBusy Then
            uxCriticalItemsAllTimer.Stop()

            SetWaitingBars(uxRequiredItemsWaitingBar, True, String.Empty)
        End If
    End Sub

    Private Sub uxCriticalItemsGridView_RowFormatting(sender As Object, e As RowFormattingEventArgs) Handles uxCriticalItemsGridView.RowFormatting
        If Not _isLoaded Then Exit Sub

        ' Critical rows turn red; all others have the local colour reset for the same reuse reason
        ' as in the tracking grid.
        If (TryCast(e.RowElement.RowInfo.DataBoundItem, CRITITEM).ISCRITICAL) Then
            e.RowElement.ForeColor = Color.Red
        Else
            e.RowElement.ResetValue(VisualElement.ForeColorProperty, ValueResetFlags.Local)
        End If
    End Sub

    ''' <summary>
    ''' Cached bold font for the critical grid's group headers, created once in the handler below.
    ''' </summary>
    Private _criticalGroupFont As Font

    Private Sub uxCriticalItemsGridView_ViewCellFormatting(sender As Object, e As CellFormattingEventArgs) Handles uxCriticalItemsGridView.ViewCellFormatting
        If TypeOf e.CellElement Is GridGroupContentCellElement Then
            If _criticalGroupFont Is Nothing Then
                _criticalGroupFont = New Font(uxCriticalItemsGridView.Font.Name, uxCriticalItemsGridView.Font.Size, FontStyle.Bold)
            End If
            e.CellElement.Font = _criticalGroupFont
        Else
            e.CellElement.ResetValue(VisualElement.FontProperty, ValueResetFlags.Local)
        End If
    End Sub

    ''' <summary>
    ''' GetCriticalItemsOpen runs off the UI thread. It replaces criticalItemsAll and rewrites
    ''' FILELOCKED on the shared _files items.
    ''' </summary>
    Private Sub CriticalItemsOpenThread_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles CriticalItemsOpenThread.DoWork
        GetCriticalItemsOpen()
    End Sub

    ''' <summary>
    ''' Unlike the tracking handler, this one first calls SetWaitingBars with False, which stops,
    ''' resets and repaints the bar. It then filters, groups the first time only, and restarts the
    ''' refresh timer.
    ''' </summary>
    Private Sub CriticalItemsOpenThread_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles CriticalItemsOpenThread.RunWorkerCompleted
        SetWaitingBars(uxRequiredItemsWaitingBar, False, String.Empty)

        ApplyCriticalItemsFiltering()

        If Not _criticalItemsRunOnce Then
            ApplyCriticalItemsGrouping()
            _criticalItemsRunOnce = True
        End If

        uxRequiredItemsWaitingBar.Visible = False
        uxCriticalItemsAllTimer.Start()
    End Sub

    ''' <summary>
    ''' This mirrors GetTrackingOpen with the two checks swapped. Fresh critical items are checked
    ''' first, then the cached tracking list, so a file stays locked while either list references
    ''' it. It loads through dbEngine1, whereas the tracking loader uses dbEngine.
    ''' </summary>
    Private Sub GetCriticalItemsOpen()
        criticalItemsAll = New System.ComponentModel.BindingList(Of CRITITEM)(New CritItemsDAL(dataPaths.DatabasesPath, dbEngine1).Get_Field_Values_Open(dataPaths.DatabasesPath).ToList)

        If Not _files Is Nothing Then
            For Each dashFile In _files
                dashFile.FILELOCKED = False

                Dim ci As Integer = 0

                If Not criticalItemsAll Is Nothing Then
                    Dim criticalItemsActive = criticalItemsAll.Where(Function(c) (c.FILENO = dashFile.fileNo)).Select(Function(c) c)
                    ci = criticalItemsActive.Count
                End If

                If ci > 0 Then
                    dashFile.FILELOCKED = True
                Else
                    Dim ta As Integer = 0

                    If Not trackingAll Is Nothing Then
                        ta = trackingAll.Where(Function(c) (c.TACTFILENO = dashFile.fileNo)).Select(Function(c) c).Count
                    End If

                    If ta > 0 Then
                        dashFile.FILELOCKED = True
                    End If
                End If
            Next
        End If
    End Sub
End Class
