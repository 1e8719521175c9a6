<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CATICTitleSearch
    Inherits Telerik.WinControls.UI.RadForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim GridViewTextBoxColumn1 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn2 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewDateTimeColumn1 As Telerik.WinControls.UI.GridViewDateTimeColumn = New Telerik.WinControls.UI.GridViewDateTimeColumn()
        Dim GridViewTextBoxColumn3 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewCommandColumn1 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim GridViewTextBoxColumn4 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn5 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewCommandColumn2 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim GridViewCommandColumn4 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim GridViewCommandColumn6 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim GridViewCommandColumn8 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim GridViewCommandColumn10 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim GridViewCommandColumn12 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim TableViewDefinition1 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim GridViewCheckBoxColumn1 As Telerik.WinControls.UI.GridViewCheckBoxColumn = New Telerik.WinControls.UI.GridViewCheckBoxColumn()
        Dim GridViewTextBoxColumn6 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn7 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn8 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim TableViewDefinition2 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.uxInstructionsTextBox = New Telerik.WinControls.UI.RadTextBox()
        Me.uxNeedByDatePicker = New Telerik.WinControls.UI.RadDateTimePicker()
        Me.uxNeedByDateLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxInstructionsLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxRefreshOrders = New Telerik.WinControls.UI.RadButton()
        Me.btnCredentials = New Telerik.WinControls.UI.RadButton()
        Me.ucSubmitTitleSearch = New Telerik.WinControls.UI.RadButton()
        Me.uxVideos = New Telerik.WinControls.UI.RadButtonElement()
        Me.CommandBarSeparator2 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.uxClassicImport = New Telerik.WinControls.UI.RadButtonElement()
        Me.RadLabelElement1 = New Telerik.WinControls.UI.RadLabelElement()
        Me.uxPartnerLogin = New Telerik.WinControls.UI.RadLabelElement()
        Me.uxPartnerLoginLabel = New Telerik.WinControls.UI.RadLabelElement()
        Me.uxPartnerLoginSep = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.uxDocsInCloud = New Telerik.WinControls.UI.RadLabelElement()
        Me.uxDocsInCloudLabel = New Telerik.WinControls.UI.RadLabelElement()
        Me.CommandBarSeparator1 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.uxUser = New Telerik.WinControls.UI.RadLabelElement()
        Me.uxUserLabel = New Telerik.WinControls.UI.RadLabelElement()
        Me.RadStatusStrip1 = New Telerik.WinControls.UI.RadStatusStrip()
        Me.DotsRingWaitingBarIndicatorElement3 = New Telerik.WinControls.UI.DotsRingWaitingBarIndicatorElement()
        Me.uxFilesWaitingBar = New Telerik.WinControls.UI.RadWaitingBar()
        Me.uxTitleSearchDocumentsGroupBox = New Telerik.WinControls.UI.RadGroupBox()
        Me.uxTitleSearchDocumentsGridView = New Telerik.WinControls.UI.RadGridView()
        Me.uxPropertyType = New Telerik.WinControls.UI.RadDropDownList()
        Me.RadLabel2 = New Telerik.WinControls.UI.RadLabel()
        Me.uxTransactionType = New Telerik.WinControls.UI.RadDropDownList()
        Me.RadLabel3 = New Telerik.WinControls.UI.RadLabel()
        Me.uxMunicipalType = New Telerik.WinControls.UI.RadDropDownList()
        Me.RadLabel4 = New Telerik.WinControls.UI.RadLabel()
        Me.uxUploadDocumentsButton = New Telerik.WinControls.UI.RadButton()
        Me.uxAttachDocumentsLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxAttachDocumentsGridView = New Telerik.WinControls.UI.RadGridView()
        Me.uxClosingDate = New Telerik.WinControls.UI.RadDateTimePicker()
        Me.RadLabel5 = New Telerik.WinControls.UI.RadLabel()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.uxRequestType = New Telerik.WinControls.UI.RadDropDownList()
        Me.RadLabel6 = New Telerik.WinControls.UI.RadLabel()
        Me.uxTown = New Telerik.WinControls.UI.RadDropDownList()
        Me.RadLabel8 = New Telerik.WinControls.UI.RadLabel()
        Me.eulaMessage = New Telerik.WinControls.UI.RadPopupContainer()
        Me.WebBrowser1 = New System.Windows.Forms.WebBrowser()
        Me.e = New Telerik.WinControls.UI.RadPanel()
        Me.btnAcceptEULA = New Telerik.WinControls.UI.RadButton()
        Me.uxInitializeWaitingBar = New Telerik.WinControls.UI.RadWaitingBar()
        Me.DotsRingWaitingBarIndicatorElement1 = New Telerik.WinControls.UI.DotsRingWaitingBarIndicatorElement()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxInstructionsTextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxNeedByDatePicker, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxNeedByDateLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxInstructionsLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxRefreshOrders, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnCredentials, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ucSubmitTitleSearch, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadStatusStrip1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxFilesWaitingBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxTitleSearchDocumentsGroupBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxTitleSearchDocumentsGroupBox.SuspendLayout()
        CType(Me.uxTitleSearchDocumentsGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxTitleSearchDocumentsGridView.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxPropertyType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxTransactionType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxMunicipalType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxUploadDocumentsButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxAttachDocumentsLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxAttachDocumentsGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxAttachDocumentsGridView.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxClosingDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxRequestType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxTown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.eulaMessage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.eulaMessage.PanelContainer.SuspendLayout()
        Me.eulaMessage.SuspendLayout()
        CType(Me.e, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.e.SuspendLayout()
        CType(Me.btnAcceptEULA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxInitializeWaitingBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(1, 1)
        Me.PictureBox1.Margin = New System.Windows.Forms.Padding(1)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(267, 195)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 86
        Me.PictureBox1.TabStop = False
        '
        'uxInstructionsTextBox
        '
        Me.uxInstructionsTextBox.AcceptsReturn = True
        Me.uxInstructionsTextBox.AutoSize = False
        Me.uxInstructionsTextBox.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxInstructionsTextBox.Location = New System.Drawing.Point(509, 128)
        Me.uxInstructionsTextBox.Margin = New System.Windows.Forms.Padding(1)
        Me.uxInstructionsTextBox.Multiline = True
        Me.uxInstructionsTextBox.Name = "uxInstructionsTextBox"
        Me.uxInstructionsTextBox.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.uxInstructionsTextBox.Size = New System.Drawing.Size(208, 65)
        Me.uxInstructionsTextBox.TabIndex = 80
        '
        'uxNeedByDatePicker
        '
        Me.uxNeedByDatePicker.CustomFormat = "MM/dd/yyyy"
        Me.uxNeedByDatePicker.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxNeedByDatePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.uxNeedByDatePicker.Location = New System.Drawing.Point(278, 174)
        Me.uxNeedByDatePicker.Margin = New System.Windows.Forms.Padding(4)
        Me.uxNeedByDatePicker.Name = "uxNeedByDatePicker"
        Me.uxNeedByDatePicker.Size = New System.Drawing.Size(122, 23)
        Me.uxNeedByDatePicker.TabIndex = 79
        Me.uxNeedByDatePicker.TabStop = False
        Me.uxNeedByDatePicker.Value = New Date(CType(0, Long))
        '
        'uxNeedByDateLabel
        '
        Me.uxNeedByDateLabel.AutoSize = False
        Me.uxNeedByDateLabel.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxNeedByDateLabel.Location = New System.Drawing.Point(278, 153)
        Me.uxNeedByDateLabel.Margin = New System.Windows.Forms.Padding(1)
        Me.uxNeedByDateLabel.Name = "uxNeedByDateLabel"
        Me.uxNeedByDateLabel.Size = New System.Drawing.Size(126, 22)
        Me.uxNeedByDateLabel.TabIndex = 88
        Me.uxNeedByDateLabel.Text = "Need By: (by 7 PM)"
        '
        'uxInstructionsLabel
        '
        Me.uxInstructionsLabel.AutoSize = False
        Me.uxInstructionsLabel.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxInstructionsLabel.Location = New System.Drawing.Point(509, 105)
        Me.uxInstructionsLabel.Margin = New System.Windows.Forms.Padding(1)
        Me.uxInstructionsLabel.Name = "uxInstructionsLabel"
        Me.uxInstructionsLabel.Size = New System.Drawing.Size(198, 23)
        Me.uxInstructionsLabel.TabIndex = 87
        Me.uxInstructionsLabel.Text = "Remarks / Special Requests:"
        Me.uxInstructionsLabel.TextWrap = False
        '
        'uxRefreshOrders
        '
        Me.uxRefreshOrders.AutoSize = True
        Me.uxRefreshOrders.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxRefreshOrders.Image = Global.welteTix.My.Resources.Resources.Refresh32
        Me.uxRefreshOrders.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.uxRefreshOrders.Location = New System.Drawing.Point(745, 221)
        Me.uxRefreshOrders.Margin = New System.Windows.Forms.Padding(1)
        Me.uxRefreshOrders.Name = "uxRefreshOrders"
        Me.uxRefreshOrders.Size = New System.Drawing.Size(34, 34)
        Me.uxRefreshOrders.TabIndex = 82
        Me.uxRefreshOrders.TabStop = False
        CType(Me.uxRefreshOrders.GetChildAt(0), Telerik.WinControls.UI.RadButtonElement).Image = Global.welteTix.My.Resources.Resources.Refresh32
        CType(Me.uxRefreshOrders.GetChildAt(0), Telerik.WinControls.UI.RadButtonElement).ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        CType(Me.uxRefreshOrders.GetChildAt(0).GetChildAt(0), Telerik.WinControls.Primitives.FillPrimitive).Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        '
        'btnCredentials
        '
        Me.btnCredentials.AutoSize = True
        Me.btnCredentials.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnCredentials.DisplayStyle = Telerik.WinControls.DisplayStyle.Image
        Me.btnCredentials.Image = Global.welteTix.My.Resources.Resources.credentials32
        Me.btnCredentials.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnCredentials.Location = New System.Drawing.Point(708, 221)
        Me.btnCredentials.Name = "btnCredentials"
        Me.btnCredentials.Size = New System.Drawing.Size(34, 34)
        Me.btnCredentials.TabIndex = 83
        Me.btnCredentials.TabStop = False
        CType(Me.btnCredentials.GetChildAt(0), Telerik.WinControls.UI.RadButtonElement).Image = Global.welteTix.My.Resources.Resources.credentials32
        CType(Me.btnCredentials.GetChildAt(0), Telerik.WinControls.UI.RadButtonElement).ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        CType(Me.btnCredentials.GetChildAt(0), Telerik.WinControls.UI.RadButtonElement).DisplayStyle = Telerik.WinControls.DisplayStyle.Image
        CType(Me.btnCredentials.GetChildAt(0).GetChildAt(0), Telerik.WinControls.Primitives.FillPrimitive).Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        '
        'ucSubmitTitleSearch
        '
        Me.ucSubmitTitleSearch.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.ucSubmitTitleSearch.Location = New System.Drawing.Point(782, 221)
        Me.ucSubmitTitleSearch.Margin = New System.Windows.Forms.Padding(1)
        Me.ucSubmitTitleSearch.Name = "ucSubmitTitleSearch"
        Me.ucSubmitTitleSearch.Size = New System.Drawing.Size(140, 34)
        Me.ucSubmitTitleSearch.TabIndex = 81
        Me.ucSubmitTitleSearch.Text = "Submit Title Search"
        '
        'uxVideos
        '
        Me.uxVideos.Name = "uxVideos"
        Me.RadStatusStrip1.SetSpring(Me.uxVideos, False)
        Me.uxVideos.Text = "View Tutorial"
        Me.uxVideos.UseCompatibleTextRendering = False
        '
        'CommandBarSeparator2
        '
        Me.CommandBarSeparator2.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.CommandBarSeparator2.Name = "CommandBarSeparator2"
        Me.RadStatusStrip1.SetSpring(Me.CommandBarSeparator2, False)
        Me.CommandBarSeparator2.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.CommandBarSeparator2.UseCompatibleTextRendering = False
        Me.CommandBarSeparator2.VisibleInOverflowMenu = False
        '
        'uxClassicImport
        '
        Me.uxClassicImport.Alignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.uxClassicImport.Name = "uxClassicImport"
        Me.RadStatusStrip1.SetSpring(Me.uxClassicImport, False)
        Me.uxClassicImport.Text = "Classic Import"
        Me.uxClassicImport.UseCompatibleTextRendering = False
        '
        'RadLabelElement1
        '
        Me.RadLabelElement1.Name = "RadLabelElement1"
        Me.RadStatusStrip1.SetSpring(Me.RadLabelElement1, True)
        Me.RadLabelElement1.Text = String.Empty
        Me.RadLabelElement1.TextWrap = True
        Me.RadLabelElement1.UseCompatibleTextRendering = False
        '
        'uxPartnerLogin
        '
        Me.uxPartnerLogin.Name = "uxPartnerLogin"
        Me.RadStatusStrip1.SetSpring(Me.uxPartnerLogin, False)
        Me.uxPartnerLogin.Text = "uxPartnerLogin"
        Me.uxPartnerLogin.TextWrap = True
        Me.uxPartnerLogin.UseCompatibleTextRendering = False
        '
        'uxPartnerLoginLabel
        '
        Me.uxPartnerLoginLabel.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxPartnerLoginLabel.Name = "uxPartnerLoginLabel"
        Me.RadStatusStrip1.SetSpring(Me.uxPartnerLoginLabel, False)
        Me.uxPartnerLoginLabel.Text = "Login:"
        Me.uxPartnerLoginLabel.TextWrap = True
        Me.uxPartnerLoginLabel.UseCompatibleTextRendering = False
        '
        'uxPartnerLoginSep
        '
        Me.uxPartnerLoginSep.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.uxPartnerLoginSep.Name = "uxPartnerLoginSep"
        Me.RadStatusStrip1.SetSpring(Me.uxPartnerLoginSep, False)
        Me.uxPartnerLoginSep.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.uxPartnerLoginSep.UseCompatibleTextRendering = False
        Me.uxPartnerLoginSep.VisibleInOverflowMenu = False
        '
        'uxDocsInCloud
        '
        Me.uxDocsInCloud.Name = "uxDocsInCloud"
        Me.RadStatusStrip1.SetSpring(Me.uxDocsInCloud, False)
        Me.uxDocsInCloud.Text = "uxDocsInCloud"
        Me.uxDocsInCloud.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.uxDocsInCloud.TextWrap = True
        Me.uxDocsInCloud.UseCompatibleTextRendering = False
        '
        'uxDocsInCloudLabel
        '
        Me.uxDocsInCloudLabel.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxDocsInCloudLabel.Name = "uxDocsInCloudLabel"
        Me.RadStatusStrip1.SetSpring(Me.uxDocsInCloudLabel, False)
        Me.uxDocsInCloudLabel.Text = "Docs In Cloud:"
        Me.uxDocsInCloudLabel.TextWrap = True
        Me.uxDocsInCloudLabel.UseCompatibleTextRendering = False
        '
        'CommandBarSeparator1
        '
        Me.CommandBarSeparator1.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.CommandBarSeparator1.Name = "CommandBarSeparator1"
        Me.RadStatusStrip1.SetSpring(Me.CommandBarSeparator1, False)
        Me.CommandBarSeparator1.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.CommandBarSeparator1.UseCompatibleTextRendering = False
        Me.CommandBarSeparator1.VisibleInOverflowMenu = False
        '
        'uxUser
        '
        Me.uxUser.Name = "uxUser"
        Me.RadStatusStrip1.SetSpring(Me.uxUser, False)
        Me.uxUser.Text = "uxUser"
        Me.uxUser.TextWrap = True
        Me.uxUser.UseCompatibleTextRendering = False
        '
        'uxUserLabel
        '
        Me.uxUserLabel.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxUserLabel.Name = "uxUserLabel"
        Me.RadStatusStrip1.SetSpring(Me.uxUserLabel, False)
        Me.uxUserLabel.Text = "User:"
        Me.uxUserLabel.TextWrap = True
        Me.uxUserLabel.UseCompatibleTextRendering = False
        '
        'RadStatusStrip1
        '
        Me.RadStatusStrip1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadStatusStrip1.Items.AddRange(New Telerik.WinControls.RadItem() {Me.uxUserLabel, Me.uxUser, Me.CommandBarSeparator1, Me.uxDocsInCloudLabel, Me.uxDocsInCloud, Me.uxPartnerLoginSep, Me.uxPartnerLoginLabel, Me.uxPartnerLogin, Me.RadLabelElement1, Me.uxClassicImport, Me.CommandBarSeparator2, Me.uxVideos})
        Me.RadStatusStrip1.Location = New System.Drawing.Point(0, 531)
        Me.RadStatusStrip1.Name = "RadStatusStrip1"
        Me.RadStatusStrip1.Size = New System.Drawing.Size(1092, 29)
        Me.RadStatusStrip1.SizingGrip = False
        Me.RadStatusStrip1.TabIndex = 85
        '
        'DotsRingWaitingBarIndicatorElement3
        '
        Me.DotsRingWaitingBarIndicatorElement3.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.DotsRingWaitingBarIndicatorElement3.Name = "DotsRingWaitingBarIndicatorElement3"
        Me.DotsRingWaitingBarIndicatorElement3.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.DotsRingWaitingBarIndicatorElement3.UseCompatibleTextRendering = False
        '
        'uxFilesWaitingBar
        '
        Me.uxFilesWaitingBar.BackColor = System.Drawing.Color.White
        Me.uxFilesWaitingBar.Location = New System.Drawing.Point(365, 125)
        Me.uxFilesWaitingBar.Name = "uxFilesWaitingBar"
        Me.uxFilesWaitingBar.ShowText = True
        Me.uxFilesWaitingBar.Size = New System.Drawing.Size(51, 51)
        Me.uxFilesWaitingBar.TabIndex = 56
        Me.uxFilesWaitingBar.Visible = False
        Me.uxFilesWaitingBar.WaitingIndicators.Add(Me.DotsRingWaitingBarIndicatorElement3)
        Me.uxFilesWaitingBar.WaitingSpeed = 50
        Me.uxFilesWaitingBar.WaitingStyle = Telerik.WinControls.Enumerations.WaitingBarStyles.DotsRing
        CType(Me.uxFilesWaitingBar.GetChildAt(0), Telerik.WinControls.UI.RadWaitingBarElement).WaitingSpeed = 50
        CType(Me.uxFilesWaitingBar.GetChildAt(0).GetChildAt(0), Telerik.WinControls.UI.WaitingBarContentElement).WaitingStyle = Telerik.WinControls.Enumerations.WaitingBarStyles.DotsRing
        CType(Me.uxFilesWaitingBar.GetChildAt(0).GetChildAt(0).GetChildAt(0), Telerik.WinControls.UI.WaitingBarSeparatorElement).Dash = False
        '
        'uxTitleSearchDocumentsGroupBox
        '
        Me.uxTitleSearchDocumentsGroupBox.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.uxTitleSearchDocumentsGroupBox.Controls.Add(Me.uxFilesWaitingBar)
        Me.uxTitleSearchDocumentsGroupBox.Controls.Add(Me.uxTitleSearchDocumentsGridView)
        Me.uxTitleSearchDocumentsGroupBox.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxTitleSearchDocumentsGroupBox.HeaderText = "Title Search Orders"
        Me.uxTitleSearchDocumentsGroupBox.Location = New System.Drawing.Point(3, 262)
        Me.uxTitleSearchDocumentsGroupBox.Margin = New System.Windows.Forms.Padding(4)
        Me.uxTitleSearchDocumentsGroupBox.Name = "uxTitleSearchDocumentsGroupBox"
        Me.uxTitleSearchDocumentsGroupBox.Padding = New System.Windows.Forms.Padding(3, 22, 3, 2)
        Me.uxTitleSearchDocumentsGroupBox.Size = New System.Drawing.Size(1076, 263)
        Me.uxTitleSearchDocumentsGroupBox.TabIndex = 84
        Me.uxTitleSearchDocumentsGroupBox.Text = "Title Search Orders"
        '
        'uxTitleSearchDocumentsGridView
        '
        Me.uxTitleSearchDocumentsGridView.AutoSizeRows = True
        Me.uxTitleSearchDocumentsGridView.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxTitleSearchDocumentsGridView.Location = New System.Drawing.Point(7, 26)
        Me.uxTitleSearchDocumentsGridView.Margin = New System.Windows.Forms.Padding(4)
        '
        '
        '
        Me.uxTitleSearchDocumentsGridView.MasterTemplate.AllowAddNewRow = False
        Me.uxTitleSearchDocumentsGridView.MasterTemplate.AllowColumnChooser = False
        Me.uxTitleSearchDocumentsGridView.MasterTemplate.AllowColumnReorder = False
        Me.uxTitleSearchDocumentsGridView.MasterTemplate.AllowDeleteRow = False
        Me.uxTitleSearchDocumentsGridView.MasterTemplate.AllowDragToGroup = False
        Me.uxTitleSearchDocumentsGridView.MasterTemplate.AllowEditRow = False
        Me.uxTitleSearchDocumentsGridView.MasterTemplate.AutoGenerateColumns = False
        GridViewTextBoxColumn1.FieldName = "OrderID"
        GridViewTextBoxColumn1.HeaderText = "Order ID"
        GridViewTextBoxColumn1.Name = "OrderID"
        GridViewTextBoxColumn1.Width = 80
        GridViewTextBoxColumn2.FieldName = "OrderNumber"
        GridViewTextBoxColumn2.HeaderText = "OrderNumber"
        GridViewTextBoxColumn2.IsVisible = False
        GridViewTextBoxColumn2.Name = "OrderNumber"
        GridViewTextBoxColumn2.Width = 100
        GridViewDateTimeColumn1.FieldName = "CreateDatetime"
        GridViewDateTimeColumn1.HeaderText = "Created Date"
        GridViewDateTimeColumn1.Name = "CreateDatetime"
        GridViewDateTimeColumn1.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewDateTimeColumn1.Width = 100
        GridViewTextBoxColumn3.FieldName = "OrderStatus"
        GridViewTextBoxColumn3.HeaderText = "Package Status"
        GridViewTextBoxColumn3.Name = "OrderStatus"
        GridViewTextBoxColumn3.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewTextBoxColumn3.Width = 100
        GridViewCommandColumn1.HeaderText = String.Empty
        GridViewCommandColumn1.Image = Global.welteTix.My.Resources.Resources.DownloadIcon32
        GridViewCommandColumn1.IsVisible = False
        GridViewCommandColumn1.Name = "View"
        GridViewCommandColumn1.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewCommandColumn1.Width = 40
        GridViewTextBoxColumn4.FieldName = "DocumentName"
        GridViewTextBoxColumn4.HeaderText = "Document Name"
        GridViewTextBoxColumn4.IsVisible = False
        GridViewTextBoxColumn4.Name = "DocumentName"
        GridViewTextBoxColumn5.FieldName = "DocumentId"
        GridViewTextBoxColumn5.HeaderText = "Document Id"
        GridViewTextBoxColumn5.IsVisible = False
        GridViewTextBoxColumn5.Name = "DocumentId"
        GridViewCommandColumn2.DefaultText = "Refresh"
        GridViewCommandColumn2.HeaderText = String.Empty
        GridViewCommandColumn2.Name = "Refresh"
        GridViewCommandColumn2.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewCommandColumn2.UseDefaultText = True
        GridViewCommandColumn2.Width = 85
        GridViewCommandColumn4.DefaultText = "Add Notes/Docs"
        GridViewCommandColumn4.FieldName = "NotesDocs"
        GridViewCommandColumn4.HeaderText = String.Empty
        GridViewCommandColumn4.IsVisible = False
        GridViewCommandColumn4.Name = "NotesDocs"
        GridViewCommandColumn4.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewCommandColumn4.UseDefaultText = True
        GridViewCommandColumn4.Width = 120
        GridViewCommandColumn6.DefaultText = "Notes History"
        GridViewCommandColumn6.HeaderText = String.Empty
        GridViewCommandColumn6.IsVisible = False
        GridViewCommandColumn6.Name = "NotesHistory"
        GridViewCommandColumn6.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewCommandColumn6.UseDefaultText = True
        GridViewCommandColumn6.Width = 100
        GridViewCommandColumn8.DefaultText = "Cancel"
        GridViewCommandColumn8.HeaderText = String.Empty
        GridViewCommandColumn8.IsVisible = False
        GridViewCommandColumn8.Name = "Cancel"
        GridViewCommandColumn8.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewCommandColumn8.UseDefaultText = True
        GridViewCommandColumn8.Width = 60
        GridViewCommandColumn10.DefaultText = "Update"
        GridViewCommandColumn10.HeaderText = String.Empty
        GridViewCommandColumn10.IsVisible = False
        GridViewCommandColumn10.Name = "Update"
        GridViewCommandColumn10.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewCommandColumn10.UseDefaultText = True
        GridViewCommandColumn10.VisibleInColumnChooser = False
        GridViewCommandColumn10.Width = 60
        GridViewCommandColumn12.FieldName = "XML"
        GridViewCommandColumn12.HeaderText = String.Empty
        GridViewCommandColumn12.Image = Global.welteTix.My.Resources.Resources.xml
        GridViewCommandColumn12.Name = "XML"
        Me.uxTitleSearchDocumentsGridView.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewTextBoxColumn1, GridViewTextBoxColumn2, GridViewDateTimeColumn1, GridViewTextBoxColumn3, GridViewCommandColumn1, GridViewTextBoxColumn4, GridViewTextBoxColumn5, GridViewCommandColumn2, GridViewCommandColumn4, GridViewCommandColumn6, GridViewCommandColumn8, GridViewCommandColumn10, GridViewCommandColumn12})
        Me.uxTitleSearchDocumentsGridView.MasterTemplate.ShowRowHeaderColumn = False
        Me.uxTitleSearchDocumentsGridView.MasterTemplate.ViewDefinition = TableViewDefinition1
        Me.uxTitleSearchDocumentsGridView.Name = "uxTitleSearchDocumentsGridView"
        Me.uxTitleSearchDocumentsGridView.ReadOnly = True
        Me.uxTitleSearchDocumentsGridView.ShowGroupPanel = False
        Me.uxTitleSearchDocumentsGridView.ShowGroupPanelScrollbars = False
        Me.uxTitleSearchDocumentsGridView.Size = New System.Drawing.Size(1069, 231)
        Me.uxTitleSearchDocumentsGridView.TabIndex = 7
        '
        'uxPropertyType
        '
        Me.uxPropertyType.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxPropertyType.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxPropertyType.Location = New System.Drawing.Point(509, 30)
        Me.uxPropertyType.Name = "uxPropertyType"
        Me.uxPropertyType.Size = New System.Drawing.Size(208, 23)
        Me.uxPropertyType.TabIndex = 90
        CType(Me.uxPropertyType.GetChildAt(0), Telerik.WinControls.UI.RadDropDownListElement).DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        CType(Me.uxPropertyType.GetChildAt(0), Telerik.WinControls.UI.RadDropDownListElement).Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        '
        'RadLabel2
        '
        Me.RadLabel2.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel2.Location = New System.Drawing.Point(509, 9)
        Me.RadLabel2.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel2.Name = "RadLabel2"
        Me.RadLabel2.Size = New System.Drawing.Size(95, 21)
        Me.RadLabel2.TabIndex = 91
        Me.RadLabel2.Text = "Property Type:"
        '
        'uxTransactionType
        '
        Me.uxTransactionType.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxTransactionType.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxTransactionType.Location = New System.Drawing.Point(278, 83)
        Me.uxTransactionType.Name = "uxTransactionType"
        Me.uxTransactionType.Size = New System.Drawing.Size(221, 23)
        Me.uxTransactionType.TabIndex = 92
        CType(Me.uxTransactionType.GetChildAt(0), Telerik.WinControls.UI.RadDropDownListElement).DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        CType(Me.uxTransactionType.GetChildAt(0), Telerik.WinControls.UI.RadDropDownListElement).Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        '
        'RadLabel3
        '
        Me.RadLabel3.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel3.Location = New System.Drawing.Point(278, 62)
        Me.RadLabel3.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel3.Name = "RadLabel3"
        Me.RadLabel3.Size = New System.Drawing.Size(112, 21)
        Me.RadLabel3.TabIndex = 93
        Me.RadLabel3.Text = "Transaction Type:"
        '
        'uxMunicipalType
        '
        Me.uxMunicipalType.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxMunicipalType.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxMunicipalType.Location = New System.Drawing.Point(278, 126)
        Me.uxMunicipalType.Name = "uxMunicipalType"
        Me.uxMunicipalType.Size = New System.Drawing.Size(198, 23)
        Me.uxMunicipalType.TabIndex = 94
        CType(Me.uxMunicipalType.GetChildAt(0), Telerik.WinControls.UI.RadDropDownListElement).DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        CType(Me.uxMunicipalType.GetChildAt(0), Telerik.WinControls.UI.RadDropDownListElement).Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        '
        'RadLabel4
        '
        Me.RadLabel4.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel4.Location = New System.Drawing.Point(278, 105)
        Me.RadLabel4.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel4.Name = "RadLabel4"
        Me.RadLabel4.Size = New System.Drawing.Size(102, 21)
        Me.RadLabel4.TabIndex = 95
        Me.RadLabel4.Text = "Municipal Type:"
        '
        'uxUploadDocumentsButton
        '
        Me.uxUploadDocumentsButton.AutoSize = True
        Me.uxUploadDocumentsButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.uxUploadDocumentsButton.Image = Global.welteTix.My.Resources.Resources.attachment_icon
        Me.uxUploadDocumentsButton.Location = New System.Drawing.Point(1053, 31)
        Me.uxUploadDocumentsButton.Margin = New System.Windows.Forms.Padding(1)
        Me.uxUploadDocumentsButton.Name = "uxUploadDocumentsButton"
        Me.uxUploadDocumentsButton.Size = New System.Drawing.Size(34, 34)
        Me.uxUploadDocumentsButton.TabIndex = 97
        Me.uxUploadDocumentsButton.TabStop = False
        '
        'uxAttachDocumentsLabel
        '
        Me.uxAttachDocumentsLabel.AutoSize = False
        Me.uxAttachDocumentsLabel.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxAttachDocumentsLabel.Location = New System.Drawing.Point(773, 10)
        Me.uxAttachDocumentsLabel.Margin = New System.Windows.Forms.Padding(1)
        Me.uxAttachDocumentsLabel.Name = "uxAttachDocumentsLabel"
        Me.uxAttachDocumentsLabel.Size = New System.Drawing.Size(169, 20)
        Me.uxAttachDocumentsLabel.TabIndex = 98
        Me.uxAttachDocumentsLabel.Text = "Attach Documents:"
        '
        'uxAttachDocumentsGridView
        '
        Me.uxAttachDocumentsGridView.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxAttachDocumentsGridView.Location = New System.Drawing.Point(772, 31)
        Me.uxAttachDocumentsGridView.Margin = New System.Windows.Forms.Padding(1)
        '
        '
        '
        Me.uxAttachDocumentsGridView.MasterTemplate.AllowAddNewRow = False
        Me.uxAttachDocumentsGridView.MasterTemplate.AllowColumnReorder = False
        Me.uxAttachDocumentsGridView.MasterTemplate.AllowDeleteRow = False
        Me.uxAttachDocumentsGridView.MasterTemplate.AllowRowResize = False
        GridViewCheckBoxColumn1.FieldName = "Selected"
        GridViewCheckBoxColumn1.HeaderText = String.Empty
        GridViewCheckBoxColumn1.Name = "Selected"
        GridViewCheckBoxColumn1.Width = 20
        GridViewTextBoxColumn6.FieldName = "DocName"
        GridViewTextBoxColumn6.HeaderText = "Document Name"
        GridViewTextBoxColumn6.MaxWidth = 1000
        GridViewTextBoxColumn6.Name = "DocName"
        GridViewTextBoxColumn6.ReadOnly = True
        GridViewTextBoxColumn6.Width = 1000
        GridViewTextBoxColumn7.FieldName = "Path"
        GridViewTextBoxColumn7.HeaderText = "Path"
        GridViewTextBoxColumn7.IsVisible = False
        GridViewTextBoxColumn7.Name = "Path"
        GridViewTextBoxColumn7.ReadOnly = True
        GridViewTextBoxColumn7.VisibleInColumnChooser = False
        GridViewTextBoxColumn8.FieldName = "DocumentId"
        GridViewTextBoxColumn8.HeaderText = "Document ID"
        GridViewTextBoxColumn8.IsVisible = False
        GridViewTextBoxColumn8.Name = "DocumentId"
        GridViewTextBoxColumn8.ReadOnly = True
        Me.uxAttachDocumentsGridView.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewCheckBoxColumn1, GridViewTextBoxColumn6, GridViewTextBoxColumn7, GridViewTextBoxColumn8})
        Me.uxAttachDocumentsGridView.MasterTemplate.HorizontalScrollState = Telerik.WinControls.UI.ScrollState.AlwaysShow
        Me.uxAttachDocumentsGridView.MasterTemplate.ShowColumnHeaders = False
        Me.uxAttachDocumentsGridView.MasterTemplate.ShowFilteringRow = False
        Me.uxAttachDocumentsGridView.MasterTemplate.ShowRowHeaderColumn = False
        Me.uxAttachDocumentsGridView.MasterTemplate.ViewDefinition = TableViewDefinition2
        Me.uxAttachDocumentsGridView.Name = "uxAttachDocumentsGridView"
        Me.uxAttachDocumentsGridView.ShowGroupPanel = False
        Me.uxAttachDocumentsGridView.ShowGroupPanelScrollbars = False
        Me.uxAttachDocumentsGridView.Size = New System.Drawing.Size(276, 165)
        Me.uxAttachDocumentsGridView.TabIndex = 96
        '
        'uxClosingDate
        '
        Me.uxClosingDate.CustomFormat = "MM/dd/yyyy"
        Me.uxClosingDate.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxClosingDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.uxClosingDate.Location = New System.Drawing.Point(406, 174)
        Me.uxClosingDate.Margin = New System.Windows.Forms.Padding(4)
        Me.uxClosingDate.Name = "uxClosingDate"
        Me.uxClosingDate.Size = New System.Drawing.Size(93, 23)
        Me.uxClosingDate.TabIndex = 99
        Me.uxClosingDate.TabStop = False
        Me.uxClosingDate.Value = New Date(CType(0, Long))
        '
        'RadLabel5
        '
        Me.RadLabel5.AutoSize = False
        Me.RadLabel5.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel5.Location = New System.Drawing.Point(406, 153)
        Me.RadLabel5.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel5.Name = "RadLabel5"
        Me.RadLabel5.Size = New System.Drawing.Size(93, 22)
        Me.RadLabel5.TabIndex = 100
        Me.RadLabel5.Text = "Closing Date:"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'uxRequestType
        '
        Me.uxRequestType.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxRequestType.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxRequestType.Location = New System.Drawing.Point(509, 83)
        Me.uxRequestType.Name = "uxRequestType"
        Me.uxRequestType.Size = New System.Drawing.Size(208, 23)
        Me.uxRequestType.TabIndex = 101
        CType(Me.uxRequestType.GetChildAt(0), Telerik.WinControls.UI.RadDropDownListElement).DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        CType(Me.uxRequestType.GetChildAt(0), Telerik.WinControls.UI.RadDropDownListElement).Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        '
        'RadLabel6
        '
        Me.RadLabel6.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel6.Location = New System.Drawing.Point(509, 62)
        Me.RadLabel6.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel6.Name = "RadLabel6"
        Me.RadLabel6.Size = New System.Drawing.Size(92, 21)
        Me.RadLabel6.TabIndex = 102
        Me.RadLabel6.Text = "Request Type:"
        '
        'uxTown
        '
        Me.uxTown.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxTown.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxTown.Location = New System.Drawing.Point(278, 30)
        Me.uxTown.Name = "uxTown"
        Me.uxTown.Size = New System.Drawing.Size(221, 23)
        Me.uxTown.TabIndex = 105
        CType(Me.uxTown.GetChildAt(0), Telerik.WinControls.UI.RadDropDownListElement).DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        CType(Me.uxTown.GetChildAt(0), Telerik.WinControls.UI.RadDropDownListElement).Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        '
        'RadLabel8
        '
        Me.RadLabel8.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel8.Location = New System.Drawing.Point(278, 9)
        Me.RadLabel8.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel8.Name = "RadLabel8"
        Me.RadLabel8.Size = New System.Drawing.Size(98, 21)
        Me.RadLabel8.TabIndex = 106
        Me.RadLabel8.Text = "Property Town:"
        '
        'eulaMessage
        '
        Me.eulaMessage.Location = New System.Drawing.Point(111, 15)
        Me.eulaMessage.Name = "eulaMessage"
        '
        'eulaMessage.PanelContainer
        '
        Me.eulaMessage.PanelContainer.Controls.Add(Me.WebBrowser1)
        Me.eulaMessage.PanelContainer.Controls.Add(Me.e)
        Me.eulaMessage.PanelContainer.Size = New System.Drawing.Size(98, 98)
        Me.eulaMessage.Size = New System.Drawing.Size(100, 100)
        Me.eulaMessage.TabIndex = 107
        Me.eulaMessage.Visible = False
        '
        'WebBrowser1
        '
        Me.WebBrowser1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WebBrowser1.Location = New System.Drawing.Point(0, 0)
        Me.WebBrowser1.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser1.Name = "WebBrowser1"
        Me.WebBrowser1.Size = New System.Drawing.Size(98, 67)
        Me.WebBrowser1.TabIndex = 1
        '
        'e
        '
        Me.e.Controls.Add(Me.btnAcceptEULA)
        Me.e.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.e.Location = New System.Drawing.Point(0, 67)
        Me.e.Name = "e"
        Me.e.Size = New System.Drawing.Size(98, 31)
        Me.e.TabIndex = 0
        '
        'btnAcceptEULA
        '
        Me.btnAcceptEULA.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAcceptEULA.Location = New System.Drawing.Point(7, 4)
        Me.btnAcceptEULA.Name = "btnAcceptEULA"
        Me.btnAcceptEULA.Size = New System.Drawing.Size(88, 24)
        Me.btnAcceptEULA.TabIndex = 0
        Me.btnAcceptEULA.Text = "Accept"
        '
        'uxInitializeWaitingBar
        '
        Me.uxInitializeWaitingBar.BackColor = System.Drawing.Color.White
        Me.uxInitializeWaitingBar.Location = New System.Drawing.Point(445, 58)
        Me.uxInitializeWaitingBar.Name = "uxInitializeWaitingBar"
        Me.uxInitializeWaitingBar.Size = New System.Drawing.Size(70, 70)
        Me.uxInitializeWaitingBar.TabIndex = 108
        Me.uxInitializeWaitingBar.Text = "RadWaitingBar1"
        Me.uxInitializeWaitingBar.Visible = False
        Me.uxInitializeWaitingBar.WaitingIndicators.Add(Me.DotsRingWaitingBarIndicatorElement1)
        Me.uxInitializeWaitingBar.WaitingSpeed = 50
        Me.uxInitializeWaitingBar.WaitingStyle = Telerik.WinControls.Enumerations.WaitingBarStyles.DotsRing
        '
        'DotsRingWaitingBarIndicatorElement1
        '
        Me.DotsRingWaitingBarIndicatorElement1.Name = "DotsRingWaitingBarIndicatorElement1"
        '
        'CATICTitleSearch
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1092, 560)
        Me.Controls.Add(Me.uxInitializeWaitingBar)
        Me.Controls.Add(Me.eulaMessage)
        Me.Controls.Add(Me.uxTown)
        Me.Controls.Add(Me.RadLabel8)
        Me.Controls.Add(Me.uxRequestType)
        Me.Controls.Add(Me.RadLabel6)
        Me.Controls.Add(Me.uxClosingDate)
        Me.Controls.Add(Me.RadLabel5)
        Me.Controls.Add(Me.uxUploadDocumentsButton)
        Me.Controls.Add(Me.uxAttachDocumentsLabel)
        Me.Controls.Add(Me.uxAttachDocumentsGridView)
        Me.Controls.Add(Me.uxMunicipalType)
        Me.Controls.Add(Me.RadLabel4)
        Me.Controls.Add(Me.uxTransactionType)
        Me.Controls.Add(Me.RadLabel3)
        Me.Controls.Add(Me.uxPropertyType)
        Me.Controls.Add(Me.RadLabel2)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.uxInstructionsTextBox)
        Me.Controls.Add(Me.uxNeedByDatePicker)
        Me.Controls.Add(Me.uxNeedByDateLabel)
        Me.Controls.Add(Me.uxInstructionsLabel)
        Me.Controls.Add(Me.uxRefreshOrders)
        Me.Controls.Add(Me.btnCredentials)
        Me.Controls.Add(Me.ucSubmitTitleSearch)
        Me.Controls.Add(Me.RadStatusStrip1)
        Me.Controls.Add(Me.uxTitleSearchDocumentsGroupBox)
        Me.Name = "CATICTitleSearch"
        Me.RootElement.ApplyShapeToControl = True
        Me.Text = "CATICTitleSearch"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxInstructionsTextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxNeedByDatePicker, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxNeedByDateLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxInstructionsLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxRefreshOrders, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnCredentials, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ucSubmitTitleSearch, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadStatusStrip1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxFilesWaitingBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxTitleSearchDocumentsGroupBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxTitleSearchDocumentsGroupBox.ResumeLayout(False)
        CType(Me.uxTitleSearchDocumentsGridView.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxTitleSearchDocumentsGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxPropertyType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxTransactionType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxMunicipalType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxUploadDocumentsButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxAttachDocumentsLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxAttachDocumentsGridView.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxAttachDocumentsGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxClosingDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxRequestType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxTown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.eulaMessage.PanelContainer.ResumeLayout(False)
        CType(Me.eulaMessage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.eulaMessage.ResumeLayout(False)
        CType(Me.e, System.ComponentModel.ISupportInitialize).EndInit()
        Me.e.ResumeLayout(False)
        CType(Me.btnAcceptEULA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxInitializeWaitingBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents uxInstructionsTextBox As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uxNeedByDatePicker As Telerik.WinControls.UI.RadDateTimePicker
    Friend WithEvents uxNeedByDateLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxInstructionsLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxRefreshOrders As Telerik.WinControls.UI.RadButton
    Friend WithEvents btnCredentials As Telerik.WinControls.UI.RadButton
    Friend WithEvents ucSubmitTitleSearch As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxVideos As Telerik.WinControls.UI.RadButtonElement
    Friend WithEvents RadStatusStrip1 As Telerik.WinControls.UI.RadStatusStrip
    Friend WithEvents uxUserLabel As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents uxUser As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents CommandBarSeparator1 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents uxDocsInCloudLabel As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents uxDocsInCloud As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents uxPartnerLoginSep As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents uxPartnerLoginLabel As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents uxPartnerLogin As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents RadLabelElement1 As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents uxClassicImport As Telerik.WinControls.UI.RadButtonElement
    Friend WithEvents CommandBarSeparator2 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents DotsRingWaitingBarIndicatorElement3 As Telerik.WinControls.UI.DotsRingWaitingBarIndicatorElement
    Friend WithEvents uxFilesWaitingBar As Telerik.WinControls.UI.RadWaitingBar
    Friend WithEvents uxTitleSearchDocumentsGroupBox As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents uxTitleSearchDocumentsGridView As Telerik.WinControls.UI.RadGridView
    Friend WithEvents uxPropertyType As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents RadLabel2 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxTransactionType As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents RadLabel3 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxMunicipalType As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents RadLabel4 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxUploadDocumentsButton As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxAttachDocumentsLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxAttachDocumentsGridView As Telerik.WinControls.UI.RadGridView
    Friend WithEvents uxClosingDate As Telerik.WinControls.UI.RadDateTimePicker
    Friend WithEvents RadLabel5 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents OpenFileDialog1 As OpenFileDialog
    Friend WithEvents uxRequestType As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents RadLabel6 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxTown As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents RadLabel8 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents eulaMessage As Telerik.WinControls.UI.RadPopupContainer
    Friend WithEvents WebBrowser1 As WebBrowser
    Friend WithEvents e As Telerik.WinControls.UI.RadPanel
    Friend WithEvents btnAcceptEULA As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxInitializeWaitingBar As Telerik.WinControls.UI.RadWaitingBar
    Friend WithEvents DotsRingWaitingBarIndicatorElement1 As Telerik.WinControls.UI.DotsRingWaitingBarIndicatorElement
End Class
