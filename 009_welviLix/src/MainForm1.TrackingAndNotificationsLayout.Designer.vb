Partial Class MainForm1
    Inherits Telerik.WinControls.UI.RadForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainForm1))
        Dim RadListDataItem46 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim RadListDataItem47 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim RadListDataItem48 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim RadListDataItem49 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim RadListDataItem50 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim RadListDataItem1 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim RadListDataItem2 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim GridViewTextBoxColumn1 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn2 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn3 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn4 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn5 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewCommandColumn4 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim GridViewCommandColumn5 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim GridViewTextBoxColumn6 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn7 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim TableViewDefinition4 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim GridViewTextBoxColumn13 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn14 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn23 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn24 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn25 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewCommandColumn8 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim GridViewCommandColumn9 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim GridViewTextBoxColumn26 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim TableViewDefinition5 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim RadListDataItem7 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim RadListDataItem8 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim RadListDataItem9 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim RadListDataItem10 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim RadListDataItem11 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Me.uxFileNumberGridView.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.uxFileNumberGridView.RootElement.UseDefaultDisabledPaint = False
        Me.uxFileNumberGridView.ShowChildViewCaptions = True
        Me.uxFileNumberGridView.Size = New System.Drawing.Size(458, 581)
        Me.uxFileNumberGridView.TabIndex = 7
        '
        'RadLabel11
        '
        Me.RadLabel11.AutoSize = False
        Me.RadLabel11.Controls.Add(Me.uxDaysFilter)
        Me.RadLabel11.Controls.Add(Me.uxRefresh)
        Me.RadLabel11.Controls.Add(Me.uxCriticalCheckbox)
        Me.RadLabel11.Controls.Add(Me.RadLabel1)
        Me.RadLabel11.Controls.Add(Me.uxFileNumberTextBox)
        Me.RadLabel11.Dock = System.Windows.Forms.DockStyle.Top
        Me.RadLabel11.Location = New System.Drawing.Point(0, 24)
        Me.RadLabel11.Name = "RadLabel11"
        Me.RadLabel11.Size = New System.Drawing.Size(458, 29)
        Me.RadLabel11.TabIndex = 29
        '
        'uxDaysFilter
        '
        Me.uxDaysFilter.DropDownAnimationEnabled = True
        Me.uxDaysFilter.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxDaysFilter.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        RadListDataItem46.Text = "Last 30 Days"
        RadListDataItem47.Text = "Last 60 Days"
        RadListDataItem48.Text = "Last 90 Days"
        RadListDataItem49.Text = "Last 120 Days"
        RadListDataItem50.Text = "All"
        Me.uxDaysFilter.Items.Add(RadListDataItem46)
        Me.uxDaysFilter.Items.Add(RadListDataItem47)
        Me.uxDaysFilter.Items.Add(RadListDataItem48)
        Me.uxDaysFilter.Items.Add(RadListDataItem49)
        Me.uxDaysFilter.Items.Add(RadListDataItem50)
        Me.uxDaysFilter.Location = New System.Drawing.Point(306, 2)
        Me.uxDaysFilter.Name = "uxDaysFilter"
        Me.uxDaysFilter.RootElement.UseDefaultDisabledPaint = False
        Me.uxDaysFilter.Size = New System.Drawing.Size(135, 23)
        Me.uxDaysFilter.TabIndex = 14
        '
        'uxRefresh
        '
        Me.uxRefresh.Image = CType(resources.GetObject("uxRefresh.Image"), System.Drawing.Image)
        Me.uxRefresh.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.uxRefresh.Location = New System.Drawing.Point(171, 2)
        Me.uxRefresh.Name = "uxRefresh"
        Me.uxRefresh.Size = New System.Drawing.Size(32, 23)
        Me.uxRefresh.TabIndex = 12
        Me.uxRefresh.TabStop = False
        Me.ToolTip1.SetToolTip(Me.uxRefresh, "Refresh")
        CType(Me.uxRefresh.GetChildAt(0), Telerik.WinControls.UI.RadButtonElement).Image = CType(resources.GetObject("resource.Image"), System.Drawing.Image)
        CType(Me.uxRefresh.GetChildAt(0), Telerik.WinControls.UI.RadButtonElement).ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        CType(Me.uxRefresh.GetChildAt(0), Telerik.WinControls.UI.RadButtonElement).ToolTipText = "Refresh Files list"
        '
        'uxCriticalCheckbox
        '
        Me.uxCriticalCheckbox.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxCriticalCheckbox.Location = New System.Drawing.Point(207, 3)
        Me.uxCriticalCheckbox.Name = "uxCriticalCheckbox"
        Me.uxCriticalCheckbox.Size = New System.Drawing.Size(93, 21)
        Me.uxCriticalCheckbox.TabIndex = 13
        Me.uxCriticalCheckbox.TabStop = False
        Me.uxCriticalCheckbox.Text = "Urgent Only"
        '
        'RadLabel1
        '
        Me.RadLabel1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel1.Location = New System.Drawing.Point(14, 3)
        Me.RadLabel1.Name = "RadLabel1"
        Me.RadLabel1.RootElement.UseDefaultDisabledPaint = False
        Me.RadLabel1.Size = New System.Drawing.Size(49, 21)
        Me.RadLabel1.TabIndex = 10
        Me.RadLabel1.Text = "Search:"
        '
        'uxFileNumberTextBox
        '
        Me.uxFileNumberTextBox.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxFileNumberTextBox.Location = New System.Drawing.Point(63, 2)
        Me.uxFileNumberTextBox.Name = "uxFileNumberTextBox"
        Me.uxFileNumberTextBox.RootElement.UseDefaultDisabledPaint = False
        Me.uxFileNumberTextBox.Size = New System.Drawing.Size(108, 23)
        Me.uxFileNumberTextBox.TabIndex = 11
        Me.uxFileNumberTextBox.TabStop = False
        CType(Me.uxFileNumberTextBox.GetChildAt(0).GetChildAt(2), Telerik.WinControls.Primitives.BorderPrimitive).ForeColor = System.Drawing.Color.FromArgb(CType(CType(156, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(232, Byte), Integer))
        '
        'uxFilesLabel
        '
        Me.uxFilesLabel.AutoSize = False
        Me.uxFilesLabel.Controls.Add(Me.btnExporttoExcel)
        Me.uxFilesLabel.Controls.Add(Me.RadLabel12)
        Me.uxFilesLabel.Controls.Add(Me.uxFileTypes)
        Me.uxFilesLabel.Controls.Add(Me.uxFileNumberUserDropdown)
        Me.uxFilesLabel.Controls.Add(Me.RadLabel2)
        Me.uxFilesLabel.Dock = System.Windows.Forms.DockStyle.Top
        Me.uxFilesLabel.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold)
        Me.uxFilesLabel.Location = New System.Drawing.Point(0, 0)
        Me.uxFilesLabel.Name = "uxFilesLabel"
        Me.uxFilesLabel.RootElement.UseDefaultDisabledPaint = False
        Me.uxFilesLabel.Size = New System.Drawing.Size(458, 24)
        Me.uxFilesLabel.TabIndex = 27
        '
        'btnExporttoExcel
        '
        Me.btnExporttoExcel.Image = CType(resources.GetObject("btnExporttoExcel.Image"), System.Drawing.Image)
        Me.btnExporttoExcel.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnExporttoExcel.Location = New System.Drawing.Point(366, 0)
        Me.btnExporttoExcel.Name = "btnExporttoExcel"
        Me.btnExporttoExcel.Size = New System.Drawing.Size(31, 24)
        Me.btnExporttoExcel.TabIndex = 15
        Me.btnExporttoExcel.TabStop = False
        Me.ToolTip1.SetToolTip(Me.btnExporttoExcel, "Export to Excel")
        CType(Me.btnExporttoExcel.GetChildAt(0), Telerik.WinControls.UI.RadButtonElement).Image = CType(resources.GetObject("resource.Image1"), System.Drawing.Image)
        CType(Me.btnExporttoExcel.GetChildAt(0), Telerik.WinControls.UI.RadButtonElement).ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        CType(Me.btnExporttoExcel.GetChildAt(0).GetChildAt(0), Telerik.WinControls.Primitives.FillPrimitive).Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        CType(Me.btnExporttoExcel.GetChildAt(0).GetChildAt(2), Telerik.WinControls.Primitives.BorderPrimitive).Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        '
        'RadLabel12
        '
        Me.RadLabel12.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel12.Location = New System.Drawing.Point(17, 0)
        Me.RadLabel12.Name = "RadLabel12"
        Me.RadLabel12.RootElement.UseDefaultDisabledPaint = False
        Me.RadLabel12.Size = New System.Drawing.Size(46, 21)
        Me.RadLabel12.TabIndex = 6
        Me.RadLabel12.Text = "Status:"
        '
        'uxFileTypes
        '
        Me.uxFileTypes.DropDownAnimationEnabled = True
        Me.uxFileTypes.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxFileTypes.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        RadListDataItem1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        RadListDataItem1.Text = "Opened"
        RadListDataItem2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        RadListDataItem2.Text = "Closed"
        Me.uxFileTypes.Items.Add(RadListDataItem1)
        Me.uxFileTypes.Items.Add(RadListDataItem2)
        Me.uxFileTypes.Location = New System.Drawing.Point(63, 0)
        Me.uxFileTypes.Name = "uxFileTypes"
        Me.uxFileTypes.Size = New System.Drawing.Size(107, 23)
        Me.uxFileTypes.TabIndex = 7
        '
        'uxFileNumberUserDropdown
        '
        Me.uxFileNumberUserDropdown.DropDownAnimationEnabled = True
        Me.uxFileNumberUserDropdown.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxFileNumberUserDropdown.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxFileNumberUserDropdown.Location = New System.Drawing.Point(210, 0)
        Me.uxFileNumberUserDropdown.Name = "uxFileNumberUserDropdown"
        Me.uxFileNumberUserDropdown.RootElement.UseDefaultDisabledPaint = False
        Me.uxFileNumberUserDropdown.Size = New System.Drawing.Size(150, 23)
        Me.uxFileNumberUserDropdown.TabIndex = 9
        '
        'RadLabel2
        '
        Me.RadLabel2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel2.Location = New System.Drawing.Point(176, 1)
        Me.RadLabel2.Name = "RadLabel2"
        Me.RadLabel2.RootElement.UseDefaultDisabledPaint = False
        Me.RadLabel2.Size = New System.Drawing.Size(36, 21)
        Me.RadLabel2.TabIndex = 8
        Me.RadLabel2.Text = "User:"
        '
        'SplitPanel2
        '
        Me.SplitPanel2.Controls.Add(Me.uxMainPageView)
        Me.SplitPanel2.Location = New System.Drawing.Point(462, 0)
        Me.SplitPanel2.Name = "SplitPanel2"
        Me.SplitPanel2.RootElement.MinSize = New System.Drawing.Size(25, 25)
        Me.SplitPanel2.Size = New System.Drawing.Size(1070, 634)
        Me.SplitPanel2.SizeInfo.AutoSizeScale = New System.Drawing.SizeF(0.2002618!, 0.0!)
        Me.SplitPanel2.SizeInfo.SplitterCorrection = New System.Drawing.Size(275, 0)
        Me.SplitPanel2.TabIndex = 1
        Me.SplitPanel2.TabStop = False
        Me.SplitPanel2.Text = "SplitPanel2"
        '
        'uxMainPageView
        '
        Me.uxMainPageView.Controls.Add(Me.uxAllTrackingPage)
        Me.uxMainPageView.Controls.Add(Me.uxAllRequiredItemsPage)
        Me.uxMainPageView.Controls.Add(Me.rpvNotifications)
        Me.uxMainPageView.Controls.Add(Me.uxNotificationHistory)
        Me.uxMainPageView.Controls.Add(Me.BringDown)
        Me.uxMainPageView.Controls.Add(Me.uxAssignedTasks)
        Me.uxMainPageView.Controls.Add(Me.uxSupervisorView)
        Me.uxMainPageView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uxMainPageView.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxMainPageView.Location = New System.Drawing.Point(0, 0)
        Me.uxMainPageView.Margin = New System.Windows.Forms.Padding(0)
        Me.uxMainPageView.Name = "uxMainPageView"
        Me.uxMainPageView.RootElement.UseDefaultDisabledPaint = False
        Me.uxMainPageView.SelectedPage = Me.rpvNotifications
        Me.uxMainPageView.Size = New System.Drawing.Size(1070, 634)
        Me.uxMainPageView.TabIndex = 8
        CType(Me.uxMainPageView.GetChildAt(0), Telerik.WinControls.UI.RadPageViewStripElement).StripButtons = Telerik.WinControls.UI.StripViewButtons.Scroll
        CType(Me.uxMainPageView.GetChildAt(0), Telerik.WinControls.UI.RadPageViewStripElement).ItemFitMode = Telerik.WinControls.UI.StripViewItemFitMode.None
        CType(Me.uxMainPageView.GetChildAt(0), Telerik.WinControls.UI.RadPageViewStripElement).ShowItemCloseButton = True
        CType(Me.uxMainPageView.GetChildAt(0), Telerik.WinControls.UI.RadPageViewStripElement).Padding = New System.Windows.Forms.Padding(0)
        '
        'uxAllTrackingPage
        '
        Me.uxAllTrackingPage.Controls.Add(Me.uxTrackingWaitingBar)
        Me.uxAllTrackingPage.Controls.Add(Me.uxTrackingGridView)
        Me.uxAllTrackingPage.Controls.Add(Me.uxTrackingAllLabel)
        Me.uxAllTrackingPage.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxAllTrackingPage.ItemSize = New System.Drawing.SizeF(143.0!, 31.0!)
        Me.uxAllTrackingPage.Location = New System.Drawing.Point(5, 35)
        Me.uxAllTrackingPage.Name = "uxAllTrackingPage"
        Me.uxAllTrackingPage.Size = New System.Drawing.Size(1060, 594)
        Me.uxAllTrackingPage.Text = "Tracking Activities"
        '
        'uxTrackingWaitingBar
        '
        Me.uxTrackingWaitingBar.BackColor = System.Drawing.Color.White
        Me.uxTrackingWaitingBar.Location = New System.Drawing.Point(462, 212)
        Me.uxTrackingWaitingBar.Name = "uxTrackingWaitingBar"
        Me.uxTrackingWaitingBar.ShowText = True
        Me.uxTrackingWaitingBar.Size = New System.Drawing.Size(51, 51)
        Me.uxTrackingWaitingBar.TabIndex = 22
        Me.uxTrackingWaitingBar.Visible = False
        Me.uxTrackingWaitingBar.WaitingIndicators.Add(Me.DotsRingWaitingBarIndicatorElement2)
        Me.uxTrackingWaitingBar.WaitingSpeed = 50
        Me.uxTrackingWaitingBar.WaitingStyle = Telerik.WinControls.Enumerations.WaitingBarStyles.DotsRing
        CType(Me.uxTrackingWaitingBar.GetChildAt(0), Telerik.WinControls.UI.RadWaitingBarElement).WaitingSpeed = 50
        CType(Me.uxTrackingWaitingBar.GetChildAt(0).GetChildAt(0), Telerik.WinControls.UI.WaitingBarContentElement).WaitingStyle = Telerik.WinControls.Enumerations.WaitingBarStyles.DotsRing
        CType(Me.uxTrackingWaitingBar.GetChildAt(0).GetChildAt(0).GetChildAt(0), Telerik.WinControls.UI.WaitingBarSeparatorElement).Dash = False
        CType(Me.DotsRingWaitingBarIndicatorElement2, Telerik.WinControls.UI.LightVisualElement).DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.DotsRingWaitingBarIndicatorElement2.Name = "DotsRingWaitingBarIndicatorElement2"
        CType(Me.DotsRingWaitingBarIndicatorElement2, Telerik.WinControls.UI.LightVisualElement).TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.DotsRingWaitingBarIndicatorElement2.UseCompatibleTextRendering = False
        '
        'uxTrackingGridView
        '
        Me.uxTrackingGridView.AutoSizeRows = True
        Me.uxTrackingGridView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uxTrackingGridView.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxTrackingGridView.Location = New System.Drawing.Point(0, 27)
        Me.uxTrackingGridView.MasterTemplate.AllowAddNewRow = False
        Me.uxTrackingGridView.MasterTemplate.AllowColumnReorder = False
        Me.uxTrackingGridView.MasterTemplate.AutoGenerateColumns = False
        GridViewTextBoxColumn1.FieldName = "TACTNAME"
        GridViewTextBoxColumn1.HeaderText = "Activity Name"
        GridViewTextBoxColumn1.Name = "TACTNAME"
        GridViewTextBoxColumn1.Width = 150
        GridViewTextBoxColumn2.FieldName = "TACTOPERNM"
        GridViewTextBoxColumn2.HeaderText = "Assigned To"
        GridViewTextBoxColumn2.Name = "TACTOPERNM"
        GridViewTextBoxColumn2.Width = 150
        GridViewTextBoxColumn3.FieldName = "TACTFILENO"
        GridViewTextBoxColumn3.HeaderText = "File Number"
        GridViewTextBoxColumn3.Name = "TACTFILENO"
        GridViewTextBoxColumn3.Width = 100
        GridViewTextBoxColumn4.FieldName = "TACTSTDATE"
        GridViewTextBoxColumn4.HeaderText = "Started"
        GridViewTextBoxColumn4.MaxWidth = 140
        GridViewTextBoxColumn4.MinWidth = 140
        GridViewTextBoxColumn4.Name = "TACTSTDATE"
        GridViewTextBoxColumn4.Width = 140
        GridViewTextBoxColumn5.FieldName = "TACTNDDATE"
        GridViewTextBoxColumn5.HeaderText = "Need By"
        GridViewTextBoxColumn5.MaxWidth = 140
        GridViewTextBoxColumn5.MinWidth = 140
        GridViewTextBoxColumn5.Name = "TACTNDDATE"
        GridViewTextBoxColumn5.Width = 140
        GridViewCommandColumn4.HeaderText = ""
        GridViewCommandColumn4.Image = CType(resources.GetObject("GridViewCommandColumn4.Image"), System.Drawing.Image)
        GridViewCommandColumn4.ImageLayout = System.Windows.Forms.ImageLayout.Center
        GridViewCommandColumn4.Name = "Edit"
        GridViewCommandColumn4.Width = 24
        GridViewCommandColumn5.HeaderText = ""
        GridViewCommandColumn5.Image = CType(resources.GetObject("GridViewCommandColumn5.Image"), System.Drawing.Image)
        GridViewCommandColumn5.ImageLayout = System.Windows.Forms.ImageLayout.Center
        GridViewCommandColumn5.Name = "Finish"
        GridViewCommandColumn5.Width = 24
        GridViewTextBoxColumn6.FieldName = "RECORDID"
        GridViewTextBoxColumn6.HeaderText = "id"
        GridViewTextBoxColumn6.MaxWidth = 1
        GridViewTextBoxColumn6.MinWidth = 1
        GridViewTextBoxColumn6.Name = "id"
        GridViewTextBoxColumn6.Width = 1
        GridViewTextBoxColumn7.FieldName = "TACTOPER"
        GridViewTextBoxColumn7.HeaderText = "TACTOPER"
        GridViewTextBoxColumn7.IsVisible = False
        GridViewTextBoxColumn7.Name = "TACTOPER"
        Me.uxTrackingGridView.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewTextBoxColumn1, GridViewTextBoxColumn2, GridViewTextBoxColumn3, GridViewTextBoxColumn4, GridViewTextBoxColumn5, GridViewCommandColumn4, GridViewCommandColumn5, GridViewTextBoxColumn6, GridViewTextBoxColumn7})
        Me.uxTrackingGridView.MasterTemplate.ShowFilteringRow = False
        Me.uxTrackingGridView.MasterTemplate.ShowRowHeaderColumn = False
        Me.uxTrackingGridView.MasterTemplate.ViewDefinition = TableViewDefinition4
        Me.uxTrackingGridView.Name = "uxTrackingGridView"
        Me.uxTrackingGridView.ReadOnly = True
        Me.uxTrackingGridView.RootElement.ClipDrawing = False
        Me.uxTrackingGridView.RootElement.EnableRippleAnimation = False
        Me.uxTrackingGridView.RootElement.Opacity = 1.0R
        Me.uxTrackingGridView.RootElement.ShouldPaint = False
        Me.uxTrackingGridView.RootElement.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.Default
        Me.uxTrackingGridView.RootElement.UseDefaultDisabledPaint = False
        Me.uxTrackingGridView.ShowGroupPanel = False
        Me.uxTrackingGridView.ShowGroupPanelScrollbars = False
        Me.uxTrackingGridView.Size = New System.Drawing.Size(1060, 567)
        Me.uxTrackingGridView.TabIndex = 13
        '
        'uxTrackingAllLabel
        '
        Me.uxTrackingAllLabel.AutoSize = False
        Me.uxTrackingAllLabel.Controls.Add(Me.uxAddTracking)
        Me.uxTrackingAllLabel.Controls.Add(Me.uxTrackingSortDropdown)
        Me.uxTrackingAllLabel.Controls.Add(Me.uxTrackingUserDropdown)
        Me.uxTrackingAllLabel.Controls.Add(Me.uxTrackingStatusDropdown)
        Me.uxTrackingAllLabel.Controls.Add(Me.RadLabel5)
        Me.uxTrackingAllLabel.Controls.Add(Me.RadLabel4)
        Me.uxTrackingAllLabel.Controls.Add(Me.RadLabel3)
        Me.uxTrackingAllLabel.Dock = System.Windows.Forms.DockStyle.Top
        Me.uxTrackingAllLabel.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxTrackingAllLabel.Location = New System.Drawing.Point(0, 0)
        Me.uxTrackingAllLabel.Name = "uxTrackingAllLabel"
        Me.uxTrackingAllLabel.RootElement.UseDefaultDisabledPaint = False
        Me.uxTrackingAllLabel.Size = New System.Drawing.Size(1060, 27)
        Me.uxTrackingAllLabel.TabIndex = 24
        Me.uxTrackingAllLabel.Text = "Tracking Activities"
        '
        'uxAddTracking
        '
        Me.uxAddTracking.Image = CType(resources.GetObject("uxAddTracking.Image"), System.Drawing.Image)
        Me.uxAddTracking.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.uxAddTracking.Location = New System.Drawing.Point(600, 2)
        Me.uxAddTracking.Name = "uxAddTracking"
        Me.uxAddTracking.RootElement.UseDefaultDisabledPaint = False
        Me.uxAddTracking.Size = New System.Drawing.Size(23, 23)
        Me.uxAddTracking.TabIndex = 12
        Me.uxAddTracking.TabStop = False
        '
        'uxTrackingSortDropdown
        '
        Me.uxTrackingSortDropdown.DropDownAnimationEnabled = True
        Me.uxTrackingSortDropdown.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxTrackingSortDropdown.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxTrackingSortDropdown.Location = New System.Drawing.Point(464, 2)
        Me.uxTrackingSortDropdown.Name = "uxTrackingSortDropdown"
        Me.uxTrackingSortDropdown.RootElement.UseDefaultDisabledPaint = False
        Me.uxTrackingSortDropdown.Size = New System.Drawing.Size(125, 23)
        Me.uxTrackingSortDropdown.TabIndex = 11
        '
        'uxTrackingUserDropdown
        '
        Me.uxTrackingUserDropdown.DropDownAnimationEnabled = True
        Me.uxTrackingUserDropdown.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxTrackingUserDropdown.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxTrackingUserDropdown.Location = New System.Drawing.Point(300, 2)
        Me.uxTrackingUserDropdown.Name = "uxTrackingUserDropdown"
        Me.uxTrackingUserDropdown.RootElement.UseDefaultDisabledPaint = False
        Me.uxTrackingUserDropdown.Size = New System.Drawing.Size(125, 23)
        Me.uxTrackingUserDropdown.TabIndex = 10
        '
        'uxTrackingStatusDropdown
        '
        Me.uxTrackingStatusDropdown.DropDownAnimationEnabled = True
        Me.uxTrackingStatusDropdown.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxTrackingStatusDropdown.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxTrackingStatusDropdown.Location = New System.Drawing.Point(172, 2)
        Me.uxTrackingStatusDropdown.Name = "uxTrackingStatusDropdown"
        Me.uxTrackingStatusDropdown.RootElement.UseDefaultDisabledPaint = False
        Me.uxTrackingStatusDropdown.Size = New System.Drawing.Size(86, 23)
        Me.uxTrackingStatusDropdown.TabIndex = 9
        '
        'RadLabel5
        '
        Me.RadLabel5.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel5.Location = New System.Drawing.Point(432, 3)
        Me.RadLabel5.Name = "RadLabel5"
        Me.RadLabel5.RootElement.UseDefaultDisabledPaint = False
        Me.RadLabel5.Size = New System.Drawing.Size(34, 21)
        Me.RadLabel5.TabIndex = 20
        Me.RadLabel5.Text = "Sort:"
        '
        'RadLabel4
        '
        Me.RadLabel4.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel4.Location = New System.Drawing.Point(265, 3)
        Me.RadLabel4.Name = "RadLabel4"
        Me.RadLabel4.RootElement.UseDefaultDisabledPaint = False
        Me.RadLabel4.Size = New System.Drawing.Size(36, 21)
        Me.RadLabel4.TabIndex = 20
        Me.RadLabel4.Text = "User:"
        '
        'RadLabel3
        '
        Me.RadLabel3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel3.Location = New System.Drawing.Point(128, 3)
        Me.RadLabel3.Name = "RadLabel3"
        Me.RadLabel3.RootElement.UseDefaultDisabledPaint = False
        Me.RadLabel3.Size = New System.Drawing.Size(46, 21)
        Me.RadLabel3.TabIndex = 20
        Me.RadLabel3.Text = "Status:"
        '
        'uxAllRequiredItemsPage
        '
        Me.uxAllRequiredItemsPage.Controls.Add(Me.uxRequiredItemsWaitingBar)
        Me.uxAllRequiredItemsPage.Controls.Add(Me.uxCriticalItemsGridView)
        Me.uxAllRequiredItemsPage.Controls.Add(Me.uxCriticalItemsAllLabel)
        Me.uxAllRequiredItemsPage.ItemSize = New System.Drawing.SizeF(126.0!, 31.0!)
        Me.uxAllRequiredItemsPage.Location = New System.Drawing.Point(5, 35)
        Me.uxAllRequiredItemsPage.Name = "uxAllRequiredItemsPage"
        Me.uxAllRequiredItemsPage.Size = New System.Drawing.Size(1060, 594)
        Me.uxAllRequiredItemsPage.Text = "Required Items"
        '
        'uxRequiredItemsWaitingBar
        '
        Me.uxRequiredItemsWaitingBar.BackColor = System.Drawing.Color.White
        Me.uxRequiredItemsWaitingBar.Location = New System.Drawing.Point(462, 212)
        Me.uxRequiredItemsWaitingBar.Name = "uxRequiredItemsWaitingBar"
        Me.uxRequiredItemsWaitingBar.ShowText = True
        Me.uxRequiredItemsWaitingBar.Size = New System.Drawing.Size(51, 51)
        Me.uxRequiredItemsWaitingBar.TabIndex = 23
        Me.uxRequiredItemsWaitingBar.Visible = False
        Me.uxRequiredItemsWaitingBar.WaitingIndicators.Add(Me.DotsRingWaitingBarIndicatorElement1)
        Me.uxRequiredItemsWaitingBar.WaitingSpeed = 50
        Me.uxRequiredItemsWaitingBar.WaitingStyle = Telerik.WinControls.Enumerations.WaitingBarStyles.DotsRing
        CType(Me.uxRequiredItemsWaitingBar.GetChildAt(0), Telerik.WinControls.UI.RadWaitingBarElement).WaitingSpeed = 50
        CType(Me.uxRequiredItemsWaitingBar.GetChildAt(0).GetChildAt(0), Telerik.WinControls.UI.WaitingBarContentElement).WaitingStyle = Telerik.WinControls.Enumerations.WaitingBarStyles.DotsRing
        CType(Me.uxRequiredItemsWaitingBar.GetChildAt(0).GetChildAt(0).GetChildAt(0), Telerik.WinControls.UI.WaitingBarSeparatorElement).Dash = False
        CType(Me.DotsRingWaitingBarIndicatorElement1, Telerik.WinControls.UI.LightVisualElement).DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.DotsRingWaitingBarIndicatorElement1.Name = "DotsRingWaitingBarIndicatorElement1"
        CType(Me.DotsRingWaitingBarIndicatorElement1, Telerik.WinControls.UI.LightVisualElement).TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.DotsRingWaitingBarIndicatorElement1.UseCompatibleTextRendering = False
        '
        'uxCriticalItemsGridView
        '
        Me.uxCriticalItemsGridView.AutoSizeRows = True
        Me.uxCriticalItemsGridView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uxCriticalItemsGridView.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxCriticalItemsGridView.Location = New System.Drawing.Point(0, 27)
        Me.uxCriticalItemsGridView.MasterTemplate.AllowAddNewRow = False
        Me.uxCriticalItemsGridView.MasterTemplate.AllowColumnReorder = False
        Me.uxCriticalItemsGridView.MasterTemplate.AutoGenerateColumns = False
        GridViewTextBoxColumn13.FieldName = "TYPE"
        GridViewTextBoxColumn13.HeaderText = "Item Name"
        GridViewTextBoxColumn13.Name = "TYPE"
        GridViewTextBoxColumn13.Width = 150
        GridViewTextBoxColumn14.FieldName = "FILENO"
        GridViewTextBoxColumn14.HeaderText = "File Number"
        GridViewTextBoxColumn14.MinWidth = 100
        GridViewTextBoxColumn14.Name = "FILENO"
        GridViewTextBoxColumn14.Width = 100
        GridViewTextBoxColumn23.FieldName = "ORDERDATESTRING"
        GridViewTextBoxColumn23.HeaderText = "Ordered"
        GridViewTextBoxColumn23.MinWidth = 100
        GridViewTextBoxColumn23.Name = "ORDERDATESTRING"
        GridViewTextBoxColumn23.Width = 100
        GridViewTextBoxColumn24.FieldName = "CRITDATESTRING"
        GridViewTextBoxColumn24.HeaderText = "Need By"
        GridViewTextBoxColumn24.MinWidth = 100
        GridViewTextBoxColumn24.Name = "CRITDATESTRING"
        GridViewTextBoxColumn24.Width = 100
        GridViewTextBoxColumn25.FieldName = "NAMEADDRX"
        GridViewTextBoxColumn25.HeaderText = "Ordered From"
        GridViewTextBoxColumn25.Name = "NAMEADDRX"
        GridViewTextBoxColumn25.Width = 200
        GridViewCommandColumn8.HeaderText = ""
        GridViewCommandColumn8.Image = CType(resources.GetObject("GridViewCommandColumn6.Image"), System.Drawing.Image)
        GridViewCommandColumn8.ImageLayout = System.Windows.Forms.ImageLayout.Center
        GridViewCommandColumn8.Name = "Edit"
        GridViewCommandColumn8.Width = 24
        GridViewCommandColumn9.HeaderText = ""
        GridViewCommandColumn9.Image = CType(resources.GetObject("GridViewCommandColumn7.Image"), System.Drawing.Image)
        GridViewCommandColumn9.ImageLayout = System.Windows.Forms.ImageLayout.Center
        GridViewCommandColumn9.Name = "Finish"
        GridViewCommandColumn9.Width = 24
        GridViewTextBoxColumn26.FieldName = "Id"
        GridViewTextBoxColumn26.HeaderText = "Id"
        GridViewTextBoxColumn26.MaxWidth = 1
        GridViewTextBoxColumn26.MinWidth = 1
        GridViewTextBoxColumn26.Name = "Id"
        GridViewTextBoxColumn26.Width = 1
        Me.uxCriticalItemsGridView.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewTextBoxColumn13, GridViewTextBoxColumn14, GridViewTextBoxColumn23, GridViewTextBoxColumn24, GridViewTextBoxColumn25, GridViewCommandColumn8, GridViewCommandColumn9, GridViewTextBoxColumn26})
        Me.uxCriticalItemsGridView.MasterTemplate.ShowFilteringRow = False
        Me.uxCriticalItemsGridView.MasterTemplate.ShowRowHeaderColumn = False
        Me.uxCriticalItemsGridView.MasterTemplate.ViewDefinition = TableViewDefinition5
        Me.uxCriticalItemsGridView.Name = "uxCriticalItemsGridView"
        Me.uxCriticalItemsGridView.ReadOnly = True
        Me.uxCriticalItemsGridView.ShowGroupPanel = False
        Me.uxCriticalItemsGridView.ShowGroupPanelScrollbars = False
        Me.uxCriticalItemsGridView.Size = New System.Drawing.Size(1060, 567)
        Me.uxCriticalItemsGridView.TabIndex = 25
        '
        'uxCriticalItemsAllLabel
        '
        Me.uxCriticalItemsAllLabel.AutoSize = False
        Me.uxCriticalItemsAllLabel.Controls.Add(Me.RadLabel28)
        Me.uxCriticalItemsAllLabel.Controls.Add(Me.RadLabel7)
        Me.uxCriticalItemsAllLabel.Controls.Add(Me.uxAddCriticalItem)
        Me.uxCriticalItemsAllLabel.Controls.Add(Me.uxRequiredFilter)
        Me.uxCriticalItemsAllLabel.Controls.Add(Me.uxCriticalItemsSortDropdown)
        Me.uxCriticalItemsAllLabel.Controls.Add(Me.uxCriticalItemsStatusDropdown)
        Me.uxCriticalItemsAllLabel.Controls.Add(Me.RadLabel6)
        Me.uxCriticalItemsAllLabel.Dock = System.Windows.Forms.DockStyle.Top
        Me.uxCriticalItemsAllLabel.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxCriticalItemsAllLabel.Location = New System.Drawing.Point(0, 0)
        Me.uxCriticalItemsAllLabel.Name = "uxCriticalItemsAllLabel"
        Me.uxCriticalItemsAllLabel.Size = New System.Drawing.Size(1060, 27)
        Me.uxCriticalItemsAllLabel.TabIndex = 23
        Me.uxCriticalItemsAllLabel.Text = "Required Items"
        '
        'RadLabel28
        '
        Me.RadLabel28.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel28.Location = New System.Drawing.Point(874, 2)
        Me.RadLabel28.Name = "RadLabel28"
        Me.RadLabel28.RootElement.UseDefaultDisabledPaint = False
        Me.RadLabel28.Size = New System.Drawing.Size(39, 21)
        Me.RadLabel28.TabIndex = 24
        Me.RadLabel28.Text = "Filter:"
        '
        'RadLabel7
        '
        Me.RadLabel7.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel7.Location = New System.Drawing.Point(254, 3)
        Me.RadLabel7.Name = "RadLabel7"
        Me.RadLabel7.Size = New System.Drawing.Size(34, 21)
        Me.RadLabel7.TabIndex = 20
        Me.RadLabel7.Text = "Sort:"
        '
        'uxAddCriticalItem
        '
        Me.uxAddCriticalItem.Image = CType(resources.GetObject("uxAddCriticalItem.Image"), System.Drawing.Image)
        Me.uxAddCriticalItem.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.uxAddCriticalItem.Location = New System.Drawing.Point(424, 2)
        Me.uxAddCriticalItem.Name = "uxAddCriticalItem"
        Me.uxAddCriticalItem.Size = New System.Drawing.Size(23, 23)
        Me.uxAddCriticalItem.TabIndex = 21
        '
        'uxRequiredFilter
        '
        Me.uxRequiredFilter.DropDownAnimationEnabled = True
        Me.uxRequiredFilter.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxRequiredFilter.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        RadListDataItem7.Text = "Last 30 Days"
        RadListDataItem8.Text = "Last 60 Days"
        RadListDataItem9.Text = "Last 90 Days"
        RadListDataItem10.Text = "Last 120 Days"
        RadListDataItem11.Text = "All"
        Me.uxRequiredFilter.Items.Add(RadListDataItem7)
        Me.uxRequiredFilter.Items.Add(RadListDataItem8)
        Me.uxRequiredFilter.Items.Add(RadListDataItem9)
        Me.uxRequiredFilter.Items.Add(RadListDataItem10)
        Me.uxRequiredFilter.Items.Add(RadListDataItem11)
        Me.uxRequiredFilter.Location = New System.Drawing.Point(916, 1)
        Me.uxRequiredFilter.Name = "uxRequiredFilter"
        Me.uxRequiredFilter.RootElement.UseDefaultDisabledPaint = False
        Me.uxRequiredFilter.Size = New System.Drawing.Size(135, 23)
        Me.uxRequiredFilter.TabIndex = 23
        '
        'uxCriticalItemsSortDropdown
        '
        Me.uxCriticalItemsSortDropdown.DropDownAnimationEnabled = True
        Me.uxCriticalItemsSortDropdown.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxCriticalItemsSortDropdown.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxCriticalItemsSortDropdown.Location = New System.Drawing.Point(286, 2)
        Me.uxCriticalItemsSortDropdown.Name = "uxCriticalItemsSortDropdown"
        Me.uxCriticalItemsSortDropdown.Size = New System.Drawing.Size(125, 23)
        Me.uxCriticalItemsSortDropdown.TabIndex = 20
        '
        'uxCriticalItemsStatusDropdown
        '
        Me.uxCriticalItemsStatusDropdown.DropDownAnimationEnabled = True
        Me.uxCriticalItemsStatusDropdown.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxCriticalItemsStatusDropdown.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxCriticalItemsStatusDropdown.Location = New System.Drawing.Point(154, 2)
        Me.uxCriticalItemsStatusDropdown.Name = "uxCriticalItemsStatusDropdown"
        Me.uxCriticalItemsStatusDropdown.Size = New System.Drawing.Size(86, 23)
        Me.uxCriticalItemsStatusDropdown.TabIndex = 0
        '
        'RadLabel6
        '
        Me.RadLabel6.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel6.Location = New System.Drawing.Point(112, 3)
        Me.RadLabel6.Name = "RadLabel6"
        Me.RadLabel6.Size = New System.Drawing.Size(46, 21)
        Me.RadLabel6.TabIndex = 1
        Me.RadLabel6.Text = "Status:"
        '
        'rpvNotifications
        '
        Me.rpvNotifications.Controls.Add(Me.rcNotifications)
        Me.rpvNotifications.ItemSize = New System.Drawing.SizeF(112.0!, 31.0!)
        Me.rpvNotifications.Location = New System.Drawing.Point(5, 35)
        Me.rpvNotifications.Name = "rpvNotifications"
        Me.rpvNotifications.Size = New System.Drawing.Size(1060, 594)
        Me.rpvNotifications.Text = "Notifications"
        '
        'rcNotifications
        '
        Me.rcNotifications.Controls.Add(Me.btnRefresh)
        Me.rcNotifications.Controls.Add(Me.lblCount)
        Me.rcNotifications.Controls.Add(Me.rwbNotificationWaitingBar)
        Me.rcNotifications.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rcNotifications.Location = New System.Drawing.Point(0, 0)
        Me.rcNotifications.Name = "rcNotifications"
        Me.rcNotifications.Size = New System.Drawing.Size(1060, 594)
        Me.rcNotifications.TabIndex = 0
        Me.rcNotifications.Text = "RadChat1"
        Me.rcNotifications.TimeSeparatorInterval = System.TimeSpan.Parse("1.00:00:00")
        CType(Me.rcNotifications.GetChildAt(0), Telerik.WinControls.UI.RadChatElement).ClipText = True
        CType(Me.rcNotifications.GetChildAt(0).GetChildAt(0).GetChildAt(4), Telerik.WinControls.UI.ChatInputTextBoxElement).Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        '
        'btnRefresh
        '
        Me.btnRefresh.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRefresh.Location = New System.Drawing.Point(956, 4)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(87, 24)
        Me.btnRefresh.TabIndex = 2
        Me.btnRefresh.Text = "Refresh"
        '
        'lblCount
        '
        Me.lblCount.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.lblCount.Location = New System.Drawing.Point(643, 35)
        Me.lblCount.Name = "lblCount"
        Me.lblCount.Size = New System.Drawing.Size(2, 2)
        Me.lblCount.TabIndex = 3
        '
        'rwbNotificationWaitingBar
        '
        Me.rwbNotificationWaitingBar.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.rwbNotificationWaitingBar.Location = New System.Drawing.Point(307, 234)
        Me.rwbNotificationWaitingBar.Name = "rwbNotificationWaitingBar"
        Me.rwbNotificationWaitingBar.Size = New System.Drawing.Size(70, 70)
        Me.rwbNotificationWaitingBar.TabIndex = 1
        Me.rwbNotificationWaitingBar.Text = "RadWaitingBar1"
        Me.rwbNotificationWaitingBar.Visible = False
        Me.rwbNotificationWaitingBar.WaitingIndicators.Add(Me.DotsRingWaitingBarIndicatorElement4)
        Me.rwbNotificationWaitingBar.WaitingSpeed = 50
        Me.rwbNotificationWaitingBar.WaitingStyle = Telerik.WinControls.Enumerations.WaitingBarStyles.DotsRing
        Me.DotsRingWaitingBarIndicatorElement4.Name = "DotsRingWaitingBarIndicatorElement4"
        '
        'uxNotificationHistory
        '
        Me.uxNotificationHistory.Controls.Add(Me.uxNotificationRange)
        Me.uxNotificationHistory.Controls.Add(Me.RadGroupBox1)
        Me.uxNotificationHistory.ItemSize = New System.Drawing.SizeF(152.0!, 31.0!)
        Me.uxNotificationHistory.Location = New System.Drawing.Point(5, 35)
        Me.uxNotificationHistory.Name = "uxNotificationHistory"
        Me.uxNotificationHistory.Size = New System.Drawing.Size(1060, 594)
        Me.uxNotificationHistory.Text = "Notification History"
        '
        'uxNotificationRange
        '
        Me.uxNotificationRange.Controls.Add(Me.lblHIstoryCount)
        Me.uxNotificationRange.Controls.Add(Me.RadWaitingBar1)
        Me.uxNotificationRange.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uxNotificationRange.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxNotificationRange.Location = New System.Drawing.Point(0, 63)
        Me.uxNotificationRange.Name = "uxNotificationRange"
        Me.uxNotificationRange.ShowMessagesOnOneSide = True
        Me.uxNotificationRange.Size = New System.Drawing.Size(1060, 531)
        Me.uxNotificationRange.TabIndex = 1
        Me.uxNotificationRange.TimeSeparatorInterval = System.TimeSpan.Parse("-1.00:00:00")
        CType(Me.uxNotificationRange.GetChildAt(0).GetChildAt(0).GetChildAt(4), Telerik.WinControls.UI.ChatInputTextBoxElement).Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        '
        'lblHIstoryCount
        '
        Me.lblHIstoryCount.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.lblHIstoryCount.Location = New System.Drawing.Point(615, 7)
        Me.lblHIstoryCount.Name = "lblHIstoryCount"
        Me.lblHIstoryCount.Size = New System.Drawing.Size(2, 2)
        Me.lblHIstoryCount.TabIndex = 2
        '
        'RadWaitingBar1
        '
        Me.RadWaitingBar1.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.RadWaitingBar1.Location = New System.Drawing.Point(307, 234)
        Me.RadWaitingBar1.Name = "RadWaitingBar1"
    End Sub

End Class
