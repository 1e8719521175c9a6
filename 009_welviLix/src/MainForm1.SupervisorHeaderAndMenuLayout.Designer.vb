Partial Class MainForm1
    Inherits Telerik.WinControls.UI.RadForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainForm1))
        Me.RadLabel24.Location = New System.Drawing.Point(5, 7)
        Me.RadLabel24.Name = "RadLabel24"
        Me.RadLabel24.Size = New System.Drawing.Size(77, 21)
        Me.RadLabel24.TabIndex = 0
        Me.RadLabel24.Text = "Description:"
        '
        'uxAllTasks
        '
        Me.uxAllTasks.Location = New System.Drawing.Point(810, 68)
        Me.uxAllTasks.Name = "uxAllTasks"
        Me.uxAllTasks.Size = New System.Drawing.Size(63, 18)
        Me.uxAllTasks.TabIndex = 40
        Me.uxAllTasks.Text = "All Tasks"
        '
        'uxReassignFiles
        '
        Me.uxReassignFiles.Location = New System.Drawing.Point(711, 68)
        Me.uxReassignFiles.Name = "uxReassignFiles"
        Me.uxReassignFiles.Size = New System.Drawing.Size(93, 18)
        Me.uxReassignFiles.TabIndex = 39
        Me.uxReassignFiles.Text = "Re-assign Files"
        '
        'uxMyCompletedFiles
        '
        Me.uxMyCompletedFiles.Location = New System.Drawing.Point(606, 68)
        Me.uxMyCompletedFiles.Name = "uxMyCompletedFiles"
        Me.uxMyCompletedFiles.Size = New System.Drawing.Size(100, 18)
        Me.uxMyCompletedFiles.TabIndex = 38
        Me.uxMyCompletedFiles.Text = "Completed Files"
        '
        'uxTasksCreatedbyme
        '
        Me.uxTasksCreatedbyme.Location = New System.Drawing.Point(481, 68)
        Me.uxTasksCreatedbyme.Name = "uxTasksCreatedbyme"
        Me.uxTasksCreatedbyme.Size = New System.Drawing.Size(119, 18)
        Me.uxTasksCreatedbyme.TabIndex = 37
        Me.uxTasksCreatedbyme.Text = "Task Created By Me"
        '
        'uxByFile
        '
        Me.uxByFile.Location = New System.Drawing.Point(423, 68)
        Me.uxByFile.Name = "uxByFile"
        Me.uxByFile.Size = New System.Drawing.Size(52, 18)
        Me.uxByFile.TabIndex = 35
        Me.uxByFile.Text = "By File"
        '
        'RadLabel23
        '
        Me.RadLabel23.AutoSize = False
        Me.RadLabel23.BorderVisible = True
        Me.RadLabel23.Font = New System.Drawing.Font("Segoe UI", 9.25!)
        Me.RadLabel23.Location = New System.Drawing.Point(6, 4)
        Me.RadLabel23.Name = "RadLabel23"
        Me.RadLabel23.Size = New System.Drawing.Size(348, 88)
        Me.RadLabel23.TabIndex = 33
        Me.RadLabel23.Text = resources.GetString("RadLabel23.Text")
        '
        'uxByTask
        '
        Me.uxByTask.Location = New System.Drawing.Point(360, 68)
        Me.uxByTask.Name = "uxByTask"
        Me.uxByTask.Size = New System.Drawing.Size(57, 18)
        Me.uxByTask.TabIndex = 34
        Me.uxByTask.Text = "By Task"
        '
        'btnRefreshMyAssignedTasks
        '
        Me.btnRefreshMyAssignedTasks.Font = New System.Drawing.Font("Segoe UI", 9.25!)
        Me.btnRefreshMyAssignedTasks.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnRefreshMyAssignedTasks.Location = New System.Drawing.Point(526, 18)
        Me.btnRefreshMyAssignedTasks.Name = "btnRefreshMyAssignedTasks"
        Me.btnRefreshMyAssignedTasks.RootElement.AutoToolTip = True
        Me.btnRefreshMyAssignedTasks.Size = New System.Drawing.Size(86, 23)
        Me.btnRefreshMyAssignedTasks.TabIndex = 32
        Me.btnRefreshMyAssignedTasks.Text = "Refresh"
        Me.ToolTip1.SetToolTip(Me.btnRefreshMyAssignedTasks, "Refresh Last Files list")
        CType(Me.btnRefreshMyAssignedTasks.GetChildAt(0), Telerik.WinControls.UI.RadButtonElement).Image = Nothing
        CType(Me.btnRefreshMyAssignedTasks.GetChildAt(0), Telerik.WinControls.UI.RadButtonElement).ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        CType(Me.btnRefreshMyAssignedTasks.GetChildAt(0), Telerik.WinControls.UI.RadButtonElement).Text = "Refresh"
        CType(Me.btnRefreshMyAssignedTasks.GetChildAt(0), Telerik.WinControls.UI.RadButtonElement).ToolTipText = "Refresh Files List"
        CType(Me.btnRefreshMyAssignedTasks.GetChildAt(0), Telerik.WinControls.UI.RadButtonElement).Font = New System.Drawing.Font("Segoe UI", 9.25!)
        CType(Me.btnRefreshMyAssignedTasks.GetChildAt(0).GetChildAt(0), Telerik.WinControls.Primitives.FillPrimitive).Visibility = Telerik.WinControls.ElementVisibility.Visible
        CType(Me.btnRefreshMyAssignedTasks.GetChildAt(0).GetChildAt(1).GetChildAt(1), Telerik.WinControls.Primitives.TextPrimitive).LineLimit = False
        CType(Me.btnRefreshMyAssignedTasks.GetChildAt(0).GetChildAt(1).GetChildAt(1), Telerik.WinControls.Primitives.TextPrimitive).Font = New System.Drawing.Font("Segoe UI", 9.25!)
        CType(Me.btnRefreshMyAssignedTasks.GetChildAt(0).GetChildAt(1).GetChildAt(1), Telerik.WinControls.Primitives.TextPrimitive).Alignment = System.Drawing.ContentAlignment.MiddleCenter
        CType(Me.btnRefreshMyAssignedTasks.GetChildAt(0).GetChildAt(2), Telerik.WinControls.Primitives.BorderPrimitive).Visibility = Telerik.WinControls.ElementVisibility.Visible
        '
        'uxSupervisorView
        '
        Me.uxSupervisorView.Controls.Add(Me.uxSupervisorWaitingBar)
        Me.uxSupervisorView.Controls.Add(Me.uxSupervisorgrid)
        Me.uxSupervisorView.Controls.Add(Me.RadGroupBox3)
        Me.uxSupervisorView.ItemSize = New System.Drawing.SizeF(105.0!, 31.0!)
        Me.uxSupervisorView.Location = New System.Drawing.Point(5, 35)
        Me.uxSupervisorView.Name = "uxSupervisorView"
        Me.uxSupervisorView.Size = New System.Drawing.Size(1060, 594)
        Me.uxSupervisorView.Text = "Assign Files"
        '
        'uxSupervisorWaitingBar
        '
        Me.uxSupervisorWaitingBar.BackColor = System.Drawing.Color.White
        Me.uxSupervisorWaitingBar.Location = New System.Drawing.Point(462, 212)
        Me.uxSupervisorWaitingBar.Name = "uxSupervisorWaitingBar"
        Me.uxSupervisorWaitingBar.Size = New System.Drawing.Size(70, 70)
        Me.uxSupervisorWaitingBar.TabIndex = 1
        Me.uxSupervisorWaitingBar.Text = "RadWaitingBar2"
        Me.uxSupervisorWaitingBar.Visible = False
        Me.uxSupervisorWaitingBar.WaitingIndicators.Add(Me.DotsRingWaitingBarIndicatorElement7)
        Me.uxSupervisorWaitingBar.WaitingSpeed = 50
        Me.uxSupervisorWaitingBar.WaitingStyle = Telerik.WinControls.Enumerations.WaitingBarStyles.DotsRing
        '
        'DotsRingWaitingBarIndicatorElement7
        '
        Me.DotsRingWaitingBarIndicatorElement7.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.DotsRingWaitingBarIndicatorElement7.Name = "DotsRingWaitingBarIndicatorElement7"
        Me.DotsRingWaitingBarIndicatorElement7.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.DotsRingWaitingBarIndicatorElement7.UseCompatibleTextRendering = False
        '
        'RadGroupBox3
        '
        Me.RadGroupBox3.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RadGroupBox3.Controls.Add(Me.btnWorkflowAdmin)
        Me.RadGroupBox3.Controls.Add(Me.uxSVCompletedFiles)
        Me.RadGroupBox3.Controls.Add(Me.uxShowAssignedFiles)
        Me.RadGroupBox3.Controls.Add(Me.uxShowUnassignedFiles)
        Me.RadGroupBox3.Controls.Add(Me.btnRefreshSupervisorView)
        Me.RadGroupBox3.Dock = System.Windows.Forms.DockStyle.Top
        Me.RadGroupBox3.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadGroupBox3.HeaderText = ""
        Me.RadGroupBox3.Location = New System.Drawing.Point(0, 0)
        Me.RadGroupBox3.Name = "RadGroupBox3"
        Me.RadGroupBox3.Size = New System.Drawing.Size(1060, 63)
        Me.RadGroupBox3.TabIndex = 6
        '
        'btnWorkflowAdmin
        '
        Me.btnWorkflowAdmin.Location = New System.Drawing.Point(920, 15)
        Me.btnWorkflowAdmin.Name = "btnWorkflowAdmin"
        Me.btnWorkflowAdmin.Size = New System.Drawing.Size(127, 24)
        Me.btnWorkflowAdmin.TabIndex = 35
        Me.btnWorkflowAdmin.Text = "Workflow Admin"
        '
        'uxSVCompletedFiles
        '
        Me.uxSVCompletedFiles.Location = New System.Drawing.Point(269, 22)
        Me.uxSVCompletedFiles.Name = "uxSVCompletedFiles"
        Me.uxSVCompletedFiles.Size = New System.Drawing.Size(100, 18)
        Me.uxSVCompletedFiles.TabIndex = 36
        Me.uxSVCompletedFiles.TabStop = False
        Me.uxSVCompletedFiles.Text = "Completed Files"
        '
        'uxShowAssignedFiles
        '
        Me.uxShowAssignedFiles.Location = New System.Drawing.Point(167, 22)
        Me.uxShowAssignedFiles.Name = "uxShowAssignedFiles"
        Me.uxShowAssignedFiles.Size = New System.Drawing.Size(90, 18)
        Me.uxShowAssignedFiles.TabIndex = 34
        Me.uxShowAssignedFiles.TabStop = False
        Me.uxShowAssignedFiles.Text = "Assigned Files"
        '
        'uxShowUnassignedFiles
        '
        Me.uxShowUnassignedFiles.Location = New System.Drawing.Point(48, 22)
        Me.uxShowUnassignedFiles.Name = "uxShowUnassignedFiles"
        Me.uxShowUnassignedFiles.Size = New System.Drawing.Size(103, 18)
        Me.uxShowUnassignedFiles.TabIndex = 33
        Me.uxShowUnassignedFiles.TabStop = False
        Me.uxShowUnassignedFiles.Text = "Unassigned Files"
        '
        'btnRefreshSupervisorView
        '
        Me.btnRefreshSupervisorView.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnRefreshSupervisorView.Location = New System.Drawing.Point(417, 20)
        Me.btnRefreshSupervisorView.Name = "btnRefreshSupervisorView"
        Me.btnRefreshSupervisorView.RootElement.AutoToolTip = True
        Me.btnRefreshSupervisorView.Size = New System.Drawing.Size(101, 23)
        Me.btnRefreshSupervisorView.TabIndex = 32
        Me.btnRefreshSupervisorView.Text = "Refresh"
        Me.ToolTip1.SetToolTip(Me.btnRefreshSupervisorView, "Refresh Files")
        CType(Me.btnRefreshSupervisorView.GetChildAt(0), Telerik.WinControls.UI.RadButtonElement).Image = Nothing
        CType(Me.btnRefreshSupervisorView.GetChildAt(0), Telerik.WinControls.UI.RadButtonElement).ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        CType(Me.btnRefreshSupervisorView.GetChildAt(0), Telerik.WinControls.UI.RadButtonElement).Text = "Refresh"
        CType(Me.btnRefreshSupervisorView.GetChildAt(0).GetChildAt(0), Telerik.WinControls.Primitives.FillPrimitive).Visibility = Telerik.WinControls.ElementVisibility.Visible
        CType(Me.btnRefreshSupervisorView.GetChildAt(0).GetChildAt(1).GetChildAt(1), Telerik.WinControls.Primitives.TextPrimitive).LineLimit = False
        CType(Me.btnRefreshSupervisorView.GetChildAt(0).GetChildAt(1).GetChildAt(1), Telerik.WinControls.Primitives.TextPrimitive).Alignment = System.Drawing.ContentAlignment.MiddleCenter
        CType(Me.btnRefreshSupervisorView.GetChildAt(0).GetChildAt(2), Telerik.WinControls.Primitives.BorderPrimitive).Visibility = Telerik.WinControls.ElementVisibility.Visible
        '
        'uxPreviousFiles
        '
        Me.uxPreviousFiles.DropDownAnimationEnabled = True
        Me.uxPreviousFiles.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxPreviousFiles.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxPreviousFiles.Location = New System.Drawing.Point(441, 3)
        Me.uxPreviousFiles.Name = "uxPreviousFiles"
        Me.uxPreviousFiles.Size = New System.Drawing.Size(153, 23)
        Me.uxPreviousFiles.TabIndex = 3
        '
        'ImageList1
        '
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'uxBranches
        '
        Me.uxBranches.DropDownAnimationEnabled = True
        Me.uxBranches.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxBranches.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxBranches.Location = New System.Drawing.Point(63, 4)
        Me.uxBranches.Name = "uxBranches"
        Me.uxBranches.Size = New System.Drawing.Size(297, 23)
        Me.uxBranches.TabIndex = 1
        '
        'RadLabel8
        '
        Me.RadLabel8.AutoSize = False
        Me.RadLabel8.BackColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(56, Byte), Integer), CType(CType(143, Byte), Integer))
        Me.RadLabel8.Controls.Add(Me.PictureBox1)
        Me.RadLabel8.Dock = System.Windows.Forms.DockStyle.Top
        Me.RadLabel8.Location = New System.Drawing.Point(0, 22)
        Me.RadLabel8.Name = "RadLabel8"
        Me.RadLabel8.Size = New System.Drawing.Size(1532, 56)
        Me.RadLabel8.TabIndex = 23
        Me.RadLabel8.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(866, 55)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 3
        Me.PictureBox1.TabStop = False
        '
        'RadLabel9
        '
        Me.RadLabel9.AutoSize = False
        Me.RadLabel9.Controls.Add(Me.uxPreviousFiles)
        Me.RadLabel9.Controls.Add(Me.uxCalendarButton)
        Me.RadLabel9.Controls.Add(Me.RadLabel10)
        Me.RadLabel9.Controls.Add(Me.uxBranches)
        Me.RadLabel9.Controls.Add(Me.RadLabel22)
        Me.RadLabel9.Controls.Add(Me.uxRefreshLastFiles)
        Me.RadLabel9.Dock = System.Windows.Forms.DockStyle.Top
        Me.RadLabel9.Location = New System.Drawing.Point(0, 78)
        Me.RadLabel9.Name = "RadLabel9"
        Me.RadLabel9.Size = New System.Drawing.Size(1532, 30)
        Me.RadLabel9.TabIndex = 24
        '
        'uxCalendarButton
        '
        Me.uxCalendarButton.AutoSize = True
        Me.uxCalendarButton.Image = CType(resources.GetObject("uxCalendarButton.Image"), System.Drawing.Image)
        Me.uxCalendarButton.Location = New System.Drawing.Point(640, 4)
        Me.uxCalendarButton.Name = "uxCalendarButton"
        Me.uxCalendarButton.Size = New System.Drawing.Size(18, 18)
        Me.uxCalendarButton.TabIndex = 5
        Me.uxCalendarButton.TabStop = False
        '
        'RadLabel10
        '
        Me.RadLabel10.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel10.Location = New System.Drawing.Point(0, 4)
        Me.RadLabel10.Name = "RadLabel10"
        Me.RadLabel10.Size = New System.Drawing.Size(63, 21)
        Me.RadLabel10.TabIndex = 0
        Me.RadLabel10.Text = "Branches:"
        '
        'RadLabel22
        '
        Me.RadLabel22.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel22.Location = New System.Drawing.Point(362, 4)
        Me.RadLabel22.Name = "RadLabel22"
        Me.RadLabel22.Size = New System.Drawing.Size(79, 21)
        Me.RadLabel22.TabIndex = 2
        Me.RadLabel22.Text = "Recent Files:"
        '
        'uxRefreshLastFiles
        '
        Me.uxRefreshLastFiles.Image = CType(resources.GetObject("uxRefreshLastFiles.Image"), System.Drawing.Image)
        Me.uxRefreshLastFiles.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.uxRefreshLastFiles.Location = New System.Drawing.Point(594, 2)
        Me.uxRefreshLastFiles.Name = "uxRefreshLastFiles"
        Me.uxRefreshLastFiles.Size = New System.Drawing.Size(32, 23)
        Me.uxRefreshLastFiles.TabIndex = 4
        Me.uxRefreshLastFiles.TabStop = False
        CType(Me.uxRefreshLastFiles.GetChildAt(0), Telerik.WinControls.UI.RadButtonElement).Image = CType(resources.GetObject("resource.Image5"), System.Drawing.Image)
        CType(Me.uxRefreshLastFiles.GetChildAt(0), Telerik.WinControls.UI.RadButtonElement).ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        CType(Me.uxRefreshLastFiles.GetChildAt(0), Telerik.WinControls.UI.RadButtonElement).ToolTipText = "Refresh Files list"
        '
        'RadStatusStrip1
        '
        Me.RadStatusStrip1.Controls.Add(Me.btnShowSettings)
        Me.RadStatusStrip1.Items.AddRange(New Telerik.WinControls.RadItem() {Me.RadLabelElement1, Me.uxUserStatusPanel, Me.CommandBarSeparator1, Me.RadLabelElement2, Me.uxDocsInCloud, Me.CommandBarSeparator2, Me.uxNotificationLabel, Me.uxSignalrConnected})
        Me.RadStatusStrip1.Location = New System.Drawing.Point(0, 742)
        Me.RadStatusStrip1.Name = "RadStatusStrip1"
        Me.RadStatusStrip1.Size = New System.Drawing.Size(1532, 26)
        Me.RadStatusStrip1.TabIndex = 25
        '
        'btnShowSettings
        '
        Me.btnShowSettings.Image = CType(resources.GetObject("btnShowSettings.Image"), System.Drawing.Image)
        Me.btnShowSettings.Location = New System.Drawing.Point(1164, 2)
        Me.btnShowSettings.Name = "btnShowSettings"
        Me.btnShowSettings.Size = New System.Drawing.Size(28, 24)
        Me.btnShowSettings.TabIndex = 0
        Me.btnShowSettings.Visible = False
        CType(Me.btnShowSettings.GetChildAt(0), Telerik.WinControls.UI.RadButtonElement).Image = CType(resources.GetObject("resource.Image6"), System.Drawing.Image)
        CType(Me.btnShowSettings.GetChildAt(0), Telerik.WinControls.UI.RadButtonElement).ToolTipText = "Notification Settings"
        CType(Me.btnShowSettings.GetChildAt(0).GetChildAt(0), Telerik.WinControls.Primitives.FillPrimitive).Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        CType(Me.btnShowSettings.GetChildAt(0).GetChildAt(2), Telerik.WinControls.Primitives.BorderPrimitive).Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        '
        'RadLabelElement1
        '
        Me.RadLabelElement1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabelElement1.Name = "RadLabelElement1"
        Me.RadStatusStrip1.SetSpring(Me.RadLabelElement1, False)
        Me.RadLabelElement1.Text = "User:"
        Me.RadLabelElement1.TextWrap = True
        '
        'uxUserStatusPanel
        '
        Me.uxUserStatusPanel.Name = "uxUserStatusPanel"
        Me.RadStatusStrip1.SetSpring(Me.uxUserStatusPanel, False)
        Me.uxUserStatusPanel.Text = "uxUserStatusPanel"
        Me.uxUserStatusPanel.TextWrap = True
        '
        'CommandBarSeparator1
        '
        Me.CommandBarSeparator1.Name = "CommandBarSeparator1"
        Me.RadStatusStrip1.SetSpring(Me.CommandBarSeparator1, False)
        Me.CommandBarSeparator1.VisibleInOverflowMenu = False
        '
        'RadLabelElement2
        '
        Me.RadLabelElement2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabelElement2.Name = "RadLabelElement2"
        Me.RadStatusStrip1.SetSpring(Me.RadLabelElement2, False)
        Me.RadLabelElement2.Text = "Docs In Cloud:"
        Me.RadLabelElement2.TextWrap = True
        '
        'uxDocsInCloud
        '
        Me.uxDocsInCloud.Name = "uxDocsInCloud"
        Me.RadStatusStrip1.SetSpring(Me.uxDocsInCloud, False)
        Me.uxDocsInCloud.Text = "UxDocsInCloud"
        Me.uxDocsInCloud.TextWrap = True
        '
        'CommandBarSeparator2
        '
        Me.CommandBarSeparator2.Name = "CommandBarSeparator2"
        Me.RadStatusStrip1.SetSpring(Me.CommandBarSeparator2, False)
        Me.CommandBarSeparator2.VisibleInOverflowMenu = False
        '
        'uxNotificationLabel
        '
        Me.uxNotificationLabel.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        Me.uxNotificationLabel.Name = "uxNotificationLabel"
        Me.RadStatusStrip1.SetSpring(Me.uxNotificationLabel, False)
        Me.uxNotificationLabel.Text = "Notifications:"
        Me.uxNotificationLabel.TextWrap = True
        '
        'uxSignalrConnected
        '
        Me.uxSignalrConnected.Name = "uxSignalrConnected"
        Me.RadStatusStrip1.SetSpring(Me.uxSignalrConnected, False)
        Me.uxSignalrConnected.Text = "uxSignalrConnected"
        Me.uxSignalrConnected.TextWrap = True
        '
        'RadDateTimePicker2
        '
        Me.RadDateTimePicker2.CustomFormat = "MM/dd/yyyy"
        Me.RadDateTimePicker2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadDateTimePicker2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.RadDateTimePicker2.Location = New System.Drawing.Point(178, 36)
        Me.RadDateTimePicker2.Name = "RadDateTimePicker2"
        Me.RadDateTimePicker2.NullText = "Enter Thru Date"
        Me.RadDateTimePicker2.Size = New System.Drawing.Size(122, 21)
        Me.RadDateTimePicker2.TabIndex = 22
        Me.RadDateTimePicker2.TabStop = False
        Me.RadDateTimePicker2.Value = New Date(0)
        '
        'RadDateTimePicker1
        '
        Me.RadDateTimePicker1.CustomFormat = "MM/dd/yyyy"
        Me.RadDateTimePicker1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadDateTimePicker1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.RadDateTimePicker1.Location = New System.Drawing.Point(24, 36)
        Me.RadDateTimePicker1.Name = "RadDateTimePicker1"
        Me.RadDateTimePicker1.NullText = "Enter From Date"
        Me.RadDateTimePicker1.Size = New System.Drawing.Size(122, 21)
        Me.RadDateTimePicker1.TabIndex = 0
        Me.RadDateTimePicker1.TabStop = False
        Me.RadDateTimePicker1.Value = New Date(0)
        '
        'RadMenuItem1
        '
        Me.RadMenuItem1.Name = "RadMenuItem1"
        Me.RadMenuItem1.Text = "Testing 123"
        Me.RadMenuItem1.UseCompatibleTextRendering = False
        '
        'RadMenu1
        '
        Me.RadMenu1.Font = New System.Drawing.Font("Segoe UI", 9.25!)
        Me.RadMenu1.Items.AddRange(New Telerik.WinControls.RadItem() {Me.RadMenuItem2, Me.mnuoptions})
        Me.RadMenu1.Location = New System.Drawing.Point(0, 0)
        Me.RadMenu1.Name = "RadMenu1"
        Me.RadMenu1.Size = New System.Drawing.Size(1532, 22)
        Me.RadMenu1.TabIndex = 26
        '
        'RadMenuItem2
        '
        Me.RadMenuItem2.Items.AddRange(New Telerik.WinControls.RadItem() {Me.mnuExit})
        Me.RadMenuItem2.Name = "RadMenuItem2"
        Me.RadMenuItem2.Text = "File"
        '
        'mnuExit
        '
        Me.mnuExit.Name = "mnuExit"
        Me.mnuExit.Text = "Exit"
        '
        'mnuoptions
        '
        Me.mnuoptions.Items.AddRange(New Telerik.WinControls.RadItem() {Me.mnuRemittance, Me.mnuDownloaddocsfromCloud, Me.mnuImportFiles, Me.mnuMoveDocs, Me.mnuRONAck, Me.mnuEscrowTrax, Me.mnuAddressBook, Me.mnuePay, Me.mnuReport, Me.RadMenuItem3})
        Me.mnuoptions.Name = "mnuoptions"
        Me.mnuoptions.Text = "Options"
        '
        'mnuRemittance
        '
        Me.mnuRemittance.Name = "mnuRemittance"
        Me.mnuRemittance.Text = "Remittance"
        '
        'mnuDownloaddocsfromCloud
        '
        Me.mnuDownloaddocsfromCloud.Name = "mnuDownloaddocsfromCloud"
        Me.mnuDownloaddocsfromCloud.Text = "Download Documents from Cloud"
        '
        'mnuImportFiles
        '
        Me.mnuImportFiles.Name = "mnuImportFiles"
        Me.mnuImportFiles.Text = "Import Files"
        '
        'mnuMoveDocs
        '
        Me.mnuMoveDocs.Name = "mnuMoveDocs"
        Me.mnuMoveDocs.Text = "Move documents to Files"
        '
        'mnuRONAck
        '
        Me.mnuRONAck.Name = "mnuRONAck"
        Me.mnuRONAck.Text = "RON Acknowledgement"
        '
        'mnuEscrowTrax
        '
        Me.mnuEscrowTrax.Name = "mnuEscrowTrax"
        Me.mnuEscrowTrax.Text = "Escrow Trax"
        '
        'mnuAddressBook
        '
        Me.mnuAddressBook.Name = "mnuAddressBook"
        Me.mnuAddressBook.Text = "Import Address Book"
        '
        'mnuePay
        '
        Me.mnuePay.Name = "mnuePay"
        Me.mnuePay.Text = "Fidelity ePay"
        '
        'mnuReport
        '
        Me.mnuReport.Items.AddRange(New Telerik.WinControls.RadItem() {Me.mnuEscrowOffReport, Me.mnuCustTracker})
        Me.mnuReport.Name = "mnuReport"
        Me.mnuReport.Text = "Reports"
        '
        'mnuEscrowOffReport
        '
        Me.mnuEscrowOffReport.Name = "mnuEscrowOffReport"
        Me.mnuEscrowOffReport.Text = "Escrow Officer Report"
        '
        'mnuCustTracker
        '
        Me.mnuCustTracker.Name = "mnuCustTracker"
        Me.mnuCustTracker.Text = "Customer Value Tracker"
        '
        'RadMenuItem3
        '
        Me.RadMenuItem3.Name = "RadMenuItem3"
        Me.RadMenuItem3.Text = "Find UW Documents"
        '
        'TwainControl1
        '
        Me.TwainControl1.RegistrationKey = Nothing
        Me.TwainControl1.UseTwainVersion = DTI.ImageMan.Twain.TwainVersion.v20
        '
        'MainForm1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1532, 768)
        Me.Controls.Add(Me.uxMainSplitContainer)
        Me.Controls.Add(Me.RadLabel9)
        Me.Controls.Add(Me.RadLabel8)
        Me.Controls.Add(Me.RadStatusStrip1)
        Me.Controls.Add(Me.RadMenu1)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "MainForm1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Closers' Choice Dashboard"
        CType(Me.templateSupervisorAreas, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxSupervisorgrid.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxSupervisorgrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rgMyAssignFiles.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rgMyAssignFiles, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxMyAssignedFilesWaitingBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxMainSplitContainer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxMainSplitContainer.ResumeLayout(False)
        CType(Me.SplitPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitPanel1.ResumeLayout(False)
        CType(Me.uxFilesWaitingBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxFileNumberGridView.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxFileNumberGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel11, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadLabel11.ResumeLayout(False)
        Me.RadLabel11.PerformLayout()
        CType(Me.uxDaysFilter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxRefresh, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxCriticalCheckbox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxFileNumberTextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxFilesLabel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxFilesLabel.ResumeLayout(False)
        Me.uxFilesLabel.PerformLayout()
        CType(Me.btnExporttoExcel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxFileTypes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxFileNumberUserDropdown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitPanel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitPanel2.ResumeLayout(False)
        CType(Me.uxMainPageView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxMainPageView.ResumeLayout(False)
        Me.uxAllTrackingPage.ResumeLayout(False)
        CType(Me.uxTrackingWaitingBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxTrackingGridView.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxTrackingGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxTrackingAllLabel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxTrackingAllLabel.ResumeLayout(False)
        Me.uxTrackingAllLabel.PerformLayout()
        CType(Me.uxAddTracking, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxTrackingSortDropdown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxTrackingUserDropdown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxTrackingStatusDropdown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxAllRequiredItemsPage.ResumeLayout(False)
        CType(Me.uxRequiredItemsWaitingBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxCriticalItemsGridView.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxCriticalItemsGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxCriticalItemsAllLabel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxCriticalItemsAllLabel.ResumeLayout(False)
        Me.uxCriticalItemsAllLabel.PerformLayout()
        CType(Me.RadLabel28, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxAddCriticalItem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxRequiredFilter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxCriticalItemsSortDropdown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxCriticalItemsStatusDropdown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.rpvNotifications.ResumeLayout(False)
        CType(Me.rcNotifications, System.ComponentModel.ISupportInitialize).EndInit()
        Me.rcNotifications.ResumeLayout(False)
        Me.rcNotifications.PerformLayout()
        CType(Me.btnRefresh, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rwbNotificationWaitingBar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxNotificationHistory.ResumeLayout(False)
        CType(Me.uxNotificationRange, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxNotificationRange.ResumeLayout(False)
        Me.uxNotificationRange.PerformLayout()
        CType(Me.lblHIstoryCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadWaitingBar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadGroupBox1.ResumeLayout(False)
        Me.RadGroupBox1.PerformLayout()
        CType(Me.btnRefreshLastfiles, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxFileNum4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxItemStatus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxNotificationFromDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxNotificationTypes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxNotifictionRun, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxNotificationThruDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel13, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BringDown.ResumeLayout(False)
        CType(Me.rgBringDowns.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rgBringDowns, System.ComponentModel.ISupportInitialize).EndInit()
        Me.rgBringDowns.ResumeLayout(False)
        CType(Me.bringdownWaitingBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel17, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadLabel17.ResumeLayout(False)
        Me.RadLabel17.PerformLayout()
        CType(Me.btnFileNumRefresh, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFileNum, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadButton1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxBringDownShowAll, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxBringDownFrom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxBringDownSearch, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxBringDownThru, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxBringdownRefresh, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxAssignedTasks.ResumeLayout(False)
        CType(Me.uxMyAssignedFiles.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxMyAssignedFiles, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxMyAssignedTasks.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxMyAssignedTasks, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGroupBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadGroupBox2.ResumeLayout(False)
        Me.RadGroupBox2.PerformLayout()
        CType(Me.btnExport, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxAddTask, System.ComponentModel.ISupportInitialize).EndInit()
        Me.popUpAddTask.PanelContainer.ResumeLayout(False)
        Me.popUpAddTask.PanelContainer.PerformLayout()
        CType(Me.popUpAddTask, System.ComponentModel.ISupportInitialize).EndInit()
        Me.popUpAddTask.ResumeLayout(False)
        CType(Me.btnAddOtherTask, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel25, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel26, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel27, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFileNumOtherTask, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTaskDescOthertask, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxAssignedToOtherTask, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxONeedBy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxAllTasks, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxReassignFiles, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxMyCompletedFiles, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxTasksCreatedbyme, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxByFile, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxByTask, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnRefreshMyAssignedTasks, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxSupervisorView.ResumeLayout(False)
        CType(Me.uxSupervisorWaitingBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGroupBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadGroupBox3.ResumeLayout(False)
        Me.RadGroupBox3.PerformLayout()
        CType(Me.btnWorkflowAdmin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxSVCompletedFiles, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxShowAssignedFiles, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxShowUnassignedFiles, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnRefreshSupervisorView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxPreviousFiles, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxBranches, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadLabel8.ResumeLayout(False)
        Me.RadLabel8.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadLabel9.ResumeLayout(False)
        Me.RadLabel9.PerformLayout()
        CType(Me.uxCalendarButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxRefreshLastFiles, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadStatusStrip1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadStatusStrip1.ResumeLayout(False)
        CType(Me.btnShowSettings, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadDateTimePicker2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadDateTimePicker1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadMenu1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TwainControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
