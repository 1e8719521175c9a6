' Builds the main dashboard form's fields and runs its startup sequence when the form loads. Load
' reads the saved dashboard options first, and their split width, column widths, window location,
' size and state then shape the layout. It fills the status, sort and item-status dropdowns and
' binds the branch list from branch settings, then selects the most recently used branch. It
' creates the background workers and starts the bring-downs worker. When workflow is enabled it
' also starts the assigned-tasks worker, and a web API call decides which workflow views the user
' sees. A running stepName label travels with the code, so any exception is shown to the user with
' the phase it came from.
Imports System.ComponentModel
Imports System.IO
Imports welteTix
Imports Telerik.WinControls
Imports Telerik.WinControls.UI
Imports Telerik.WinControls.UI.Docking
Imports Newtonsoft.Json

Partial Public Class MainForm1
    Inherits Telerik.WinControls.UI.RadForm

    ''' <summary>
    ''' The notification run button, its two labels and the from/thru date pickers are created here
    ''' with the fields, not only declared.
    ''' </summary>
    Friend WithEvents uxNotifictionRun As New Telerik.WinControls.UI.RadButton()
    Friend WithEvents RadLabel14 As New Telerik.WinControls.UI.RadLabel()
    Friend WithEvents uxNotificationThruDate As New Telerik.WinControls.UI.RadDateTimePicker()
    Friend WithEvents RadLabel13 As New Telerik.WinControls.UI.RadLabel()
    Friend WithEvents uxNotificationFromDate As New Telerik.WinControls.UI.RadDateTimePicker()

    Friend operators As New List(Of welteTix.[OPERATOR])
    ''' <summary>
    ''' BindingList raises ListChanged on add and remove, so any grid bound to these lists refreshes
    ''' without being rebound.
    ''' </summary>
    Friend trackingAll As New BindingList(Of TRACKACT)
    Friend criticalItemsAll As New BindingList(Of CRITITEM)
    Private _files As New List(Of DashboardFiles)
    Private _trackingRunOnce As Boolean = False
    Private _criticalItemsRunOnce As Boolean = False
    Private _isLoaded As Boolean = False
    Private _isformClosing As Boolean = False
    Private _clientNo As String = String.Empty
    Private _clientId As Integer = 0
    Private _clientName As String = String.Empty
    Private _docsInCloud As Boolean = False
    Private _workFlowEnabled As Boolean = False
    ''' <summary>
    ''' A VB array bound of 17 gives 18 slots, indexes 0 through 17; Load hands this array to
    ''' workflowAdminEdit.
    ''' </summary>
    Private args(17) As String
    ''' <summary>
    ''' Both workflow editors exist from construction; Load fills in the client id and credentials
    ''' only when workflow is enabled.
    ''' </summary>
    Private workflowEdit As New WorkFlowEdit()
    Private workflowAdminEdit As New WorkflowAdminEdit()
    Private _formLoaded As Boolean = False
    Friend dbEngine As New DbRoutines()
    Private dbEngine1 As New DbRoutines()
    Private dbEngine2 As New DbRoutines()
    Friend dbEngineDataLink As New DbRoutines()
    Private LastIndex As Integer = -1
    Private openFile As String = ""

    Public Sub New()
        InitializeComponent()
        ' The PDF library license is applied in the constructor, right after InitializeComponent,
        ' so it is already set when Load runs.
        Spire.Pdf.License.LicenseProvider.SetLicenseKey("YOUR_SPIRE_PDF_LICENSE_KEY")
    End Sub

    Private Sub MainForm1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Each phase below sets this label, and the catch at the end prefixes the error message
        ' with it; a failure reports the last label set before it.
        Dim stepName As String = String.Empty
        Dim boldFont As System.Drawing.Font
        Dim listItem As UtilityClass
        Dim trackingStatusList, trackingSortList, criticalStatusList, criticalSortList As List(Of UtilityClass)
        Dim branchSettings As dalreZa.Branches
        Dim selectedBranch As RadListDataItem
        Dim itemStatuses As Dictionary(Of String, String)

        Try
            ' The SignalR connected flag is reset at the start of every load.
            signalrConnected = False
            With uxTrackingAllTimer
                .Stop()
                ' 120000 ms is a two-minute interval; the timer is left stopped here.
                .Interval = 120000
                .Stop()
            End With
            With uxCriticalItemsAllTimer
                .Stop()
                .Interval = 120000
                .Stop()
            End With
            ' The supervisor tab and the assigned-tasks tab start collapsed; the workflow section
            ' later decides whether they appear.
            uxSupervisorView.Item.Visibility = ElementVisibility.Collapsed
            uxAssignedTasks.Item.Visibility = ElementVisibility.Collapsed
            uxAddTracking.ButtonElement.ButtonFillElement.Visibility = ElementVisibility.Collapsed
            uxAddCriticalItem.ButtonElement.ButtonFillElement.Visibility = ElementVisibility.Collapsed
            uxCalendarButton.ButtonElement.ButtonFillElement.Visibility = ElementVisibility.Collapsed
            uxRefresh.ButtonElement.ButtonFillElement.Visibility = ElementVisibility.Collapsed
            uxRefreshLastFiles.ButtonElement.ButtonFillElement.Visibility = ElementVisibility.Collapsed
            uxUserStatusPanel.Text = String.Empty
            uxDocsInCloud.Text = String.Empty

            stepName = "About Box"
            ' Show is non-modal, so the about box stays up while loading continues.
            My.Forms.RadAboutBox1.Show()
            ' Records the file number textbox's current border color in _foreColor.
            _foreColor = uxFileNumberTextBox.TextBoxElement.Border.ForeColor

            stepName = "Dashboard Options"
            ' Dashboard options must load first because the split width, column widths, location,
            ' size and window state below all read from them.
            _dashboardOptions = dalreZa.DashboardOptions.GetSettings()
            TrackingOpenThread = New BackgroundWorker()
            CriticalItemsOpenThread = New BackgroundWorker()
            FilesOpenThread = New BackgroundWorker()
            NotificationsThread = New BackgroundWorker()
            BringdownsThread = New BackgroundWorker()
            AssignedTasksThread = New BackgroundWorker()
            _supervisorViewThread = New BackgroundWorker()
            ' With default disabled painting off, the split container is not drawn greyed out
            ' while it is disabled for the rest of this load.
            uxMainSplitContainer.RootElement.UseDefaultDisabledPaint = False
            uxMainSplitContainer.Enabled = False

            stepName = "Dashboard Split Width"
            ' A stored value of -1 means nothing was saved, so the designer layout stays; any
            ' other value becomes an absolute pixel width for the left panel.
            If _dashboardOptions.SplitWidth <> -1 Then
                uxMainSplitContainer.SplitPanels("SplitPanel1").SizeInfo.SizeMode = SplitPanelSizeMode.Absolute
                uxMainSplitContainer.SplitPanels("SplitPanel1").SizeInfo.AbsoluteSize = New System.Drawing.Size(_dashboardOptions.SplitWidth, 0)
            End If
            ' Grid columns 0, 1 and 2 take the saved file, tracking and closing-date widths by
            ' position, so reordering those columns would apply widths to the wrong ones.
            If _dashboardOptions.FileColWidth <> -1 Then
                uxFileNumberGridView.Columns(0).Width = _dashboardOptions.FileColWidth
            End If
            If _dashboardOptions.TrackingColWidth <> -1 Then
                uxFileNumberGridView.Columns(1).Width = _dashboardOptions.TrackingColWidth
            End If
            If _dashboardOptions.ClosingDateColWidth <> -1 Then
                uxFileNumberGridView.Columns(2).Width = _dashboardOptions.ClosingDateColWidth
            End If

            stepName = "Text Align"
            uxAllTrackingPage.Item.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
            uxAllRequiredItemsPage.Item.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
            rpvNotifications.Item.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
            uxNotificationHistory.Item.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
            Me.BringDown.Item.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
            uxAssignedTasks.Item.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
            uxSupervisorView.Item.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
            ' Each of the seven tab headers gets a minimum width of 140 pixels.
            uxMainPageView.Pages(0).Item.MinSize = New System.Drawing.Size(140, 0)
            uxMainPageView.Pages(1).Item.MinSize = New System.Drawing.Size(140, 0)
            uxMainPageView.Pages(2).Item.MinSize = New System.Drawing.Size(140, 0)
            uxMainPageView.Pages(3).Item.MinSize = New System.Drawing.Size(140, 0)
            uxMainPageView.Pages(4).Item.MinSize = New System.Drawing.Size(140, 0)
            uxMainPageView.Pages(5).Item.MinSize = New System.Drawing.Size(140, 0)
            uxMainPageView.Pages(6).Item.MinSize = New System.Drawing.Size(140, 0)
            ' The bold font is built from the BringDown page's font and applied only to the
            ' notifications tab header.
            boldFont = New System.Drawing.Font(Me.BringDown.Font, System.Drawing.FontStyle.Bold)
            rpvNotifications.Item.Font = boldFont
            rpvNotifications.Tag = True
            uxDaysFilter.SelectedIndex = 0
            uxRequiredFilter.SelectedIndex = 2

            uxMainPageView.ViewElement.Items(0).DrawBorder = True
            ' TryCast gives Nothing when the page view is not in strip mode, and reading
            ' ContentArea would then throw; the outer catch reports that under Text Align.
            uxMainPageView.ViewElement.Items(0).BorderColor = TryCast(uxMainPageView.ViewElement, RadPageViewStripElement).ContentArea.BorderColor
            uxMainPageView.ViewElement.Items(0).BorderBoxStyle = BorderBoxStyle.SingleBorder
            uxMainPageView.ViewElement.Items(1).DrawBorder = True
            uxMainPageView.ViewElement.Items(1).BorderColor = TryCast(uxMainPageView.ViewElement, RadPageViewStripElement).ContentArea.BorderColor
            uxMainPageView.ViewElement.Items(1).BorderBoxStyle = BorderBoxStyle.SingleBorder
            uxMainPageView.ViewElement.Items(2).DrawBorder = True
            uxMainPageView.ViewElement.Items(2).BorderColor = TryCast(uxMainPageView.ViewElement, RadPageViewStripElement).ContentArea.BorderColor
            uxMainPageView.ViewElement.Items(2).BorderBoxStyle = BorderBoxStyle.SingleBorder
            uxMainPageView.ViewElement.Items(3).DrawBorder = True
            uxMainPageView.ViewElement.Items(3).BorderColor = TryCast(uxMainPageView.ViewElement, RadPageViewStripElement).ContentArea.BorderColor
            uxMainPageView.ViewElement.Items(3).BorderBoxStyle = BorderBoxStyle.SingleBorder
            uxMainPageView.ViewElement.Items(4).DrawBorder = True
            uxMainPageView.ViewElement.Items(4).BorderColor = TryCast(uxMainPageView.ViewElement, RadPageViewStripElement).ContentArea.BorderColor
            uxMainPageView.ViewElement.Items(4).BorderBoxStyle = BorderBoxStyle.SingleBorder
            uxMainPageView.ViewElement.Items(5).DrawBorder = True
            uxMainPageView.ViewElement.Items(5).BorderColor = TryCast(uxMainPageView.ViewElement, RadPageViewStripElement).ContentArea.BorderColor
            uxMainPageView.ViewElement.Items(5).BorderBoxStyle = BorderBoxStyle.SingleBorder
            uxMainPageView.ViewElement.Items(6).DrawBorder = True
            uxMainPageView.ViewElement.Items(6).BorderColor = TryCast(uxMainPageView.ViewElement, RadPageViewStripElement).ContentArea.BorderColor
            uxMainPageView.ViewElement.Items(6).BorderBoxStyle = BorderBoxStyle.SingleBorder

            listItem = Nothing
            trackingStatusList = New List(Of UtilityClass)
            With trackingStatusList
                ' UtilityClass pairs a display name with an ID string; the dropdowns bind NAME for
                ' the text shown and ID as the value.
                listItem = New UtilityClass("Open", CStr(0))
                .Add(listItem)
                listItem = New UtilityClass("Critical", CStr(1))
                .Add(listItem)
            End With
            With uxTrackingStatusDropdown
                .DataSource = trackingStatusList
                .DisplayMember = "NAME"
                .ValueMember = "ID"
                .SelectedValue = 0
            End With

            trackingSortList = New List(Of UtilityClass)
            With trackingSortList
                listItem = New UtilityClass("Activity Name", CStr(0))
                .Add(listItem)
                listItem = New UtilityClass("User Name", CStr(1))
                .Add(listItem)
                listItem = New UtilityClass("Need By Date", CStr(2))
                .Add(listItem)
            End With
            With uxTrackingSortDropdown
                .DataSource = trackingSortList
                .DisplayMember = "NAME"
                .ValueMember = "ID"
            End With

            criticalStatusList = New List(Of UtilityClass)
            With criticalStatusList
                listItem = New UtilityClass("Open", CStr(0))
                .Add(listItem)
                listItem = New UtilityClass("Critical", CStr(1))
                .Add(listItem)
            End With
            With uxCriticalItemsStatusDropdown
                .DataSource = criticalStatusList
                .DisplayMember = "NAME"
                .ValueMember = "ID"
                .SelectedValue = 0
            End With

            criticalSortList = New List(Of UtilityClass)
            With criticalSortList
                listItem = New UtilityClass("Item Name", CStr(0))
                .Add(listItem)
                listItem = New UtilityClass("Critical Date", CStr(1))
                .Add(listItem)
            End With
            With uxCriticalItemsSortDropdown
                .DataSource = criticalSortList
                .DisplayMember = "NAME"
                .ValueMember = "ID"
                .SelectedValue = 0
            End With

            uxFileNumberGridView.DataSource = Nothing

            stepName = "Personal Options"
            ' Personal options must load before the branches, because MRUCompany chooses both the
            ' current branch and the list entry selected below.
            personalOptions = dalreZa.TelteNex.GetSettings()

            stepName = "Branch Options"
            branchCurrent = dalreZa.Branches.GetCurrentByName(personalOptions.MRUCompany)
            branchSettings = dalreZa.Branches.GetSettings()
            ' The change handler is detached while the list is bound and cleared, so binding and
            ' resetting the selection run no branch-change logic; it is reattached before the real
            ' selection is made below.
            RemoveHandler uxBranches.SelectedValueChanged, AddressOf uxBranches_SelectedValueChanged
            uxBranches.DisplayMember = "name"
            uxBranches.ValueMember = "Path"
            uxBranches.DataSource = branchSettings.Branches
            uxBranches.SelectedItem = Nothing
            AddHandler uxBranches.SelectedValueChanged, AddressOf uxBranches_SelectedValueChanged

            ' A branch stays selectable unless its company.lf file exists and is empty; if the
            ' file is missing, Length throws, the empty catch swallows it, and the item stays
            ' enabled.
            For Each branchItem As RadListDataItem In uxBranches.Items
                branchItem.Enabled = True
                ' The path is joined by plain concatenation, so Path must end with a separator: a
                ' Path of C:\Branch\ gives C:\Branch\company.lf.
                Dim companyFile As New FileInfo(branchItem.Value.ToString() & "company.lf")
                Try
                    If companyFile.Length = 0L Then
                        branchItem.Enabled = False
                    End If
                Catch ex As Exception
                End Try
            Next
            uxBranches.SelectedValue = Nothing

            stepName = "Select Branch"
            ' Branches are matched on display text. SingleOrDefault returns Nothing when no branch
            ' matches, and throws when two share the name; the outer catch reports that throw
            ' under Select Branch.
            selectedBranch = uxBranches.Items.Where(Function(f) f.Text = personalOptions.MRUCompany).Select(Function(f) f).SingleOrDefault()
            If selectedBranch IsNot Nothing Then
                If selectedBranch.Enabled Then
                    ' Setting SelectedValue here raises the handler reattached above, so the
                    ' branch-change logic runs for the remembered branch.
                    uxBranches.SelectedValue = selectedBranch.Value
                Else
                    ' A remembered branch that is disabled gets the same not-available message as
                    ' one that no longer exists, and the selection text is cleared.
                    MessageBox.Show("Your currently selected branch (" & personalOptions.MRUCompany & ") is not available.")
                    uxBranches.SelectedText = String.Empty
                End If
            Else
                MessageBox.Show("Your currently selected branch (" & personalOptions.MRUCompany & ") is not available.")
                uxBranches.SelectedText = String.Empty
            End If

            ' A saved location is used only when both coordinates are nonzero: (0, 200) is ignored
            ' and the form keeps its default position.
            If _dashboardOptions.Location.X <> 0 AndAlso _dashboardOptions.Location.Y <> 0 Then
                Me.Location = _dashboardOptions.Location
            End If

            ' A saved Minimized state is turned into Normal so the form never opens minimized, and
            ' the saved size is applied as it is for Normal. Maximized matches neither case and
            ' applies no size, and the WindowState set afterwards uses the adjusted value.
            Select Case _dashboardOptions.WindowState
                Case FormWindowState.Normal
                    If _dashboardOptions.Size.Height <> 0 AndAlso _dashboardOptions.Size.Width <> 0 Then
                        Me.Size = _dashboardOptions.Size
                    End If
                Case FormWindowState.Minimized
                    _dashboardOptions.WindowState = FormWindowState.Normal
                    If _dashboardOptions.Size.Height <> 0 AndAlso _dashboardOptions.Size.Width <> 0 Then
                        Me.Size = _dashboardOptions.Size
                    End If
            End Select
            Me.WindowState = CType(_dashboardOptions.WindowState, FormWindowState)

            stepName = "Hide Close Button"
            ' The close button is hidden on all seven tabs, indexes 0 to 6, so none of them can be
            ' closed.
            HideCloseButtonForPage(uxMainPageView.Pages(0))
            HideCloseButtonForPage(uxMainPageView.Pages(1))
            HideCloseButtonForPage(uxMainPageView.Pages(2))
            HideCloseButtonForPage(uxMainPageView.Pages(3))
            HideCloseButtonForPage(uxMainPageView.Pages(4))
            HideCloseButtonForPage(uxMainPageView.Pages(5))
            HideCloseButtonForPage(uxMainPageView.Pages(6))

            ' Notifications load with whatever _clientId holds after the branch selection above.
            LoadInitialNotifications(_clientId)

            ' Only client id 16 gets the custom cell formatting on the bring-downs grid.
            If _clientId = 16 Then
                AddHandler rgBringDowns.CellFormatting, AddressOf rgBringDowns_CellFormatting
            End If

            If _clientId = 839 OrElse _clientId = 591 Then
                mnuAddressBook.Visibility = ElementVisibility.Visible
            Else
                mnuAddressBook.Visibility = ElementVisibility.Collapsed
            End If

            ' The waiting bar starts before the bring-downs worker is launched, so the grid shows
            ' progress while it loads.
            bringdownWaitingBar.Visible = True
            bringdownWaitingBar.StartWaiting()
            BringdownsThread.RunWorkerAsync()

            ' Notification types come from a GET to the API, and the returned JSON array of
            ' strings becomes the dropdown's data source; the drop-down is widened to 300 pixels.
            uxNotificationTypes.DataSource = JsonConvert.DeserializeObject(Of List(Of String))(APIFunctions.CallBrariZaAPI(WebMethods.GETMethod, "CCData/GetDashboardNotificationTypes", ""))
            uxNotificationTypes.DropDownListElement.DropDownWidth = 300

            itemStatuses = New Dictionary(Of String, String)
            ' The empty key maps to All. DisplayMember and ValueMember are both Value, so the
            ' selected value is the display text, such as In Process, rather than the key
            ' InProcess.
            itemStatuses.Add("", "All")
            itemStatuses.Add("Created", "Created")
            itemStatuses.Add("InProcess", "In Process")
            itemStatuses.Add("Completed", "Completed")
            itemStatuses.Add("Canceled", "Canceled")
            uxItemStatus.DisplayMember = "Value"
            uxItemStatus.ValueMember = "Value"
            uxItemStatus.DataSource = itemStatuses

            ' Only client ids 671 and 591 can use Import Files; every other client sees it
            ' disabled.
            If _clientId = 671 OrElse _clientId = 591 Then
                mnuImportFiles.Enabled = True
            Else
                mnuImportFiles.Enabled = False
            End If

            stepName = "Workflow"
            ' RunWorkerAsync throws InvalidOperationException if the worker is already running, so
            ' the IsBusy check guards that call.
            If _workFlowEnabled AndAlso Not AssignedTasksThread.IsBusy Then
                uxMyAssignedFilesWaitingBar.Visible = True
                uxMyAssignedFilesWaitingBar.StartWaiting()
                AssignedTasksThread.RunWorkerAsync()
                workflowEdit.clientID = _clientId
                workflowEdit.creds = creds
                workflowAdminEdit._clientID = _clientId
                workflowAdminEdit.args = args
                workflowAdminEdit.creds = creds
                uxMyAssignedFiles.TableElement.AlternatingRowColor = System.Drawing.Color.LightBlue
                ' For client ids 43 and 591, by-task grouping is disabled and by-file is forced
                ' on; all other clients default to by-task.
                If _clientId = 43 OrElse _clientId = 591 Then
                    uxByTask.Enabled = False
                    uxByFile.IsChecked = True
                Else
                    uxByTask.IsChecked = True
                End If
                Dim permission As WF.WorkFlowpermissionResponse = JsonConvert.DeserializeObject(Of WF.WorkFlowpermissionResponse)(APIFunctions.CallBrariZaAPI(WebMethods.GETMethod, "/WorkFlow/GetWorkFlowpermission?emailAddress=" & Uri.EscapeDataString(creds.userName) & "&ClientID=" & CStr(_clientId), ""))
                ' Workflow admins and client admins see the supervisor view, but only client
                ' admins get the workflow admin button.
                If permission.isWorkFlowAdmin OrElse permission.isClientAdmin Then
                    uxSupervisorView.Item.Visibility = ElementVisibility.Visible
                Else
                    uxSupervisorView.Item.Visibility = ElementVisibility.Collapsed
                End If
                If permission.isClientAdmin Then
                    btnWorkflowAdmin.Visible = True
                Else
                    btnWorkflowAdmin.Visible = False
                End If
            End If
            ' The assigned-tasks tab is made visible whether or not workflow is enabled.
            uxAssignedTasks.Item.Visibility = ElementVisibility.Visible

            If _clientId = 591 OrElse _clientId = 116 OrElse _clientId = 117 Then
                mnuReport.Visibility = ElementVisibility.Visible
            Else
                mnuReport.Visibility = ElementVisibility.Collapsed
            End If
        Catch ex As Exception
            ' Any exception stops the rest of the load and is shown together with the last step
            ' label, so later steps in the sequence are skipped.
            MessageBox.Show(stepName & vbCrLf & ex.Message)
        End Try
    End Sub

End Class
