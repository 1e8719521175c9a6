' Handles switching the active branch: it closes and reopens the four database engines on the new
' branch's data path, rebinds the operator dropdowns, and rebuilds the credentials and args used
' by the workflow editors. It then refills the recent-file lists. uxBranches_SelectedValueChanged
' sets branchCurrent, calls InitializeCodebaseBranch, which ends with LoadLastFiles, and only then
' starts the assigned-tasks worker and copies the fresh creds and args into the workflow editors,
' so that order must hold. The file also holds helpers that size grid columns, builds the tracking
' and critical-items grid templates, and cancels filter dropdown changes while a loading worker is
' busy, with _isLoaded as the switch that lets changes made in code pass.
Imports System.ComponentModel
Imports welviLix.WF
Imports welteTix
Imports dalreZa
Imports Telerik.WinControls
Imports Telerik.WinControls.Data
Imports Telerik.WinControls.Primitives
Imports Telerik.WinControls.UI
Imports Telerik.WinControls.UI.Data

Partial Public Class MainForm1
    Inherits RadForm

    ''' <summary>
    ''' Declared WithEvents so their events can be bound with Handles clauses; IsBusy on the
    ''' tracking and critical-items workers gates the dropdown handlers at the end, and the
    ''' assigned-tasks worker is started on each branch change.
    ''' </summary>
    Private WithEvents TrackingOpenThread, CriticalItemsOpenThread, AssignedTasksThread As BackgroundWorker
    ''' <summary>
    ''' Clears all three lists, then adds slots LastFile_1 to LastFile_10 in order, skipping empty
    ''' ones; VB string comparison treats Nothing as empty, so Nothing slots are skipped too. Only
    ''' uxPreviousFiles gets a blank first entry, so its indices are one higher than the other two:
    ''' with slots 1 = "A", 2 empty, 3 = "C", uxFileNum4 holds A, C and uxPreviousFiles holds "", A,
    ''' C.
    ''' </summary>
    Private Sub LoadLastFiles()
        uxFileNum4.Items.Clear()
        txtFileNum.Items.Clear()
        uxPreviousFiles.Items.Clear()
        uxPreviousFiles.Items.Add(String.Empty)
        ' With no Files object the lists stay cleared, leaving uxPreviousFiles with just its blank
        ' entry.
        If Not branchCurrent.Files Is Nothing Then
            If branchCurrent.Files.LastFile_1 <> String.Empty Then
                uxFileNum4.Items.Add(branchCurrent.Files.LastFile_1)
                txtFileNum.Items.Add(branchCurrent.Files.LastFile_1)
                uxPreviousFiles.Items.Add(branchCurrent.Files.LastFile_1)
            End If
            If branchCurrent.Files.LastFile_2 <> String.Empty Then
                uxFileNum4.Items.Add(branchCurrent.Files.LastFile_2)
                txtFileNum.Items.Add(branchCurrent.Files.LastFile_2)
                uxPreviousFiles.Items.Add(branchCurrent.Files.LastFile_2)
            End If
            If branchCurrent.Files.LastFile_3 <> String.Empty Then
                uxFileNum4.Items.Add(branchCurrent.Files.LastFile_3)
                txtFileNum.Items.Add(branchCurrent.Files.LastFile_3)
                uxPreviousFiles.Items.Add(branchCurrent.Files.LastFile_3)
            End If
            If branchCurrent.Files.LastFile_4 <> String.Empty Then
                uxFileNum4.Items.Add(branchCurrent.Files.LastFile_4)
                txtFileNum.Items.Add(branchCurrent.Files.LastFile_4)
                uxPreviousFiles.Items.Add(branchCurrent.Files.LastFile_4)
            End If
            If branchCurrent.Files.LastFile_5 <> String.Empty Then
                uxFileNum4.Items.Add(branchCurrent.Files.LastFile_5)
                txtFileNum.Items.Add(branchCurrent.Files.LastFile_5)
                uxPreviousFiles.Items.Add(branchCurrent.Files.LastFile_5)
            End If
            If branchCurrent.Files.LastFile_6 <> String.Empty Then
                uxFileNum4.Items.Add(branchCurrent.Files.LastFile_6)
                txtFileNum.Items.Add(branchCurrent.Files.LastFile_6)
                uxPreviousFiles.Items.Add(branchCurrent.Files.LastFile_6)
            End If
            If branchCurrent.Files.LastFile_7 <> String.Empty Then
                uxFileNum4.Items.Add(branchCurrent.Files.LastFile_7)
                txtFileNum.Items.Add(branchCurrent.Files.LastFile_7)
                uxPreviousFiles.Items.Add(branchCurrent.Files.LastFile_7)
            End If
            If branchCurrent.Files.LastFile_8 <> String.Empty Then
                uxFileNum4.Items.Add(branchCurrent.Files.LastFile_8)
                txtFileNum.Items.Add(branchCurrent.Files.LastFile_8)
                uxPreviousFiles.Items.Add(branchCurrent.Files.LastFile_8)
            End If
            If branchCurrent.Files.LastFile_9 <> String.Empty Then
                uxFileNum4.Items.Add(branchCurrent.Files.LastFile_9)
                txtFileNum.Items.Add(branchCurrent.Files.LastFile_9)
                uxPreviousFiles.Items.Add(branchCurrent.Files.LastFile_9)
            End If
            If branchCurrent.Files.LastFile_10 <> String.Empty Then
                uxFileNum4.Items.Add(branchCurrent.Files.LastFile_10)
                txtFileNum.Items.Add(branchCurrent.Files.LastFile_10)
                uxPreviousFiles.Items.Add(branchCurrent.Files.LastFile_10)
            End If

        End If


    End Sub

    ''' <summary>
    ''' Switches to Fill before measuring and to FitToContent afterwards. In between, command,
    ''' checkbox and image columns are pinned by setting MinWidth and MaxWidth to their current
    ''' Width, so they cannot stretch, and every other column is best-fitted to its content.
    ''' </summary>
    Public Shared Sub ResizeGridColumns(grid As RadGridView)
        grid.AutoSizeColumnsMode = GridViewAutoSizeColumnsMode.Fill

        ' Every column must be a GridViewDataColumn or the loop throws InvalidCastException. Types
        ' are matched by their name string, so a column type with any other name goes through
        ' BestFit.
        For Each col As GridViewDataColumn In grid.Columns
            Select Case DirectCast(col, RadObject).RadObjectType.Name
                Case "GridViewCommandColumn", "GridViewCheckBoxColumn", "GridViewImageColumn"
                    col.MinWidth = col.Width
                    col.MaxWidth = col.Width
                Case Else
                    col.BestFit()
            End Select
        Next

        grid.AutoSizeColumnsMode = GridViewAutoSizeColumnsMode.FitToContent
    End Sub

    ''' <summary>
    ''' Same sizing steps as ResizeGridColumns, but for a template; image columns are not in the
    ''' pinned list here, so they are best-fitted like text columns.
    ''' </summary>
    Public Shared Sub ResizeGridColumnsTemplate(grid As GridViewTemplate)
        grid.AutoSizeColumnsMode = GridViewAutoSizeColumnsMode.Fill

        For Each col As GridViewDataColumn In grid.Columns
            Select Case DirectCast(col, RadObject).RadObjectType.Name
                Case "GridViewCommandColumn", "GridViewCheckBoxColumn"
                    col.MinWidth = col.Width
                    col.MaxWidth = col.Width
                Case Else
                    col.BestFit()
            End Select
        Next

        grid.AutoSizeColumnsMode = GridViewAutoSizeColumnsMode.FitToContent
    End Sub
    ''' <summary>
    ''' Autogeneration is turned off so only the columns added here appear, each bound to its data
    ''' field through FieldName. All text columns are read-only. The two 24-pixel command columns
    ''' have no header text; their Names, EditTracking and FinishTracking, are what tell them apart.
    ''' </summary>
    Private Sub MakeTrackingTemplate(ByVal template As GridViewTemplate)
        template.AutoGenerateColumns = False
        template.AllowAddNewRow = False
        template.ShowRowHeaderColumn = False

        Dim textBoxColumn1 As New GridViewTextBoxColumn()
        textBoxColumn1.Name = "TACTNAME"
        textBoxColumn1.FieldName = "TACTNAME"
        textBoxColumn1.HeaderText = "Activity Name"
        textBoxColumn1.ReadOnly = True
        textBoxColumn1.MinWidth = 150
        template.Columns.Add(textBoxColumn1)
        textBoxColumn1 = New GridViewTextBoxColumn()
        textBoxColumn1.Name = "TACTFILENO"
        textBoxColumn1.FieldName = "TACTFILENO"
        textBoxColumn1.HeaderText = "File Number"
        ' Hidden but still bound, so each row keeps its file number without showing it.
        textBoxColumn1.IsVisible = False
        textBoxColumn1.ReadOnly = True
        template.Columns.Add(textBoxColumn1)
        textBoxColumn1 = New GridViewTextBoxColumn()
        textBoxColumn1.Name = "TACTOPERNM"
        textBoxColumn1.FieldName = "TACTOPERNM"
        textBoxColumn1.HeaderText = "Assigned To"
        textBoxColumn1.ReadOnly = True
        textBoxColumn1.MinWidth = 125
        template.Columns.Add(textBoxColumn1)
        textBoxColumn1 = New GridViewTextBoxColumn()
        textBoxColumn1.Name = "TACTSTDATE"
        textBoxColumn1.FieldName = "TACTSTDATE"
        textBoxColumn1.HeaderText = "Started"
        textBoxColumn1.ReadOnly = True
        textBoxColumn1.MinWidth = 100
        template.Columns.Add(textBoxColumn1)
        textBoxColumn1 = New GridViewTextBoxColumn()
        textBoxColumn1.Name = "TACTNDDATE"
        textBoxColumn1.FieldName = "TACTNDDATE"
        textBoxColumn1.HeaderText = "Need By"
        textBoxColumn1.ReadOnly = True
        textBoxColumn1.MinWidth = 100
        template.Columns.Add(textBoxColumn1)

        Dim menuColumn1 As New GridViewCommandColumn()
        menuColumn1.Name = "EditTracking"
        menuColumn1.ImageAlignment = ContentAlignment.MiddleCenter
        menuColumn1.Image = My.Resources.EditPencil1
        menuColumn1.Width = 24
        template.Columns.Add(menuColumn1)

        menuColumn1 = New GridViewCommandColumn()
        menuColumn1.Name = "FinishTracking"
        menuColumn1.ImageAlignment = ContentAlignment.MiddleCenter
        menuColumn1.Image = My.Resources.MessagingOn1616
        menuColumn1.Width = 24
        template.Columns.Add(menuColumn1)
    End Sub
    ''' <summary>
    ''' Built the same way as the tracking template: fixed read-only text columns bound by
    ''' FieldName, a hidden FILENO column, and two 24-pixel image command columns told apart only by
    ''' their Names, EditCriticalItems and FinishCriticalItems.
    ''' </summary>
    Private Sub MakeCriticalItemsTemplate(ByVal template As GridViewTemplate)
        template.AutoGenerateColumns = False
        template.AllowAddNewRow = False
        template.ShowRowHeaderColumn = False

        Dim textBoxColumn1 As New GridViewTextBoxColumn()
        textBoxColumn1.Name = "TYPE"
        textBoxColumn1.FieldName = "TYPE"
        textBoxColumn1.HeaderText = "Item Name"
        textBoxColumn1.ReadOnly = True
        textBoxColumn1.MinWidth = 150
        template.Columns.Add(textBoxColumn1)
        textBoxColumn1 = New GridViewTextBoxColumn()
        textBoxColumn1.Name = "FILENO"
        textBoxColumn1.FieldName = "FILENO"
        textBoxColumn1.HeaderText = "File Number"
        textBoxColumn1.IsVisible = False
        textBoxColumn1.ReadOnly = True
        template.Columns.Add(textBoxColumn1)
        textBoxColumn1 = New GridViewTextBoxColumn()
        textBoxColumn1.Name = "ORDERDATE"
        textBoxColumn1.FieldName = "ORDERDATE"
        textBoxColumn1.HeaderText = "Ordered"
        textBoxColumn1.ReadOnly = True
        textBoxColumn1.MinWidth = 100
        template.Columns.Add(textBoxColumn1)
        textBoxColumn1 = New GridViewTextBoxColumn()
        textBoxColumn1.Name = "CRITDATE"
        textBoxColumn1.FieldName = "CRITDATE"
        textBoxColumn1.HeaderText = "Need By"
        textBoxColumn1.ReadOnly = True
        textBoxColumn1.MinWidth = 100
        template.Columns.Add(textBoxColumn1)
        textBoxColumn1 = New GridViewTextBoxColumn()
        textBoxColumn1.Name = "TACTNDDATE"
        textBoxColumn1.FieldName = "TACTNDDATE"
        textBoxColumn1.HeaderText = "Need By"
        textBoxColumn1.ReadOnly = True
        textBoxColumn1.MinWidth = 100
        template.Columns.Add(textBoxColumn1)
        textBoxColumn1 = New GridViewTextBoxColumn()
        textBoxColumn1.Name = "NAMEADDRX"
        textBoxColumn1.FieldName = "NAMEADDRX"
        textBoxColumn1.HeaderText = "Ordered From"
        textBoxColumn1.ReadOnly = True
        textBoxColumn1.MinWidth = 100
        template.Columns.Add(textBoxColumn1)

        Dim menuColumn1 As New GridViewCommandColumn()
        menuColumn1.Name = "EditCriticalItems"
        menuColumn1.ImageAlignment = ContentAlignment.MiddleCenter
        menuColumn1.Image = My.Resources.EditPencil1
        menuColumn1.Width = 24
        template.Columns.Add(menuColumn1)

        menuColumn1 = New GridViewCommandColumn()
        menuColumn1.Name = "FinishCriticalItems"
        menuColumn1.ImageAlignment = ContentAlignment.MiddleCenter
        menuColumn1.Image = My.Resources.MessagingOn1616
        menuColumn1.Width = 24
        template.Columns.Add(menuColumn1)
    End Sub
    ''' <summary>
    ''' Clears branchCurrent first, so a selection that is not a Branch, or a branch whose databases
    ''' fail to open, leaves no current branch. The workflow setup below reads the creds and args
    ''' that InitializeCodebaseBranch has just rebuilt, which is why it runs after that call.
    ''' </summary>
    Private Sub uxBranches_SelectedValueChanged(sender As Object, e As EventArgs) Handles uxBranches.SelectedValueChanged
        branchCurrent = Nothing
        If Not uxBranches.SelectedItem Is Nothing Then
            branchCurrent = TryCast(uxBranches.SelectedItem.DataBoundItem, Branches.Branch)

            If Not branchCurrent Is Nothing Then
                If Not InitializeCodebaseBranch() Then branchCurrent = Nothing
                If _workFlowEnabled Then

                    ' RunWorkerAsync throws InvalidOperationException on a busy BackgroundWorker,
                    ' so while the previous load is still running, this whole block is skipped,
                    ' including the permission lookup.
                    If Not AssignedTasksThread.IsBusy Then
                        uxMyAssignedFilesWaitingBar.Visible = True
                        uxMyAssignedFilesWaitingBar.StartWaiting()
                        AssignedTasksThread.RunWorkerAsync()
                        workflowEdit.clientID = _clientId
                        workflowEdit.creds = creds
                        workflowAdminEdit._clientID = _clientId
                        workflowAdminEdit.args = args
                        workflowAdminEdit.creds = creds
                        uxMyAssignedFiles.TableElement.AlternatingRowColor = Color.LightBlue
                        '[17072] When a user click on Work Flow Module, system should display My Files with Files view by as default.
                        If _clientId = 43 OrElse _clientId = 591 Then
                            ' For the two client IDs listed, the task view is also disabled, not
                            ' just unchecked.
                            uxByTask.Enabled = False
                            uxByFile.IsChecked = True
                        Else
                            uxByTask.IsChecked = True
                        End If

                        '[29355] Add Admin to Final and reviews
                        Dim isadmin As WF.WorkFlowpermissionResponse = Newtonsoft.Json.JsonConvert.DeserializeObject(Of WF.WorkFlowpermissionResponse)(welteTix.APIFunctions.CallBrariZaAPI(welteTix.WebMethods.GETMethod, "/WorkFlow/GetWorkFlowpermission?emailAddress=" & Uri.EscapeDataString(creds.userName) & "&ClientID=" & _clientId, ""))
                        ' The permission call is a synchronous GET on the UI thread. The email is
                        ' escaped with Uri.EscapeDataString and the client ID is appended as is.
                        ' The result must deserialize to an object, or reading its flags throws.
                        ' Either flag shows the supervisor view, but only isClientAdmin shows the
                        ' admin button: isWorkFlowAdmin True with isClientAdmin False shows the
                        ' view and hides the button.
                        If isadmin.isWorkFlowAdmin = True OrElse isadmin.isClientAdmin = True Then
                            uxSupervisorView.Item.Visibility = ElementVisibility.Visible
                        Else
                            uxSupervisorView.Item.Visibility = ElementVisibility.Collapsed
                        End If
                        If isadmin.isClientAdmin = True Then
                            btnWorkflowAdmin.Visible = True
                        Else
                            btnWorkflowAdmin.Visible = False
                        End If


                    End If
                End If
            End If
        End If

    End Sub
    ''' <summary>
    ''' Stops both refresh timers and disables the main split container first, so no tick or user
    ''' action runs against engines that are being closed. It then loads the branch settings, closes
    ''' any engine still open, and opens all four on DatabasesPath. The first engine that fails to
    ''' open shows a message and returns False, leaving the container disabled and the timers
    ''' stopped.
    ''' </summary>
    Private Function InitializeCodebaseBranch() As Boolean
        uxTrackingAllTimer.Stop()
        uxCriticalItemsAllTimer.Stop()
        uxMainSplitContainer.Enabled = False
        companyOptions = dalreZa.CompanyOptions.GetSettings(branchCurrent.Path)
        dataPaths = New welteTix.DataPaths(branchCurrent.Path)
        GetLicenseInfo(dataPaths.CompanyFolderPath)
        viewerOptions = dalreZa.ViewerOptions.GetSettings()

        ' A nonzero Cb is taken to mean the engine is open. Resetting it to 0 after FinishCodebase
        ' stops a later switch from finishing the same engine twice.
        If dbEngine.Cb <> 0 Then
            dbEngine.CloseDatabasesAll()
            dbEngine.FinishCodebase()
            dbEngine.Cb = 0
        End If

        If dbEngine1.Cb <> 0 Then
            dbEngine1.CloseDatabasesAll()
            dbEngine1.FinishCodebase()
            dbEngine1.Cb = 0
        End If

        If dbEngine2.Cb <> 0 Then
            dbEngine2.CloseDatabasesAll()
            dbEngine2.FinishCodebase()
            dbEngine2.Cb = 0
        End If
        If dbEngineDataLink.Cb <> 0 Then
            dbEngineDataLink.CloseDatabasesAll()
            dbEngineDataLink.FinishCodebase()
            dbEngineDataLink.Cb = 0
        End If
        uxUserStatusPanel.Text = String.Empty
        uxDocsInCloud.Text = String.Empty

        If dbEngine.InitializeCodebase(dataPaths.DatabasesPath) = False Then
            MessageBox.Show("Could not initialize databases.")
            Return False
        ElseIf dbEngine1.InitializeCodebase(dataPaths.DatabasesPath) = False Then
            MessageBox.Show("Could not initialize databases.")
            Return False
        ElseIf dbEngine2.InitializeCodebase(dataPaths.DatabasesPath) = False Then
            MessageBox.Show("Could not initialize databases.")
            Return False
        ElseIf dbEngineDataLink.InitializeCodebase(dataPaths.DatabasesPath) = False Then
            MessageBox.Show("Could not initialize databases.")
            Return False
        Else
            uxMainSplitContainer.Enabled = True
            operators = (New OperatorsDAL(dataPaths.DatabasesPath, dbEngineDataLink)).GetRecord()
            ' The "-- All --" entry with operNumber -1 is inserted at index 0, so index 0 of both
            ' operator dropdowns always means no operator filter.
            Dim anyOp As New [OPERATOR]
            anyOp.operName = "-- All --"
            anyOp.operNumber = -1
            operators.Insert(0, anyOp)

            ' The handler is detached while the data source and selection are set, so binding does
            ' not fire uxFileNumberUserDropdown_SelectedIndexChanged halfway through setup; it is
            ' reattached once the selection is final.
            RemoveHandler uxFileNumberUserDropdown.SelectedIndexChanged, AddressOf uxFileNumberUserDropdown_SelectedIndexChanged
            Dim opsource = New BindingSource()
            opsource.DataSource = operators
            With uxFileNumberUserDropdown
                .DataSource = opsource
                .DisplayMember = "OPERNAME"
                .ValueMember = "OPERNUMBER"
                ' Turning AutoSize off and back on makes the control work out its size again for
                ' the new item texts.
                .AutoSize = False
                .AutoSize = True
                ' FindStringExact matches the branch's EmailFriendlyName against operator display
                ' names. When none matches, it returns -1 and the dropdown falls back to index 0,
                ' the All entry.
                Dim dx As Integer = .FindStringExact(branchCurrent.EmailFriendlyName)
                .SelectedIndex = dx

                If dx = -1 Then .SelectedIndex = 0
            End With
            AddHandler uxFileNumberUserDropdown.SelectedIndexChanged, AddressOf uxFileNumberUserDropdown_SelectedIndexChanged

            ' A separate BindingSource gives this dropdown its own current position. If both
            ' dropdowns shared one source, selecting in one would move the other.
            Dim opsource1 = New BindingSource()
            opsource1.DataSource = operators
            With uxTrackingUserDropdown
                .DisplayMember = "OPERNAME"
                .ValueMember = "OPERNUMBER"
                .DataSource = opsource1
                .SelectedIndex = 0
                .AutoSize = False
                .AutoSize = True
            End With

            uxFileNumberGridView.SortDescriptors.Clear()
            uxFileNumberGridView.SortDescriptors.Add(New SortDescriptor("FileNo", ListSortDirection.Ascending))
            uxFileNumberGridView.EnableSorting = True

            ' Runs only once the form has loaded. _isLoaded is held False while both tick handlers
            ' are called directly, so the SelectedIndexChanging handlers below let changes made in
            ' code through even if a worker is busy. Clearing uxFileTypes first makes setting
            ' index 0 count as a change even when 0 was already selected.
            If _formLoaded Then
                _isLoaded = False
                uxTrackingAllTimer_Tick(uxTrackingAllTimer, EventArgs.Empty)
                uxCriticalItemsAllTimer_Tick(uxCriticalItemsAllTimer, EventArgs.Empty)
                _isLoaded = True
                uxFileTypes.SelectedItem = Nothing
                uxFileTypes.SelectedIndex = 0
            End If


            uxUserStatusPanel.Text = branchCurrent.BrariZaUser
            uxDocsInCloud.Text = _docsInCloud.ToString
            mnuDownloaddocsfromCloud.Enabled = _docsInCloud

            ' A new credentials object is built on every switch; the caller passes it to both
            ' workflow editors after this returns True.
            creds = New welteTix.Models.Credentials.LinkCredentials()
            creds.userName = branchCurrent.BrariZaUser
            creds.userPassword = branchCurrent.BrariZaPassword

            ' Only these args slots are rewritten for the new branch; the others keep whatever
            ' they held before.
            args(0) = _clientNo
            args(2) = dataPaths.DatabasesPath
            args(3) = branchCurrent.EmailFriendlyName
            args(4) = branchCurrent.BrariZaUser
            args(15) = String.Empty
            args(14) = "False"
            ' Recent files are loaded last, once every engine is open and branchCurrent is known
            ' to be valid.
            LoadLastFiles()
            Return True
        End If
    End Function

    ''' <summary>
    ''' Finds the strip item whose Page is the given page. The page view must be in strip mode,
    ''' because the TryCast otherwise yields Nothing and reading Items throws. Setting Collapsed
    ''' also as the default value means clearing the property later leaves the close button hidden.
    ''' If the page is not found, nothing changes.
    ''' </summary>
    Private Sub HideCloseButtonForPage(page As RadPageViewPage)
        Dim pageViewStripItem As RadPageViewItem = TryCast(uxMainPageView.ViewElement.ContentArea.Owner, RadPageViewStripElement).Items.Where(Function(i) DirectCast(i, RadPageViewStripItem).Page Is page).FirstOrDefault()
        If Not pageViewStripItem Is Nothing Then
            pageViewStripItem.ButtonsPanel.SetValue(RadElement.VisibilityProperty, ElementVisibility.Collapsed)
            pageViewStripItem.ButtonsPanel.SetDefaultValueOverride(RadElement.VisibilityProperty, ElementVisibility.Collapsed)
        End If
    End Sub

    ''' <summary>
    ''' After loading, a change to a tracking filter is cancelled while TrackingOpenThread is still
    ''' fetching, so the filters always match the rows being loaded. While _isLoaded is False, every
    ''' change passes. The next two handlers apply the same rule to the user and sort dropdowns.
    ''' </summary>
    Private Sub uxTrackingStatusDropDown_SelectedIndexChanging(sender As Object, e As PositionChangingCancelEventArgs) Handles uxTrackingStatusDropdown.SelectedIndexChanging
        If _isLoaded Then e.Cancel = TrackingOpenThread.IsBusy
    End Sub

    Private Sub uxTrackingUserDropdown_SelectedIndexChanging(sender As Object, e As PositionChangingCancelEventArgs) Handles uxTrackingUserDropdown.SelectedIndexChanging
        If _isLoaded Then e.Cancel = TrackingOpenThread.IsBusy
    End Sub

    Private Sub uxTrackingSortDropDown_SelectedIndexChanging(sender As Object, e As PositionChangingCancelEventArgs) Handles uxTrackingSortDropdown.SelectedIndexChanging
        If _isLoaded Then e.Cancel = TrackingOpenThread.IsBusy
    End Sub

    ''' <summary>
    ''' The critical-items dropdowns are gated by CriticalItemsOpenThread, so a running tracking
    ''' load does not block them.
    ''' </summary>
    Private Sub uxCriticalItemsStatusDropDown_SelectedIndexChanging(sender As Object, e As PositionChangingCancelEventArgs) Handles uxCriticalItemsStatusDropdown.SelectedIndexChanging
        If _isLoaded Then e.Cancel = CriticalItemsOpenThread.IsBusy
    End Sub

    Private Sub uxCriticalItemsSortDropDown_SelectedIndexChanging(sender As Object, e As PositionChangingCancelEventArgs) Handles uxCriticalItemsSortDropdown.SelectedIndexChanging
        If _isLoaded Then e.Cancel = CriticalItemsOpenThread.IsBusy
    End Sub

End Class
