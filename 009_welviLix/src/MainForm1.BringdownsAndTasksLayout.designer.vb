Partial Class MainForm1
    Inherits Telerik.WinControls.UI.RadForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainForm1))
        Dim GridViewTextBoxColumn72 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn73 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn74 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn75 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn76 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn77 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewCommandColumn9 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim TableViewDefinition19 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim GridViewTextBoxColumn78 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn79 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewDateTimeColumn26 As Telerik.WinControls.UI.GridViewDateTimeColumn = New Telerik.WinControls.UI.GridViewDateTimeColumn()
        Dim GridViewTextBoxColumn80 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewCheckBoxColumn10 As Telerik.WinControls.UI.GridViewCheckBoxColumn = New Telerik.WinControls.UI.GridViewCheckBoxColumn()
        Dim GridViewTextBoxColumn81 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewDateTimeColumn27 As Telerik.WinControls.UI.GridViewDateTimeColumn = New Telerik.WinControls.UI.GridViewDateTimeColumn()
        Dim GridViewDateTimeColumn28 As Telerik.WinControls.UI.GridViewDateTimeColumn = New Telerik.WinControls.UI.GridViewDateTimeColumn()
        Dim GridViewDateTimeColumn29 As Telerik.WinControls.UI.GridViewDateTimeColumn = New Telerik.WinControls.UI.GridViewDateTimeColumn()
        Dim GridViewCommandColumn10 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim GridViewCommandColumn11 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim TableViewDefinition20 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim GridViewTextBoxColumn82 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewCheckBoxColumn11 As Telerik.WinControls.UI.GridViewCheckBoxColumn = New Telerik.WinControls.UI.GridViewCheckBoxColumn()
        Dim GridViewTextBoxColumn83 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn84 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn85 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn86 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewCommandColumn12 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim GridViewCommandColumn13 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim GridViewTextBoxColumn87 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn88 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim TableViewDefinition21 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Me.RadWaitingBar1.Size = New System.Drawing.Size(70, 70)
        Me.RadWaitingBar1.TabIndex = 1
        Me.RadWaitingBar1.Text = "RadWaitingBar1"
        Me.RadWaitingBar1.Visible = False
        Me.RadWaitingBar1.WaitingIndicators.Add(Me.DotsRingWaitingBarIndicatorElement5)
        Me.RadWaitingBar1.WaitingSpeed = 50
        Me.RadWaitingBar1.WaitingStyle = Telerik.WinControls.Enumerations.WaitingBarStyles.DotsRing
        Me.DotsRingWaitingBarIndicatorElement5.BackColor = System.Drawing.Color.Transparent
        Me.DotsRingWaitingBarIndicatorElement5.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.DotsRingWaitingBarIndicatorElement5.DrawFill = False
        Me.DotsRingWaitingBarIndicatorElement5.Name = "DotsRingWaitingBarIndicatorElement5"
        Me.DotsRingWaitingBarIndicatorElement5.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.DotsRingWaitingBarIndicatorElement5.UseCompatibleTextRendering = False
        '
        'RadGroupBox1
        '
        Me.RadGroupBox1.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RadGroupBox1.Controls.Add(Me.btnRefreshLastfiles)
        Me.RadGroupBox1.Controls.Add(Me.RadLabel14)
        Me.RadGroupBox1.Controls.Add(Me.RadLabel15)
        Me.RadGroupBox1.Controls.Add(Me.RadLabel16)
        Me.RadGroupBox1.Controls.Add(Me.RadLabel21)
        Me.RadGroupBox1.Controls.Add(Me.uxFileNum4)
        Me.RadGroupBox1.Controls.Add(Me.uxItemStatus)
        Me.RadGroupBox1.Controls.Add(Me.uxNotificationFromDate)
        Me.RadGroupBox1.Controls.Add(Me.uxNotificationTypes)
        Me.RadGroupBox1.Controls.Add(Me.uxNotifictionRun)
        Me.RadGroupBox1.Controls.Add(Me.uxNotificationThruDate)
        Me.RadGroupBox1.Controls.Add(Me.RadLabel13)
        Me.RadGroupBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.RadGroupBox1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadGroupBox1.HeaderText = "Select a Date Range:"
        Me.RadGroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.RadGroupBox1.Name = "RadGroupBox1"
        Me.RadGroupBox1.Size = New System.Drawing.Size(1060, 63)
        Me.RadGroupBox1.TabIndex = 2
        Me.RadGroupBox1.Text = "Select a Date Range:"
        '
        'btnRefreshLastfiles
        '
        Me.btnRefreshLastfiles.Image = CType(resources.GetObject("btnRefreshLastfiles.Image"), System.Drawing.Image)
        Me.btnRefreshLastfiles.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnRefreshLastfiles.Location = New System.Drawing.Point(703, 13)
        Me.btnRefreshLastfiles.Name = "btnRefreshLastfiles"
        Me.btnRefreshLastfiles.RootElement.AutoToolTip = True
        Me.btnRefreshLastfiles.Size = New System.Drawing.Size(42, 23)
        Me.btnRefreshLastfiles.TabIndex = 32
        Me.ToolTip1.SetToolTip(Me.btnRefreshLastfiles, "Refresh Last Files list")
        CType(Me.btnRefreshLastfiles.GetChildAt(0), Telerik.WinControls.UI.RadButtonElement).Image = CType(resources.GetObject("resource.Image2"), System.Drawing.Image)
        CType(Me.btnRefreshLastfiles.GetChildAt(0), Telerik.WinControls.UI.RadButtonElement).ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        CType(Me.btnRefreshLastfiles.GetChildAt(0), Telerik.WinControls.UI.RadButtonElement).ToolTipText = "Refresh Bringdown List"
        CType(Me.btnRefreshLastfiles.GetChildAt(0).GetChildAt(0), Telerik.WinControls.Primitives.FillPrimitive).Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        CType(Me.btnRefreshLastfiles.GetChildAt(0).GetChildAt(1).GetChildAt(1), Telerik.WinControls.Primitives.TextPrimitive).Alignment = System.Drawing.ContentAlignment.MiddleCenter
        CType(Me.btnRefreshLastfiles.GetChildAt(0).GetChildAt(2), Telerik.WinControls.Primitives.BorderPrimitive).Visibility = Telerik.WinControls.ElementVisibility.Visible
        '
        'RadLabel14
        '
        Me.RadLabel14.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel14.Location = New System.Drawing.Point(142, 17)
        Me.RadLabel14.Name = "RadLabel14"
        Me.RadLabel14.RootElement.UseDefaultDisabledPaint = False
        Me.RadLabel14.Size = New System.Drawing.Size(34, 19)
        Me.RadLabel14.TabIndex = 23
        Me.RadLabel14.Text = "Thru:"
        '
        'RadLabel15
        '
        Me.RadLabel15.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel15.Location = New System.Drawing.Point(273, 17)
        Me.RadLabel15.Name = "RadLabel15"
        Me.RadLabel15.RootElement.UseDefaultDisabledPaint = False
        Me.RadLabel15.Size = New System.Drawing.Size(103, 19)
        Me.RadLabel15.TabIndex = 26
        Me.RadLabel15.Text = "Notification Type:"
        '
        'RadLabel16
        '
        Me.RadLabel16.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel16.Location = New System.Drawing.Point(450, 17)
        Me.RadLabel16.Name = "RadLabel16"
        Me.RadLabel16.RootElement.UseDefaultDisabledPaint = False
        Me.RadLabel16.Size = New System.Drawing.Size(71, 19)
        Me.RadLabel16.TabIndex = 28
        Me.RadLabel16.Text = "Item Status:"
        '
        'RadLabel21
        '
        Me.RadLabel21.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel21.Location = New System.Drawing.Point(625, 17)
        Me.RadLabel21.Name = "RadLabel21"
        Me.RadLabel21.RootElement.UseDefaultDisabledPaint = False
        Me.RadLabel21.Size = New System.Drawing.Size(76, 19)
        Me.RadLabel21.TabIndex = 29
        Me.RadLabel21.Text = "File Number:"
        '
        'uxFileNum4
        '
        Me.uxFileNum4.DropDownAnimationEnabled = True
        Me.uxFileNum4.Location = New System.Drawing.Point(625, 36)
        Me.uxFileNum4.Name = "uxFileNum4"
        Me.uxFileNum4.Size = New System.Drawing.Size(153, 20)
        Me.uxFileNum4.TabIndex = 31
        '
        'uxItemStatus
        '
        Me.uxItemStatus.DropDownAnimationEnabled = True
        Me.uxItemStatus.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxItemStatus.Location = New System.Drawing.Point(449, 36)
        Me.uxItemStatus.Name = "uxItemStatus"
        Me.uxItemStatus.Size = New System.Drawing.Size(170, 20)
        Me.uxItemStatus.TabIndex = 27
        '
        'uxNotificationFromDate
        '
        Me.uxNotificationFromDate.CustomFormat = "MM/dd/yyyy"
        Me.uxNotificationFromDate.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxNotificationFromDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.uxNotificationFromDate.Location = New System.Drawing.Point(12, 36)
        Me.uxNotificationFromDate.Name = "uxNotificationFromDate"
        Me.uxNotificationFromDate.NullText = "Enter From Date"
        Me.uxNotificationFromDate.Size = New System.Drawing.Size(122, 21)
        Me.uxNotificationFromDate.TabIndex = 0
        Me.uxNotificationFromDate.TabStop = False
        Me.uxNotificationFromDate.Value = New Date(1, 1, 1, 0, 0, 0, 0)
        '
        'uxNotificationTypes
        '
        Me.uxNotificationTypes.DropDownAnimationEnabled = True
        Me.uxNotificationTypes.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxNotificationTypes.Location = New System.Drawing.Point(272, 36)
        Me.uxNotificationTypes.Name = "uxNotificationTypes"
        Me.uxNotificationTypes.Size = New System.Drawing.Size(170, 20)
        Me.uxNotificationTypes.TabIndex = 25
        '
        'uxNotifictionRun
        '
        Me.uxNotifictionRun.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxNotifictionRun.Location = New System.Drawing.Point(793, 35)
        Me.uxNotifictionRun.Name = "uxNotifictionRun"
        Me.uxNotifictionRun.Size = New System.Drawing.Size(53, 21)
        Me.uxNotifictionRun.TabIndex = 24
        Me.uxNotifictionRun.Text = "Run"
        '
        'uxNotificationThruDate
        '
        Me.uxNotificationThruDate.CustomFormat = "MM/dd/yyyy"
        Me.uxNotificationThruDate.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxNotificationThruDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.uxNotificationThruDate.Location = New System.Drawing.Point(142, 36)
        Me.uxNotificationThruDate.Name = "uxNotificationThruDate"
        Me.uxNotificationThruDate.NullText = "Enter Thru Date"
        Me.uxNotificationThruDate.Size = New System.Drawing.Size(122, 21)
        Me.uxNotificationThruDate.TabIndex = 22
        Me.uxNotificationThruDate.TabStop = False
        Me.uxNotificationThruDate.Value = New Date(1, 1, 1, 0, 0, 0, 0)
        '
        'RadLabel13
        '
        Me.RadLabel13.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel13.Location = New System.Drawing.Point(10, 17)
        Me.RadLabel13.Name = "RadLabel13"
        Me.RadLabel13.RootElement.UseDefaultDisabledPaint = False
        Me.RadLabel13.Size = New System.Drawing.Size(37, 19)
        Me.RadLabel13.TabIndex = 21
        Me.RadLabel13.Text = "From:"
        '
        'BringDown
        '
        Me.BringDown.Controls.Add(Me.rgBringDowns)
        Me.BringDown.Controls.Add(Me.RadLabel17)
        Me.BringDown.ItemSize = New System.Drawing.SizeF(101.0!, 31.0!)
        Me.BringDown.Location = New System.Drawing.Point(5, 35)
        Me.BringDown.Name = "BringDown"
        Me.BringDown.Size = New System.Drawing.Size(1060, 594)
        Me.BringDown.Text = "Bringdown"
        '
        'rgBringDowns
        '
        Me.rgBringDowns.AutoSizeRows = True
        Me.rgBringDowns.Controls.Add(Me.bringdownWaitingBar)
        Me.rgBringDowns.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rgBringDowns.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rgBringDowns.Location = New System.Drawing.Point(0, 51)
        '
        'rgBringDowns.MasterTemplate
        '
        Me.rgBringDowns.MasterTemplate.AllowAddNewRow = False
        Me.rgBringDowns.MasterTemplate.AllowColumnReorder = False
        Me.rgBringDowns.MasterTemplate.AutoGenerateColumns = False
        Me.rgBringDowns.MasterTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        GridViewTextBoxColumn72.FieldName = "fileNo"
        GridViewTextBoxColumn72.HeaderText = "File Number"
        GridViewTextBoxColumn72.MinWidth = 10
        GridViewTextBoxColumn72.Name = "fileNo"
        GridViewTextBoxColumn72.Width = 137
        GridViewTextBoxColumn73.FieldName = "TrackingName"
        GridViewTextBoxColumn73.HeaderText = "Tracking Name"
        GridViewTextBoxColumn73.Name = "TrackingName"
        GridViewTextBoxColumn73.Width = 204
        GridViewTextBoxColumn74.FieldName = "PropertyAddress"
        GridViewTextBoxColumn74.HeaderText = "Property Address"
        GridViewTextBoxColumn74.Name = "PropertyAddress"
        GridViewTextBoxColumn74.Width = 189
        GridViewTextBoxColumn75.FieldName = "CloseDate"
        GridViewTextBoxColumn75.FormatString = "{0:MM/dd/yyyy}"
        GridViewTextBoxColumn75.HeaderText = "Close Date"
        GridViewTextBoxColumn75.Name = "CloseDate"
        GridViewTextBoxColumn75.Width = 138
        GridViewTextBoxColumn76.FieldName = "BringDownOrderDate"
        GridViewTextBoxColumn76.FormatString = "{0:MM/dd/yyyy}"
        GridViewTextBoxColumn76.HeaderText = "Bringdown Date"
        GridViewTextBoxColumn76.Name = "LastBringDownDate"
        GridViewTextBoxColumn76.Width = 142
        GridViewTextBoxColumn77.FieldName = "partnerName"
        GridViewTextBoxColumn77.HeaderText = "Partner"
        GridViewTextBoxColumn77.Name = "partnerName"
        GridViewTextBoxColumn77.Width = 149
        GridViewCommandColumn9.DefaultText = "BringDown"
        GridViewCommandColumn9.HeaderText = ""
        GridViewCommandColumn9.ImageLayout = System.Windows.Forms.ImageLayout.Center
        GridViewCommandColumn9.Name = "bringdown"
        GridViewCommandColumn9.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewCommandColumn9.UseDefaultText = True
        GridViewCommandColumn9.Width = 106
        Me.rgBringDowns.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewTextBoxColumn72, GridViewTextBoxColumn73, GridViewTextBoxColumn74, GridViewTextBoxColumn75, GridViewTextBoxColumn76, GridViewTextBoxColumn77, GridViewCommandColumn9})
        Me.rgBringDowns.MasterTemplate.ShowFilteringRow = False
        Me.rgBringDowns.MasterTemplate.ShowRowHeaderColumn = False
        Me.rgBringDowns.MasterTemplate.ViewDefinition = TableViewDefinition19
        Me.rgBringDowns.Name = "rgBringDowns"
        Me.rgBringDowns.ReadOnly = True
        Me.rgBringDowns.ShowGroupPanel = False
        Me.rgBringDowns.ShowGroupPanelScrollbars = False
        Me.rgBringDowns.Size = New System.Drawing.Size(1060, 543)
        Me.rgBringDowns.TabIndex = 27
        '
        'bringdownWaitingBar
        '
        Me.bringdownWaitingBar.BackColor = System.Drawing.Color.White
        Me.bringdownWaitingBar.Location = New System.Drawing.Point(462, 212)
        Me.bringdownWaitingBar.Name = "bringdownWaitingBar"
        Me.bringdownWaitingBar.Size = New System.Drawing.Size(88, 88)
        Me.bringdownWaitingBar.TabIndex = 1
        Me.bringdownWaitingBar.Text = "RadWaitingBar2"
        Me.bringdownWaitingBar.Visible = False
        Me.bringdownWaitingBar.WaitingIndicators.Add(Me.DotsRingWaitingBarIndicatorElement6)
        Me.bringdownWaitingBar.WaitingSpeed = 50
        Me.bringdownWaitingBar.WaitingStyle = Telerik.WinControls.Enumerations.WaitingBarStyles.DotsRing
        Me.DotsRingWaitingBarIndicatorElement6.Name = "DotsRingWaitingBarIndicatorElement6"
        '
        'RadLabel17
        '
        Me.RadLabel17.AutoSize = False
        Me.RadLabel17.Controls.Add(Me.btnFileNumRefresh)
        Me.RadLabel17.Controls.Add(Me.txtFileNum)
        Me.RadLabel17.Controls.Add(Me.RadButton1)
        Me.RadLabel17.Controls.Add(Me.RadLabel20)
        Me.RadLabel17.Controls.Add(Me.uxBringDownShowAll)
        Me.RadLabel17.Controls.Add(Me.uxBringDownFrom)
        Me.RadLabel17.Controls.Add(Me.uxBringDownSearch)
        Me.RadLabel17.Controls.Add(Me.RadLabel18)
        Me.RadLabel17.Controls.Add(Me.uxBringDownThru)
        Me.RadLabel17.Controls.Add(Me.RadLabel19)
        Me.RadLabel17.Controls.Add(Me.uxBringdownRefresh)
        Me.RadLabel17.Dock = System.Windows.Forms.DockStyle.Top
        Me.RadLabel17.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel17.Location = New System.Drawing.Point(0, 0)
        Me.RadLabel17.Name = "RadLabel17"
        Me.RadLabel17.Size = New System.Drawing.Size(1060, 51)
        Me.RadLabel17.TabIndex = 26
        '
        'btnFileNumRefresh
        '
        Me.btnFileNumRefresh.Image = CType(resources.GetObject("btnFileNumRefresh.Image"), System.Drawing.Image)
        Me.btnFileNumRefresh.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnFileNumRefresh.Location = New System.Drawing.Point(542, 1)
        Me.btnFileNumRefresh.Name = "btnFileNumRefresh"
        Me.btnFileNumRefresh.RootElement.AutoToolTip = True
        Me.btnFileNumRefresh.Size = New System.Drawing.Size(42, 23)
        Me.btnFileNumRefresh.TabIndex = 37
        Me.ToolTip1.SetToolTip(Me.btnFileNumRefresh, "Refresh Last Files list")
        CType(Me.btnFileNumRefresh.GetChildAt(0), Telerik.WinControls.UI.RadButtonElement).Image = CType(resources.GetObject("resource.Image3"), System.Drawing.Image)
        CType(Me.btnFileNumRefresh.GetChildAt(0), Telerik.WinControls.UI.RadButtonElement).ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        CType(Me.btnFileNumRefresh.GetChildAt(0), Telerik.WinControls.UI.RadButtonElement).ToolTipText = "Refresh Bringdown List"
        CType(Me.btnFileNumRefresh.GetChildAt(0).GetChildAt(0), Telerik.WinControls.Primitives.FillPrimitive).Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        CType(Me.btnFileNumRefresh.GetChildAt(0).GetChildAt(1).GetChildAt(1), Telerik.WinControls.Primitives.TextPrimitive).Alignment = System.Drawing.ContentAlignment.MiddleCenter
        CType(Me.btnFileNumRefresh.GetChildAt(0).GetChildAt(2), Telerik.WinControls.Primitives.BorderPrimitive).Visibility = Telerik.WinControls.ElementVisibility.Visible
        '
        'txtFileNum
        '
        Me.txtFileNum.DropDownAnimationEnabled = True
        Me.txtFileNum.Location = New System.Drawing.Point(458, 25)
        Me.txtFileNum.Name = "txtFileNum"
        Me.txtFileNum.Size = New System.Drawing.Size(153, 20)
        Me.txtFileNum.TabIndex = 36
        '
        'RadButton1
        '
        Me.RadButton1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadButton1.Location = New System.Drawing.Point(627, 23)
        Me.RadButton1.Name = "RadButton1"
        Me.RadButton1.Size = New System.Drawing.Size(75, 22)
        Me.RadButton1.TabIndex = 35
        Me.RadButton1.Text = "Bringdown"
        '
        'RadLabel20
        '
        Me.RadLabel20.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel20.Location = New System.Drawing.Point(462, 2)
        Me.RadLabel20.Name = "RadLabel20"
        Me.RadLabel20.RootElement.UseDefaultDisabledPaint = False
        Me.RadLabel20.Size = New System.Drawing.Size(76, 19)
        Me.RadLabel20.TabIndex = 33
        Me.RadLabel20.Text = "File Number:"
        '
        'uxBringDownShowAll
        '
        Me.uxBringDownShowAll.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxBringDownShowAll.Location = New System.Drawing.Point(368, 23)
        Me.uxBringDownShowAll.Name = "uxBringDownShowAll"
        Me.uxBringDownShowAll.Size = New System.Drawing.Size(84, 21)
        Me.uxBringDownShowAll.TabIndex = 30
        Me.uxBringDownShowAll.Text = "Clear Filter"
        '
        'uxBringDownFrom
        '
        Me.uxBringDownFrom.CustomFormat = "MM/dd/yyyy"
        Me.uxBringDownFrom.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxBringDownFrom.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.uxBringDownFrom.Location = New System.Drawing.Point(16, 23)
        Me.uxBringDownFrom.Name = "uxBringDownFrom"
        Me.uxBringDownFrom.NullText = "Enter From Date"
        Me.uxBringDownFrom.Size = New System.Drawing.Size(122, 21)
        Me.uxBringDownFrom.TabIndex = 25
        Me.uxBringDownFrom.TabStop = False
        Me.uxBringDownFrom.Value = New Date(1, 1, 1, 0, 0, 0, 0)
        '
        'uxBringDownSearch
        '
        Me.uxBringDownSearch.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxBringDownSearch.Location = New System.Drawing.Point(298, 23)
        Me.uxBringDownSearch.Name = "uxBringDownSearch"
        Me.uxBringDownSearch.Size = New System.Drawing.Size(53, 21)
        Me.uxBringDownSearch.TabIndex = 29
        Me.uxBringDownSearch.Text = "Search"
        '
        'RadLabel18
        '
        Me.RadLabel18.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel18.Location = New System.Drawing.Point(172, 1)
        Me.RadLabel18.Name = "RadLabel18"
        Me.RadLabel18.RootElement.UseDefaultDisabledPaint = False
        Me.RadLabel18.Size = New System.Drawing.Size(34, 19)
        Me.RadLabel18.TabIndex = 28
        Me.RadLabel18.Text = "Thru:"
        '
        'uxBringDownThru
        '
        Me.uxBringDownThru.CustomFormat = "MM/dd/yyyy"
        Me.uxBringDownThru.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxBringDownThru.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.uxBringDownThru.Location = New System.Drawing.Point(170, 23)
        Me.uxBringDownThru.Name = "uxBringDownThru"
        Me.uxBringDownThru.NullText = "Enter Thru Date"
        Me.uxBringDownThru.Size = New System.Drawing.Size(122, 21)
        Me.uxBringDownThru.TabIndex = 27
        Me.uxBringDownThru.TabStop = False
        Me.uxBringDownThru.Value = New Date(1, 1, 1, 0, 0, 0, 0)
        '
        'RadLabel19
        '
        Me.RadLabel19.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel19.Location = New System.Drawing.Point(17, 2)
        Me.RadLabel19.Name = "RadLabel19"
        Me.RadLabel19.RootElement.UseDefaultDisabledPaint = False
        Me.RadLabel19.Size = New System.Drawing.Size(37, 19)
        Me.RadLabel19.TabIndex = 26
        Me.RadLabel19.Text = "From:"
        '
        'uxBringdownRefresh
        '
        Me.uxBringdownRefresh.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.uxBringdownRefresh.Image = CType(resources.GetObject("uxBringdownRefresh.Image"), System.Drawing.Image)
        Me.uxBringdownRefresh.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.uxBringdownRefresh.Location = New System.Drawing.Point(1015, 15)
        Me.uxBringdownRefresh.Name = "uxBringdownRefresh"
        Me.uxBringdownRefresh.RootElement.AutoToolTip = True
        Me.uxBringdownRefresh.Size = New System.Drawing.Size(42, 23)
        Me.uxBringdownRefresh.TabIndex = 21
        Me.ToolTip1.SetToolTip(Me.uxBringdownRefresh, "Refresh Bringdown List")
        CType(Me.uxBringdownRefresh.GetChildAt(0), Telerik.WinControls.UI.RadButtonElement).Image = CType(resources.GetObject("resource.Image4"), System.Drawing.Image)
        CType(Me.uxBringdownRefresh.GetChildAt(0), Telerik.WinControls.UI.RadButtonElement).ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        CType(Me.uxBringdownRefresh.GetChildAt(0), Telerik.WinControls.UI.RadButtonElement).ToolTipText = "Refresh Bringdown List"
        CType(Me.uxBringdownRefresh.GetChildAt(0).GetChildAt(0), Telerik.WinControls.Primitives.FillPrimitive).Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        CType(Me.uxBringdownRefresh.GetChildAt(0).GetChildAt(1).GetChildAt(1), Telerik.WinControls.Primitives.TextPrimitive).Alignment = System.Drawing.ContentAlignment.MiddleCenter
        CType(Me.uxBringdownRefresh.GetChildAt(0).GetChildAt(2), Telerik.WinControls.Primitives.BorderPrimitive).Visibility = Telerik.WinControls.ElementVisibility.Visible
        '
        'uxAssignedTasks
        '
        Me.uxAssignedTasks.Controls.Add(Me.rgMyAssignFiles)
        Me.uxAssignedTasks.Controls.Add(Me.uxMyAssignedFiles)
        Me.uxAssignedTasks.Controls.Add(Me.uxMyAssignedFilesWaitingBar)
        Me.uxAssignedTasks.Controls.Add(Me.uxMyAssignedTasks)
        Me.uxAssignedTasks.Controls.Add(Me.RadGroupBox2)
        Me.uxAssignedTasks.ItemSize = New System.Drawing.SizeF(148.0!, 31.0!)
        Me.uxAssignedTasks.Location = New System.Drawing.Point(5, 35)
        Me.uxAssignedTasks.Name = "uxAssignedTasks"
        Me.uxAssignedTasks.Size = New System.Drawing.Size(1060, 594)
        Me.uxAssignedTasks.Text = "My Assigned Tasks"
        '
        'uxMyAssignedFiles
        '
        Me.uxMyAssignedFiles.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uxMyAssignedFiles.Location = New System.Drawing.Point(0, 98)
        '
        'uxMyAssignedFiles.MasterTemplate
        '
        Me.uxMyAssignedFiles.MasterTemplate.AllowAddNewRow = False
        Me.uxMyAssignedFiles.MasterTemplate.AllowDeleteRow = False
        Me.uxMyAssignedFiles.MasterTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        GridViewTextBoxColumn78.FieldName = "fileno"
        GridViewTextBoxColumn78.HeaderText = "File Number"
        GridViewTextBoxColumn78.Name = "fileno"
        GridViewTextBoxColumn78.ReadOnly = True
        GridViewTextBoxColumn78.Width = 71
        GridViewTextBoxColumn79.FieldName = "propertyAddress"
        GridViewTextBoxColumn79.HeaderText = "Property Address"
        GridViewTextBoxColumn79.Name = "propertyAddress"
        GridViewTextBoxColumn79.ReadOnly = True
        GridViewTextBoxColumn79.Width = 159
        GridViewDateTimeColumn26.CustomFormat = "MM/dd/yyyy"
        GridViewDateTimeColumn26.FieldName = "closingDate"
        GridViewDateTimeColumn26.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        GridViewDateTimeColumn26.HeaderText = "Closing Date"
        GridViewDateTimeColumn26.Name = "closingDate"
        GridViewDateTimeColumn26.ReadOnly = True
        GridViewDateTimeColumn26.Width = 75
        GridViewTextBoxColumn80.FieldName = "AreaName"
        GridViewTextBoxColumn80.HeaderText = "Area"
        GridViewTextBoxColumn80.Name = "AreaName"
        GridViewTextBoxColumn80.ReadOnly = True
        GridViewTextBoxColumn80.Width = 148
        GridViewCheckBoxColumn10.AllowGroup = False
        GridViewCheckBoxColumn10.FieldName = "ignoreTask"
        GridViewCheckBoxColumn10.HeaderText = "Ignore Task"
        GridViewCheckBoxColumn10.Name = "ignoreTask"
        GridViewCheckBoxColumn10.Width = 64
        GridViewTextBoxColumn81.FieldName = "TaskName"
        GridViewTextBoxColumn81.HeaderText = "Task "
        GridViewTextBoxColumn81.Name = "TaskName"
        GridViewTextBoxColumn81.ReadOnly = True
        GridViewTextBoxColumn81.Width = 161
        GridViewDateTimeColumn27.CustomFormat = "MM/dd/yyyy"
        GridViewDateTimeColumn27.FieldName = "startDate"
        GridViewDateTimeColumn27.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        GridViewDateTimeColumn27.FormatString = "{0:MM/dd/yyyy}"
        GridViewDateTimeColumn27.HeaderText = "Start Date"
        GridViewDateTimeColumn27.Name = "startDate"
        GridViewDateTimeColumn27.ReadOnly = True
        GridViewDateTimeColumn27.Width = 66
        GridViewDateTimeColumn28.CustomFormat = "MM/dd/yyyy"
        GridViewDateTimeColumn28.FieldName = "needByDate"
        GridViewDateTimeColumn28.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        GridViewDateTimeColumn28.FormatString = "{0:MM/dd/yyyy}"
        GridViewDateTimeColumn28.HeaderText = "NeedBy Date "
        GridViewDateTimeColumn28.Name = "needByDate"
        GridViewDateTimeColumn28.ReadOnly = True
        GridViewDateTimeColumn28.Width = 75
        GridViewDateTimeColumn29.CustomFormat = "MM/dd/yyyy"
        GridViewDateTimeColumn29.FieldName = "completionDate"
        GridViewDateTimeColumn29.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        GridViewDateTimeColumn29.FormatString = "{0:MM/dd/yyyy}"
        GridViewDateTimeColumn29.HeaderText = "Completion Date"
        GridViewDateTimeColumn29.Name = "completionDate"
        GridViewDateTimeColumn29.ReadOnly = True
        GridViewDateTimeColumn29.Width = 94
        GridViewCommandColumn10.HeaderText = ""
        GridViewCommandColumn10.Image = CType(resources.GetObject("GridViewCommandColumn9.Image"), System.Drawing.Image)
        GridViewCommandColumn10.Name = "Start"
        GridViewCommandColumn10.Width = 68
        GridViewCommandColumn11.HeaderText = ""
        GridViewCommandColumn11.Image = CType(resources.GetObject("GridViewCommandColumn10.Image"), System.Drawing.Image)
        GridViewCommandColumn11.Name = "Complete"
        GridViewCommandColumn11.Width = 68
        Me.uxMyAssignedFiles.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewTextBoxColumn78, GridViewTextBoxColumn79, GridViewDateTimeColumn26, GridViewTextBoxColumn80, GridViewCheckBoxColumn10, GridViewTextBoxColumn81, GridViewDateTimeColumn27, GridViewDateTimeColumn28, GridViewDateTimeColumn29, GridViewCommandColumn10, GridViewCommandColumn11})
        Me.uxMyAssignedFiles.MasterTemplate.ViewDefinition = TableViewDefinition20
        Me.uxMyAssignedFiles.Name = "uxMyAssignedFiles"
        Me.uxMyAssignedFiles.Size = New System.Drawing.Size(1060, 496)
        Me.uxMyAssignedFiles.TabIndex = 26
        '
        'uxMyAssignedTasks
        '
        Me.uxMyAssignedTasks.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uxMyAssignedTasks.Location = New System.Drawing.Point(0, 98)
        '
        'uxMyAssignedTasks.MasterTemplate
        '
        Me.uxMyAssignedTasks.MasterTemplate.AllowAddNewRow = False
        Me.uxMyAssignedTasks.MasterTemplate.AllowDeleteRow = False
        Me.uxMyAssignedTasks.MasterTemplate.AutoExpandGroups = True
        GridViewTextBoxColumn82.AllowFiltering = False
        GridViewTextBoxColumn82.FieldName = "Grouping"
        GridViewTextBoxColumn82.HeaderText = ""
        GridViewTextBoxColumn82.Name = "Grouping"
        GridViewTextBoxColumn82.ReadOnly = True
        GridViewCheckBoxColumn11.AllowFiltering = False
        GridViewCheckBoxColumn11.FieldName = "ignoreTask"
        GridViewCheckBoxColumn11.HeaderText = "Ignore Task"
        GridViewCheckBoxColumn11.Name = "ignoreTask"
        GridViewCheckBoxColumn11.Width = 70
        GridViewTextBoxColumn83.FieldName = "fileNo"
        GridViewTextBoxColumn83.HeaderText = "File Number"
        GridViewTextBoxColumn83.Name = "fileNo"
        GridViewTextBoxColumn83.ReadOnly = True
        GridViewTextBoxColumn83.Width = 90
        GridViewTextBoxColumn84.FieldName = "TaskName"
        GridViewTextBoxColumn84.HeaderText = "Task"
        GridViewTextBoxColumn84.Name = "TaskName"
        GridViewTextBoxColumn84.ReadOnly = True
        GridViewTextBoxColumn84.Width = 200
        GridViewTextBoxColumn85.AllowFiltering = False
        GridViewTextBoxColumn85.FieldName = "startDate"
        GridViewTextBoxColumn85.FormatString = "{0:MM/dd/yyyy}"
        GridViewTextBoxColumn85.HeaderText = "Start Date"
        GridViewTextBoxColumn85.Name = "startDate"
        GridViewTextBoxColumn85.ReadOnly = True
        GridViewTextBoxColumn85.Width = 70
        GridViewTextBoxColumn86.FieldName = "needByDate"
        GridViewTextBoxColumn86.FormatString = "{0:MM/dd/yyyy}"
        GridViewTextBoxColumn86.HeaderText = "NeedBy Date"
        GridViewTextBoxColumn86.Name = "needByDate"
        GridViewTextBoxColumn86.ReadOnly = True
        GridViewTextBoxColumn86.Width = 90
        GridViewCommandColumn12.FieldName = "Start"
        GridViewCommandColumn12.HeaderText = ""
        GridViewCommandColumn12.Image = CType(resources.GetObject("GridViewCommandColumn11.Image"), System.Drawing.Image)
        GridViewCommandColumn12.Name = "Start"
        GridViewCommandColumn12.Width = 100
        GridViewCommandColumn13.DefaultText = "Complete"
        GridViewCommandColumn13.FieldName = "Complete"
        GridViewCommandColumn13.HeaderText = ""
        GridViewCommandColumn13.Image = CType(resources.GetObject("GridViewCommandColumn12.Image"), System.Drawing.Image)
        GridViewCommandColumn13.Name = "Complete"
        GridViewCommandColumn13.Width = 100
        GridViewTextBoxColumn87.FieldName = "AssignedUser"
        GridViewTextBoxColumn87.HeaderText = "Assigned To"
        GridViewTextBoxColumn87.IsVisible = False
        GridViewTextBoxColumn87.Name = "AssignedUser"
        GridViewTextBoxColumn87.Width = 150
        GridViewTextBoxColumn88.FieldName = "CreatedBy"
        GridViewTextBoxColumn88.HeaderText = "Created By"
        GridViewTextBoxColumn88.Name = "CreatedBy"
        GridViewTextBoxColumn88.ReadOnly = True
        GridViewTextBoxColumn88.Width = 150
        Me.uxMyAssignedTasks.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewTextBoxColumn82, GridViewCheckBoxColumn11, GridViewTextBoxColumn83, GridViewTextBoxColumn84, GridViewTextBoxColumn85, GridViewTextBoxColumn86, GridViewCommandColumn12, GridViewCommandColumn13, GridViewTextBoxColumn87, GridViewTextBoxColumn88})
        Me.uxMyAssignedTasks.MasterTemplate.EnableFiltering = True
        Me.uxMyAssignedTasks.MasterTemplate.ShowFilteringRow = False
        Me.uxMyAssignedTasks.MasterTemplate.ShowHeaderCellButtons = True
        Me.uxMyAssignedTasks.MasterTemplate.ViewDefinition = TableViewDefinition21
        Me.uxMyAssignedTasks.Name = "uxMyAssignedTasks"
        Me.uxMyAssignedTasks.ShowGroupPanel = False
        Me.uxMyAssignedTasks.ShowHeaderCellButtons = True
        Me.uxMyAssignedTasks.Size = New System.Drawing.Size(1060, 496)
        Me.uxMyAssignedTasks.TabIndex = 36
        '
        'RadGroupBox2
        '
        Me.RadGroupBox2.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RadGroupBox2.Controls.Add(Me.btnExport)
        Me.RadGroupBox2.Controls.Add(Me.uxAddTask)
        Me.RadGroupBox2.Controls.Add(Me.uxAllTasks)
        Me.RadGroupBox2.Controls.Add(Me.uxReassignFiles)
        Me.RadGroupBox2.Controls.Add(Me.uxMyCompletedFiles)
        Me.RadGroupBox2.Controls.Add(Me.uxTasksCreatedbyme)
        Me.RadGroupBox2.Controls.Add(Me.uxByFile)
        Me.RadGroupBox2.Controls.Add(Me.popUpAddTask)
        Me.RadGroupBox2.Controls.Add(Me.RadLabel23)
        Me.RadGroupBox2.Controls.Add(Me.uxByTask)
        Me.RadGroupBox2.Controls.Add(Me.btnRefreshMyAssignedTasks)
        Me.RadGroupBox2.Dock = System.Windows.Forms.DockStyle.Top
        Me.RadGroupBox2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadGroupBox2.HeaderText = ""
        Me.RadGroupBox2.Location = New System.Drawing.Point(0, 0)
        Me.RadGroupBox2.Name = "RadGroupBox2"
        Me.RadGroupBox2.Size = New System.Drawing.Size(1060, 98)
        Me.RadGroupBox2.TabIndex = 4
        '
        'btnExport
        '
        Me.btnExport.Font = New System.Drawing.Font("Segoe UI", 9.25!)
        Me.btnExport.Location = New System.Drawing.Point(618, 18)
        Me.btnExport.Name = "btnExport"
        Me.btnExport.Size = New System.Drawing.Size(110, 24)
        Me.btnExport.TabIndex = 41
        Me.btnExport.Text = "Export to Excel"
        '
        'uxAddTask
        '
        Me.uxAddTask.AssociatedControl = Me.popUpAddTask
        Me.uxAddTask.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxAddTask.ForeColor = System.Drawing.Color.White
        Me.uxAddTask.Location = New System.Drawing.Point(360, 18)
        Me.uxAddTask.Name = "uxAddTask"
        Me.uxAddTask.ShowTextBox = False
        Me.uxAddTask.Size = New System.Drawing.Size(125, 23)
        Me.uxAddTask.TabIndex = 36
        Me.uxAddTask.Text = "Add New Task"
        '
        'popUpAddTask
        '
        Me.popUpAddTask.Location = New System.Drawing.Point(935, 18)
        Me.popUpAddTask.Name = "popUpAddTask"
        '
        'popUpAddTask.PanelContainer
        '
        Me.popUpAddTask.PanelContainer.Controls.Add(Me.btnAddOtherTask)
        Me.popUpAddTask.PanelContainer.Controls.Add(Me.RadLabel25)
        Me.popUpAddTask.PanelContainer.Controls.Add(Me.RadLabel26)
        Me.popUpAddTask.PanelContainer.Controls.Add(Me.RadLabel27)
        Me.popUpAddTask.PanelContainer.Controls.Add(Me.txtFileNumOtherTask)
        Me.popUpAddTask.PanelContainer.Controls.Add(Me.txtTaskDescOthertask)
        Me.popUpAddTask.PanelContainer.Controls.Add(Me.uxAssignedToOtherTask)
        Me.popUpAddTask.PanelContainer.Controls.Add(Me.uxONeedBy)
        Me.popUpAddTask.PanelContainer.Controls.Add(Me.RadLabel24)
        Me.popUpAddTask.PanelContainer.Size = New System.Drawing.Size(369, 158)
        Me.popUpAddTask.Size = New System.Drawing.Size(371, 160)
        Me.popUpAddTask.TabIndex = 1
        '
        'btnAddOtherTask
        '
        Me.btnAddOtherTask.Location = New System.Drawing.Point(214, 124)
        Me.btnAddOtherTask.Name = "btnAddOtherTask"
        Me.btnAddOtherTask.Size = New System.Drawing.Size(72, 24)
        Me.btnAddOtherTask.TabIndex = 8
        Me.btnAddOtherTask.Text = "Add Task"
        '
        'RadLabel25
        '
        Me.RadLabel25.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadLabel25.Location = New System.Drawing.Point(22, 35)
        Me.RadLabel25.Name = "RadLabel25"
        Me.RadLabel25.Size = New System.Drawing.Size(59, 21)
        Me.RadLabel25.TabIndex = 2
        Me.RadLabel25.Text = "Need By:"
        '
        'RadLabel26
        '
        Me.RadLabel26.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadLabel26.Location = New System.Drawing.Point(13, 62)
        Me.RadLabel26.Name = "RadLabel26"
        Me.RadLabel26.Size = New System.Drawing.Size(67, 21)
        Me.RadLabel26.TabIndex = 3
        Me.RadLabel26.Text = "Assign To:"
        '
        'RadLabel27
        '
        Me.RadLabel27.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadLabel27.Location = New System.Drawing.Point(0, 92)
        Me.RadLabel27.Name = "RadLabel27"
        Me.RadLabel27.Size = New System.Drawing.Size(82, 21)
        Me.RadLabel27.TabIndex = 4
        Me.RadLabel27.Text = "File Number:"
        '
        'txtFileNumOtherTask
        '
        Me.txtFileNumOtherTask.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtFileNumOtherTask.Location = New System.Drawing.Point(81, 92)
        Me.txtFileNumOtherTask.Name = "txtFileNumOtherTask"
        Me.txtFileNumOtherTask.Size = New System.Drawing.Size(77, 23)
        Me.txtFileNumOtherTask.TabIndex = 7
        '
        'txtTaskDescOthertask
        '
        Me.txtTaskDescOthertask.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtTaskDescOthertask.Location = New System.Drawing.Point(79, 7)
        Me.txtTaskDescOthertask.Name = "txtTaskDescOthertask"
        Me.txtTaskDescOthertask.Size = New System.Drawing.Size(287, 23)
        Me.txtTaskDescOthertask.TabIndex = 1
        '
        'uxAssignedToOtherTask
        '
        Me.uxAssignedToOtherTask.DropDownAnimationEnabled = True
        Me.uxAssignedToOtherTask.Location = New System.Drawing.Point(81, 65)
        Me.uxAssignedToOtherTask.Name = "uxAssignedToOtherTask"
        Me.uxAssignedToOtherTask.Size = New System.Drawing.Size(205, 20)
        Me.uxAssignedToOtherTask.TabIndex = 6
        '
        'uxONeedBy
        '
        Me.uxONeedBy.CustomFormat = "MM/dd/yyyy"
        Me.uxONeedBy.Font = New System.Drawing.Font("Segoe UI", 9.25!)
        Me.uxONeedBy.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.uxONeedBy.Location = New System.Drawing.Point(81, 37)
        Me.uxONeedBy.Name = "uxONeedBy"
        Me.uxONeedBy.Size = New System.Drawing.Size(164, 22)
        Me.uxONeedBy.TabIndex = 5
        Me.uxONeedBy.TabStop = False
        Me.uxONeedBy.Text = "10/02/2023"
        Me.uxONeedBy.Value = New Date(2023, 10, 2, 15, 47, 32, 557)
        '
        'RadLabel24
        '
        Me.RadLabel24.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadLabel24.Location = New System.Drawing.Point(17, 4)
        Me.RadLabel24.Name = "RadLabel24"
        Me.RadLabel24.Size = New System.Drawing.Size(61, 23)
        Me.RadLabel24.TabIndex = 0
        Me.RadLabel24.Text = "Task:"
        '
        'RadLabel23
        '
        Me.RadLabel23.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadLabel23.Location = New System.Drawing.Point(708, -8)
        Me.RadLabel23.Name = "RadLabel23"
        Me.RadLabel23.Size = New System.Drawing.Size(0, 21)
        Me.RadLabel23.TabIndex = 40
        Me.RadLabel23.Text = Nothing
    End Sub

End Class
