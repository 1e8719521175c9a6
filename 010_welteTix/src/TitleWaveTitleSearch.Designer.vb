<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TitleWaveTitleSearch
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
        Dim GridViewTextBoxColumn3 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewDateTimeColumn1 As Telerik.WinControls.UI.GridViewDateTimeColumn = New Telerik.WinControls.UI.GridViewDateTimeColumn()
        Dim GridViewTextBoxColumn4 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewCommandColumn1 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim GridViewTextBoxColumn5 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn6 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewCommandColumn2 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim GridViewCommandColumn3 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim GridViewCommandColumn4 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim GridViewCommandColumn5 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim GridViewCommandColumn6 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim TableViewDefinition1 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.uxControlPanel = New Telerik.WinControls.UI.RadPanel()
        Me.uxDates = New Telerik.WinControls.UI.RadGroupBox()
        Me.ckLoanCmmitDeadline = New Telerik.WinControls.UI.RadCheckBox()
        Me.ckSecondEscrowDeadlin = New Telerik.WinControls.UI.RadCheckBox()
        Me.lblSecondEscDeadlineDate = New Telerik.WinControls.UI.RadLabel()
        Me.uxSecondEscrowDeadlineDate = New Telerik.WinControls.UI.RadDateTimePicker()
        Me.ckisRefinance = New Telerik.WinControls.UI.RadCheckBox()
        Me.uxInspectionDeadline = New Telerik.WinControls.UI.RadDateTimePicker()
        Me.RadLabel6 = New Telerik.WinControls.UI.RadLabel()
        Me.uxLoanCommitmentDate = New Telerik.WinControls.UI.RadDateTimePicker()
        Me.RadLabel5 = New Telerik.WinControls.UI.RadLabel()
        Me.uxSpecialEffDate = New Telerik.WinControls.UI.RadDateTimePicker()
        Me.uxEscrowDeadlineApplicable = New Telerik.WinControls.UI.RadCheckBox()
        Me.lblLoanComitDeadlineDate = New Telerik.WinControls.UI.RadLabel()
        Me.lblEscrowDeadline = New Telerik.WinControls.UI.RadLabel()
        Me.uxEscrowDeadlineDate = New Telerik.WinControls.UI.RadDateTimePicker()
        Me.uxRefreshOrders = New Telerik.WinControls.UI.RadButton()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.btnCredentials = New Telerik.WinControls.UI.RadButton()
        Me.uxCompany = New Telerik.WinControls.UI.RadDropDownList()
        Me.RadLabel4 = New Telerik.WinControls.UI.RadLabel()
        Me.uxOrderTypesLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxOrderTypesDropDown = New Telerik.WinControls.UI.RadDropDownList()
        Me.uxProductType = New Telerik.WinControls.UI.RadDropDownList()
        Me.RadLabel3 = New Telerik.WinControls.UI.RadLabel()
        Me.uxCounty = New Telerik.WinControls.UI.RadDropDownList()
        Me.RadLabel2 = New Telerik.WinControls.UI.RadLabel()
        Me.uxUnderWriter = New Telerik.WinControls.UI.RadDropDownList()
        Me.RadLabel1 = New Telerik.WinControls.UI.RadLabel()
        Me.uxNeedByDateLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxNeedByDatePicker = New Telerik.WinControls.UI.RadDateTimePicker()
        Me.uxHighPriority = New Telerik.WinControls.UI.RadCheckBox()
        Me.uxInstructionsLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxInstructionsTextBox = New Telerik.WinControls.UI.RadTextBox()
        Me.uxGetTitleSearchButton = New Telerik.WinControls.UI.RadButton()
        Me.uxTitleSearchDocumentsGroupBox = New Telerik.WinControls.UI.RadGroupBox()
        Me.uxTitleSearchDocumentsGridView = New Telerik.WinControls.UI.RadGridView()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.RadStatusStrip1 = New Telerik.WinControls.UI.RadStatusStrip()
        Me.uxUserLabel = New Telerik.WinControls.UI.RadLabelElement()
        Me.uxUser = New Telerik.WinControls.UI.RadLabelElement()
        Me.CommandBarSeparator1 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.uxDocsInCloudLabel = New Telerik.WinControls.UI.RadLabelElement()
        Me.uxDocsInCloud = New Telerik.WinControls.UI.RadLabelElement()
        Me.uxPartnerLoginSep = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.uxPartnerLoginLabel = New Telerik.WinControls.UI.RadLabelElement()
        Me.uxPartnerLogin = New Telerik.WinControls.UI.RadLabelElement()
        Me.RadLabelElement1 = New Telerik.WinControls.UI.RadLabelElement()
        Me.uxVideos = New Telerik.WinControls.UI.RadButtonElement()
        CType(Me.uxControlPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxControlPanel.SuspendLayout()
        CType(Me.uxDates, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxDates.SuspendLayout()
        CType(Me.ckLoanCmmitDeadline, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckSecondEscrowDeadlin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSecondEscDeadlineDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxSecondEscrowDeadlineDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckisRefinance, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxInspectionDeadline, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxLoanCommitmentDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxSpecialEffDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxEscrowDeadlineApplicable, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblLoanComitDeadlineDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblEscrowDeadline, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxEscrowDeadlineDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxRefreshOrders, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnCredentials, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxCompany, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxOrderTypesLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxOrderTypesDropDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxProductType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxCounty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxUnderWriter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxNeedByDateLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxNeedByDatePicker, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxHighPriority, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxInstructionsLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxInstructionsTextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxGetTitleSearchButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxTitleSearchDocumentsGroupBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxTitleSearchDocumentsGroupBox.SuspendLayout()
        CType(Me.uxTitleSearchDocumentsGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxTitleSearchDocumentsGridView.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadStatusStrip1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ImageList1
        '
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'uxControlPanel
        '
        Me.uxControlPanel.Controls.Add(Me.uxDates)
        Me.uxControlPanel.Controls.Add(Me.uxRefreshOrders)
        Me.uxControlPanel.Controls.Add(Me.PictureBox1)
        Me.uxControlPanel.Controls.Add(Me.btnCredentials)
        Me.uxControlPanel.Controls.Add(Me.uxCompany)
        Me.uxControlPanel.Controls.Add(Me.RadLabel4)
        Me.uxControlPanel.Controls.Add(Me.uxOrderTypesLabel)
        Me.uxControlPanel.Controls.Add(Me.uxOrderTypesDropDown)
        Me.uxControlPanel.Controls.Add(Me.uxProductType)
        Me.uxControlPanel.Controls.Add(Me.RadLabel3)
        Me.uxControlPanel.Controls.Add(Me.uxCounty)
        Me.uxControlPanel.Controls.Add(Me.RadLabel2)
        Me.uxControlPanel.Controls.Add(Me.uxUnderWriter)
        Me.uxControlPanel.Controls.Add(Me.RadLabel1)
        Me.uxControlPanel.Controls.Add(Me.uxNeedByDateLabel)
        Me.uxControlPanel.Controls.Add(Me.uxNeedByDatePicker)
        Me.uxControlPanel.Controls.Add(Me.uxHighPriority)
        Me.uxControlPanel.Controls.Add(Me.uxInstructionsLabel)
        Me.uxControlPanel.Controls.Add(Me.uxInstructionsTextBox)
        Me.uxControlPanel.Controls.Add(Me.uxGetTitleSearchButton)
        Me.uxControlPanel.Controls.Add(Me.uxTitleSearchDocumentsGroupBox)
        Me.uxControlPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uxControlPanel.Location = New System.Drawing.Point(0, 0)
        Me.uxControlPanel.Margin = New System.Windows.Forms.Padding(4)
        Me.uxControlPanel.Name = "uxControlPanel"
        Me.uxControlPanel.Size = New System.Drawing.Size(1099, 617)
        Me.uxControlPanel.TabIndex = 28
        '
        'uxDates
        '
        Me.uxDates.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.uxDates.Controls.Add(Me.ckLoanCmmitDeadline)
        Me.uxDates.Controls.Add(Me.ckSecondEscrowDeadlin)
        Me.uxDates.Controls.Add(Me.lblSecondEscDeadlineDate)
        Me.uxDates.Controls.Add(Me.uxSecondEscrowDeadlineDate)
        Me.uxDates.Controls.Add(Me.ckisRefinance)
        Me.uxDates.Controls.Add(Me.uxInspectionDeadline)
        Me.uxDates.Controls.Add(Me.RadLabel6)
        Me.uxDates.Controls.Add(Me.uxLoanCommitmentDate)
        Me.uxDates.Controls.Add(Me.RadLabel5)
        Me.uxDates.Controls.Add(Me.uxSpecialEffDate)
        Me.uxDates.Controls.Add(Me.uxEscrowDeadlineApplicable)
        Me.uxDates.Controls.Add(Me.lblLoanComitDeadlineDate)
        Me.uxDates.Controls.Add(Me.lblEscrowDeadline)
        Me.uxDates.Controls.Add(Me.uxEscrowDeadlineDate)
        Me.uxDates.HeaderText = String.Empty
        Me.uxDates.Location = New System.Drawing.Point(790, 57)
        Me.uxDates.Name = "uxDates"
        Me.uxDates.Size = New System.Drawing.Size(306, 227)
        Me.uxDates.TabIndex = 1
        '
        'ckLoanCmmitDeadline
        '
        Me.ckLoanCmmitDeadline.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.ckLoanCmmitDeadline.Location = New System.Drawing.Point(7, 175)
        Me.ckLoanCmmitDeadline.Name = "ckLoanCmmitDeadline"
        Me.ckLoanCmmitDeadline.Size = New System.Drawing.Size(258, 21)
        Me.ckLoanCmmitDeadline.TabIndex = 54
        Me.ckLoanCmmitDeadline.Text = "Loan Commitment Deadline Applicable?"
        '
        'ckSecondEscrowDeadlin
        '
        Me.ckSecondEscrowDeadlin.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.ckSecondEscrowDeadlin.Location = New System.Drawing.Point(10, 102)
        Me.ckSecondEscrowDeadlin.Name = "ckSecondEscrowDeadlin"
        Me.ckSecondEscrowDeadlin.Size = New System.Drawing.Size(286, 21)
        Me.ckSecondEscrowDeadlin.TabIndex = 52
        Me.ckSecondEscrowDeadlin.Text = "Second Escrow Deposit Deadline Applicable?"
        '
        'lblSecondEscDeadlineDate
        '
        Me.lblSecondEscDeadlineDate.Enabled = False
        Me.lblSecondEscDeadlineDate.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.lblSecondEscDeadlineDate.Location = New System.Drawing.Point(38, 125)
        Me.lblSecondEscDeadlineDate.Margin = New System.Windows.Forms.Padding(1)
        Me.lblSecondEscDeadlineDate.Name = "lblSecondEscDeadlineDate"
        Me.lblSecondEscDeadlineDate.Size = New System.Drawing.Size(96, 21)
        Me.lblSecondEscDeadlineDate.TabIndex = 53
        Me.lblSecondEscDeadlineDate.Text = "Deadline Date:"
        '
        'uxSecondEscrowDeadlineDate
        '
        Me.uxSecondEscrowDeadlineDate.Enabled = False
        Me.uxSecondEscrowDeadlineDate.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxSecondEscrowDeadlineDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.uxSecondEscrowDeadlineDate.Location = New System.Drawing.Point(137, 124)
        Me.uxSecondEscrowDeadlineDate.Name = "uxSecondEscrowDeadlineDate"
        Me.uxSecondEscrowDeadlineDate.Size = New System.Drawing.Size(92, 23)
        Me.uxSecondEscrowDeadlineDate.TabIndex = 51
        Me.uxSecondEscrowDeadlineDate.TabStop = False
        Me.uxSecondEscrowDeadlineDate.Text = "2/18/2020"
        Me.uxSecondEscrowDeadlineDate.Value = New Date(2020, 2, 18, 10, 45, 45, 328)
        '
        'ckisRefinance
        '
        Me.ckisRefinance.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.ckisRefinance.Location = New System.Drawing.Point(10, 5)
        Me.ckisRefinance.Name = "ckisRefinance"
        Me.ckisRefinance.Size = New System.Drawing.Size(91, 21)
        Me.ckisRefinance.TabIndex = 50
        Me.ckisRefinance.Text = "Is Refinance"
        '
        'uxInspectionDeadline
        '
        Me.uxInspectionDeadline.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxInspectionDeadline.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.uxInspectionDeadline.Location = New System.Drawing.Point(133, 150)
        Me.uxInspectionDeadline.Name = "uxInspectionDeadline"
        Me.uxInspectionDeadline.Size = New System.Drawing.Size(92, 23)
        Me.uxInspectionDeadline.TabIndex = 48
        Me.uxInspectionDeadline.TabStop = False
        Me.uxInspectionDeadline.Text = "2/18/2020"
        Me.uxInspectionDeadline.Value = New Date(2020, 2, 18, 10, 45, 45, 328)
        '
        'RadLabel6
        '
        Me.RadLabel6.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel6.Location = New System.Drawing.Point(7, 150)
        Me.RadLabel6.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel6.Name = "RadLabel6"
        Me.RadLabel6.Size = New System.Drawing.Size(130, 21)
        Me.RadLabel6.TabIndex = 49
        Me.RadLabel6.Text = "Inspection Deadline:"
        '
        'uxLoanCommitmentDate
        '
        Me.uxLoanCommitmentDate.Enabled = False
        Me.uxLoanCommitmentDate.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxLoanCommitmentDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.uxLoanCommitmentDate.Location = New System.Drawing.Point(137, 199)
        Me.uxLoanCommitmentDate.Name = "uxLoanCommitmentDate"
        Me.uxLoanCommitmentDate.Size = New System.Drawing.Size(92, 23)
        Me.uxLoanCommitmentDate.TabIndex = 43
        Me.uxLoanCommitmentDate.TabStop = False
        Me.uxLoanCommitmentDate.Text = "2/18/2020"
        Me.uxLoanCommitmentDate.Value = New Date(2020, 2, 18, 10, 45, 45, 328)
        '
        'RadLabel5
        '
        Me.RadLabel5.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel5.Location = New System.Drawing.Point(7, 28)
        Me.RadLabel5.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel5.Name = "RadLabel5"
        Me.RadLabel5.Size = New System.Drawing.Size(148, 21)
        Me.RadLabel5.TabIndex = 44
        Me.RadLabel5.Text = "Contract Effective Date:"
        '
        'uxSpecialEffDate
        '
        Me.uxSpecialEffDate.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxSpecialEffDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.uxSpecialEffDate.Location = New System.Drawing.Point(154, 27)
        Me.uxSpecialEffDate.Name = "uxSpecialEffDate"
        Me.uxSpecialEffDate.Size = New System.Drawing.Size(92, 23)
        Me.uxSpecialEffDate.TabIndex = 41
        Me.uxSpecialEffDate.TabStop = False
        Me.uxSpecialEffDate.Text = "2/18/2020"
        Me.uxSpecialEffDate.Value = New Date(2020, 2, 18, 10, 45, 45, 328)
        '
        'uxEscrowDeadlineApplicable
        '
        Me.uxEscrowDeadlineApplicable.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxEscrowDeadlineApplicable.Location = New System.Drawing.Point(8, 53)
        Me.uxEscrowDeadlineApplicable.Name = "uxEscrowDeadlineApplicable"
        Me.uxEscrowDeadlineApplicable.Size = New System.Drawing.Size(238, 21)
        Me.uxEscrowDeadlineApplicable.TabIndex = 45
        Me.uxEscrowDeadlineApplicable.Text = "Escrow Deposit Deadline Applicable?"
        '
        'lblLoanComitDeadlineDate
        '
        Me.lblLoanComitDeadlineDate.Enabled = False
        Me.lblLoanComitDeadlineDate.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.lblLoanComitDeadlineDate.Location = New System.Drawing.Point(47, 200)
        Me.lblLoanComitDeadlineDate.Margin = New System.Windows.Forms.Padding(1)
        Me.lblLoanComitDeadlineDate.Name = "lblLoanComitDeadlineDate"
        Me.lblLoanComitDeadlineDate.Size = New System.Drawing.Size(93, 21)
        Me.lblLoanComitDeadlineDate.TabIndex = 47
        Me.lblLoanComitDeadlineDate.Text = "Deadline Date"
        '
        'lblEscrowDeadline
        '
        Me.lblEscrowDeadline.Enabled = False
        Me.lblEscrowDeadline.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.lblEscrowDeadline.Location = New System.Drawing.Point(36, 78)
        Me.lblEscrowDeadline.Margin = New System.Windows.Forms.Padding(1)
        Me.lblEscrowDeadline.Name = "lblEscrowDeadline"
        Me.lblEscrowDeadline.Size = New System.Drawing.Size(96, 21)
        Me.lblEscrowDeadline.TabIndex = 46
        Me.lblEscrowDeadline.Text = "Deadline Date:"
        '
        'uxEscrowDeadlineDate
        '
        Me.uxEscrowDeadlineDate.Enabled = False
        Me.uxEscrowDeadlineDate.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxEscrowDeadlineDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.uxEscrowDeadlineDate.Location = New System.Drawing.Point(135, 77)
        Me.uxEscrowDeadlineDate.Name = "uxEscrowDeadlineDate"
        Me.uxEscrowDeadlineDate.Size = New System.Drawing.Size(92, 23)
        Me.uxEscrowDeadlineDate.TabIndex = 42
        Me.uxEscrowDeadlineDate.TabStop = False
        Me.uxEscrowDeadlineDate.Text = "2/18/2020"
        Me.uxEscrowDeadlineDate.Value = New Date(2020, 2, 18, 10, 45, 45, 328)
        '
        'uxRefreshOrders
        '
        Me.uxRefreshOrders.AutoSize = True
        Me.uxRefreshOrders.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxRefreshOrders.Image = My.Resources.Resources.Refresh32
        Me.uxRefreshOrders.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.uxRefreshOrders.Location = New System.Drawing.Point(610, 238)
        Me.uxRefreshOrders.Margin = New System.Windows.Forms.Padding(1)
        Me.uxRefreshOrders.Name = "uxRefreshOrders"
        Me.uxRefreshOrders.Size = New System.Drawing.Size(34, 34)
        Me.uxRefreshOrders.TabIndex = 9
        Me.uxRefreshOrders.TabStop = False
        CType(Me.uxRefreshOrders.GetChildAt(0), Telerik.WinControls.UI.RadButtonElement).Image = My.Resources.Resources.Refresh32
        CType(Me.uxRefreshOrders.GetChildAt(0), Telerik.WinControls.UI.RadButtonElement).ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        CType(Me.uxRefreshOrders.GetChildAt(0).GetChildAt(0), Telerik.WinControls.Primitives.FillPrimitive).Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(1, 1)
        Me.PictureBox1.Margin = New System.Windows.Forms.Padding(1)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(267, 195)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 40
        Me.PictureBox1.TabStop = False
        '
        'btnCredentials
        '
        Me.btnCredentials.AutoSize = True
        Me.btnCredentials.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnCredentials.DisplayStyle = Telerik.WinControls.DisplayStyle.Text
        Me.btnCredentials.Image = My.Resources.Resources.credentials32
        Me.btnCredentials.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnCredentials.Location = New System.Drawing.Point(573, 238)
        Me.btnCredentials.Name = "btnCredentials"
        Me.btnCredentials.Size = New System.Drawing.Size(34, 34)
        Me.btnCredentials.TabIndex = 10
        Me.btnCredentials.TabStop = False
        Me.btnCredentials.Text = "RadButton1"
        CType(Me.btnCredentials.GetChildAt(0), Telerik.WinControls.UI.RadButtonElement).Image = My.Resources.Resources.credentials32
        CType(Me.btnCredentials.GetChildAt(0), Telerik.WinControls.UI.RadButtonElement).ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        CType(Me.btnCredentials.GetChildAt(0), Telerik.WinControls.UI.RadButtonElement).DisplayStyle = Telerik.WinControls.DisplayStyle.Text
        CType(Me.btnCredentials.GetChildAt(0), Telerik.WinControls.UI.RadButtonElement).Text = "RadButton1"
        CType(Me.btnCredentials.GetChildAt(0).GetChildAt(0), Telerik.WinControls.Primitives.FillPrimitive).Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        '
        'uxCompany
        '
        Me.uxCompany.AutoScroll = True
        Me.uxCompany.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxCompany.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxCompany.Location = New System.Drawing.Point(283, 28)
        Me.uxCompany.Margin = New System.Windows.Forms.Padding(1)
        Me.uxCompany.Name = "uxCompany"
        Me.uxCompany.Size = New System.Drawing.Size(354, 23)
        Me.uxCompany.TabIndex = 0
        '
        'RadLabel4
        '
        Me.RadLabel4.AutoSize = False
        Me.RadLabel4.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel4.Location = New System.Drawing.Point(280, 4)
        Me.RadLabel4.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel4.Name = "RadLabel4"
        Me.RadLabel4.Size = New System.Drawing.Size(104, 23)
        Me.RadLabel4.TabIndex = 39
        Me.RadLabel4.Text = "Company:"
        '
        'uxOrderTypesLabel
        '
        Me.uxOrderTypesLabel.AutoSize = False
        Me.uxOrderTypesLabel.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxOrderTypesLabel.Location = New System.Drawing.Point(280, 53)
        Me.uxOrderTypesLabel.Margin = New System.Windows.Forms.Padding(1)
        Me.uxOrderTypesLabel.Name = "uxOrderTypesLabel"
        Me.uxOrderTypesLabel.Size = New System.Drawing.Size(104, 23)
        Me.uxOrderTypesLabel.TabIndex = 1
        Me.uxOrderTypesLabel.Text = "Order Type:"
        '
        'uxOrderTypesDropDown
        '
        Me.uxOrderTypesDropDown.AutoScroll = True
        Me.uxOrderTypesDropDown.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxOrderTypesDropDown.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxOrderTypesDropDown.Location = New System.Drawing.Point(283, 77)
        Me.uxOrderTypesDropDown.Margin = New System.Windows.Forms.Padding(1)
        Me.uxOrderTypesDropDown.Name = "uxOrderTypesDropDown"
        Me.uxOrderTypesDropDown.Size = New System.Drawing.Size(354, 23)
        Me.uxOrderTypesDropDown.TabIndex = 2
        '
        'uxProductType
        '
        Me.uxProductType.AutoScroll = True
        Me.uxProductType.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxProductType.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxProductType.Location = New System.Drawing.Point(283, 128)
        Me.uxProductType.Margin = New System.Windows.Forms.Padding(1)
        Me.uxProductType.Name = "uxProductType"
        Me.uxProductType.Size = New System.Drawing.Size(503, 23)
        Me.uxProductType.TabIndex = 3
        '
        'RadLabel3
        '
        Me.RadLabel3.AutoSize = False
        Me.RadLabel3.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel3.Location = New System.Drawing.Point(283, 104)
        Me.RadLabel3.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel3.Name = "RadLabel3"
        Me.RadLabel3.Size = New System.Drawing.Size(104, 23)
        Me.RadLabel3.TabIndex = 37
        Me.RadLabel3.Text = "Product Type:"
        '
        'uxCounty
        '
        Me.uxCounty.AutoScroll = True
        Me.uxCounty.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxCounty.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxCounty.Location = New System.Drawing.Point(662, 77)
        Me.uxCounty.Margin = New System.Windows.Forms.Padding(1)
        Me.uxCounty.Name = "uxCounty"
        Me.uxCounty.Size = New System.Drawing.Size(124, 23)
        Me.uxCounty.TabIndex = 4
        '
        'RadLabel2
        '
        Me.RadLabel2.AutoSize = False
        Me.RadLabel2.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel2.Location = New System.Drawing.Point(662, 53)
        Me.RadLabel2.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel2.Name = "RadLabel2"
        Me.RadLabel2.Size = New System.Drawing.Size(104, 23)
        Me.RadLabel2.TabIndex = 35
        Me.RadLabel2.Text = "County:"
        '
        'uxUnderWriter
        '
        Me.uxUnderWriter.AutoScroll = True
        Me.uxUnderWriter.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxUnderWriter.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxUnderWriter.Location = New System.Drawing.Point(660, 28)
        Me.uxUnderWriter.Margin = New System.Windows.Forms.Padding(1)
        Me.uxUnderWriter.Name = "uxUnderWriter"
        Me.uxUnderWriter.Size = New System.Drawing.Size(350, 23)
        Me.uxUnderWriter.TabIndex = 1
        '
        'RadLabel1
        '
        Me.RadLabel1.AutoSize = False
        Me.RadLabel1.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel1.Location = New System.Drawing.Point(662, 4)
        Me.RadLabel1.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel1.Name = "RadLabel1"
        Me.RadLabel1.Size = New System.Drawing.Size(104, 23)
        Me.RadLabel1.TabIndex = 33
        Me.RadLabel1.Text = "Underwriter:"
        '
        'uxNeedByDateLabel
        '
        Me.uxNeedByDateLabel.AutoSize = False
        Me.uxNeedByDateLabel.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxNeedByDateLabel.Location = New System.Drawing.Point(678, 150)
        Me.uxNeedByDateLabel.Margin = New System.Windows.Forms.Padding(1)
        Me.uxNeedByDateLabel.Name = "uxNeedByDateLabel"
        Me.uxNeedByDateLabel.Size = New System.Drawing.Size(81, 22)
        Me.uxNeedByDateLabel.TabIndex = 31
        Me.uxNeedByDateLabel.Text = "Need By:"
        '
        'uxNeedByDatePicker
        '
        Me.uxNeedByDatePicker.CustomFormat = "MM/dd/yyyy"
        Me.uxNeedByDatePicker.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxNeedByDatePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.uxNeedByDatePicker.Location = New System.Drawing.Point(678, 174)
        Me.uxNeedByDatePicker.Margin = New System.Windows.Forms.Padding(4)
        Me.uxNeedByDatePicker.Name = "uxNeedByDatePicker"
        Me.uxNeedByDatePicker.Size = New System.Drawing.Size(108, 23)
        Me.uxNeedByDatePicker.TabIndex = 6
        Me.uxNeedByDatePicker.TabStop = False
        Me.uxNeedByDatePicker.Value = New Date(CType(0, Long))
        '
        'uxHighPriority
        '
        Me.uxHighPriority.BackColor = System.Drawing.Color.Transparent
        Me.uxHighPriority.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxHighPriority.Location = New System.Drawing.Point(697, 210)
        Me.uxHighPriority.Margin = New System.Windows.Forms.Padding(1)
        Me.uxHighPriority.Name = "uxHighPriority"
        Me.uxHighPriority.Size = New System.Drawing.Size(89, 21)
        Me.uxHighPriority.TabIndex = 7
        Me.uxHighPriority.Text = "Rush Order"
        Me.uxHighPriority.Visible = False
        '
        'uxInstructionsLabel
        '
        Me.uxInstructionsLabel.AutoSize = False
        Me.uxInstructionsLabel.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxInstructionsLabel.Location = New System.Drawing.Point(280, 150)
        Me.uxInstructionsLabel.Margin = New System.Windows.Forms.Padding(1)
        Me.uxInstructionsLabel.Name = "uxInstructionsLabel"
        Me.uxInstructionsLabel.Size = New System.Drawing.Size(233, 23)
        Me.uxInstructionsLabel.TabIndex = 28
        Me.uxInstructionsLabel.Text = "Remarks / Special Requests:"
        Me.uxInstructionsLabel.TextWrap = False
        '
        'uxInstructionsTextBox
        '
        Me.uxInstructionsTextBox.AcceptsReturn = True
        Me.uxInstructionsTextBox.AutoSize = False
        Me.uxInstructionsTextBox.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxInstructionsTextBox.Location = New System.Drawing.Point(283, 174)
        Me.uxInstructionsTextBox.Margin = New System.Windows.Forms.Padding(1)
        Me.uxInstructionsTextBox.Multiline = True
        Me.uxInstructionsTextBox.Name = "uxInstructionsTextBox"
        Me.uxInstructionsTextBox.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.uxInstructionsTextBox.Size = New System.Drawing.Size(389, 57)
        Me.uxInstructionsTextBox.TabIndex = 5
        '
        'uxGetTitleSearchButton
        '
        Me.uxGetTitleSearchButton.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.uxGetTitleSearchButton.Location = New System.Drawing.Point(646, 238)
        Me.uxGetTitleSearchButton.Margin = New System.Windows.Forms.Padding(1)
        Me.uxGetTitleSearchButton.Name = "uxGetTitleSearchButton"
        Me.uxGetTitleSearchButton.Size = New System.Drawing.Size(140, 34)
        Me.uxGetTitleSearchButton.TabIndex = 8
        Me.uxGetTitleSearchButton.Text = "Get Title Search"
        '
        'uxTitleSearchDocumentsGroupBox
        '
        Me.uxTitleSearchDocumentsGroupBox.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.uxTitleSearchDocumentsGroupBox.Controls.Add(Me.uxTitleSearchDocumentsGridView)
        Me.uxTitleSearchDocumentsGroupBox.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxTitleSearchDocumentsGroupBox.HeaderText = "Title Search Orders"
        Me.uxTitleSearchDocumentsGroupBox.Location = New System.Drawing.Point(6, 279)
        Me.uxTitleSearchDocumentsGroupBox.Margin = New System.Windows.Forms.Padding(4)
        Me.uxTitleSearchDocumentsGroupBox.Name = "uxTitleSearchDocumentsGroupBox"
        Me.uxTitleSearchDocumentsGroupBox.Padding = New System.Windows.Forms.Padding(3, 22, 3, 2)
        Me.uxTitleSearchDocumentsGroupBox.Size = New System.Drawing.Size(1089, 303)
        Me.uxTitleSearchDocumentsGroupBox.TabIndex = 16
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
        GridViewTextBoxColumn2.Name = "OrderNumber"
        GridViewTextBoxColumn2.Width = 150
        GridViewTextBoxColumn3.FieldName = "RequestType"
        GridViewTextBoxColumn3.HeaderText = "Product Type"
        GridViewTextBoxColumn3.Name = "RequestType"
        GridViewTextBoxColumn3.Width = 120
        GridViewDateTimeColumn1.FieldName = "CreateDatetime"
        GridViewDateTimeColumn1.HeaderText = "Created Date"
        GridViewDateTimeColumn1.Name = "CreateDatetime"
        GridViewDateTimeColumn1.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewDateTimeColumn1.Width = 150
        GridViewTextBoxColumn4.FieldName = "OrderStatus"
        GridViewTextBoxColumn4.HeaderText = "Package Status"
        GridViewTextBoxColumn4.Name = "OrderStatus"
        GridViewTextBoxColumn4.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewTextBoxColumn4.Width = 100
        GridViewCommandColumn1.DefaultText = "Refresh"
        GridViewCommandColumn1.HeaderText = ""
        GridViewCommandColumn1.Name = "Refresh"
        GridViewCommandColumn1.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewCommandColumn1.UseDefaultText = True
        GridViewCommandColumn1.Width = 85
        GridViewTextBoxColumn5.FieldName = "DocumentName"
        GridViewTextBoxColumn5.HeaderText = "Document Name"
        GridViewTextBoxColumn5.IsVisible = False
        GridViewTextBoxColumn5.Name = "DocumentName"
        GridViewTextBoxColumn6.FieldName = "DocumentId"
        GridViewTextBoxColumn6.HeaderText = "Document Id"
        GridViewTextBoxColumn6.IsVisible = False
        GridViewTextBoxColumn6.Name = "DocumentId"
        GridViewCommandColumn2.DefaultText = "Add Notes/Docs"
        GridViewCommandColumn2.FieldName = "NotesDocs"
        GridViewCommandColumn2.HeaderText = ""
        GridViewCommandColumn2.Name = "NotesDocs"
        GridViewCommandColumn2.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewCommandColumn2.UseDefaultText = True
        GridViewCommandColumn2.Width = 180
        GridViewCommandColumn3.DefaultText = "View History"
        GridViewCommandColumn3.FieldName = "ViewHistory"
        GridViewCommandColumn3.HeaderText = ""
        GridViewCommandColumn3.Name = "ViewHistory"
        GridViewCommandColumn3.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewCommandColumn3.UseDefaultText = True
        GridViewCommandColumn3.Width = 100
        GridViewCommandColumn4.DefaultText = "Bringdown"
        GridViewCommandColumn4.FieldName = "Bringdown"
        GridViewCommandColumn4.HeaderText = ""
        GridViewCommandColumn4.Name = "Bringdown"
        GridViewCommandColumn4.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewCommandColumn4.UseDefaultText = True
        GridViewCommandColumn4.Width = 100
        GridViewCommandColumn5.DefaultText = "Bringdown History"
        GridViewCommandColumn5.FieldName = "BringdownHistory"
        GridViewCommandColumn5.HeaderText = ""
        GridViewCommandColumn5.IsVisible = False
        GridViewCommandColumn5.Name = "BringdownHistory"
        GridViewCommandColumn5.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewCommandColumn5.UseDefaultText = True
        GridViewCommandColumn5.Width = 100
        GridViewCommandColumn6.HeaderText = ""
        GridViewCommandColumn6.Image = My.Resources.Resources.xml
        GridViewCommandColumn6.Name = "RequestResponse"
        Me.uxTitleSearchDocumentsGridView.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewTextBoxColumn1, GridViewTextBoxColumn2, GridViewTextBoxColumn3, GridViewDateTimeColumn1, GridViewTextBoxColumn4, GridViewCommandColumn1, GridViewTextBoxColumn5, GridViewTextBoxColumn6, GridViewCommandColumn2, GridViewCommandColumn3, GridViewCommandColumn4, GridViewCommandColumn5, GridViewCommandColumn6})
        Me.uxTitleSearchDocumentsGridView.MasterTemplate.ShowRowHeaderColumn = False
        Me.uxTitleSearchDocumentsGridView.MasterTemplate.ViewDefinition = TableViewDefinition1
        Me.uxTitleSearchDocumentsGridView.Name = "uxTitleSearchDocumentsGridView"
        Me.uxTitleSearchDocumentsGridView.ReadOnly = True
        Me.uxTitleSearchDocumentsGridView.ShowGroupPanel = False
        Me.uxTitleSearchDocumentsGridView.ShowGroupPanelScrollbars = False
        Me.uxTitleSearchDocumentsGridView.Size = New System.Drawing.Size(1073, 271)
        Me.uxTitleSearchDocumentsGridView.TabIndex = 11
        Me.uxTitleSearchDocumentsGridView.TabStop = False
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'RadStatusStrip1
        '
        Me.RadStatusStrip1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadStatusStrip1.Items.AddRange(New Telerik.WinControls.RadItem() {Me.uxUserLabel, Me.uxUser, Me.CommandBarSeparator1, Me.uxDocsInCloudLabel, Me.uxDocsInCloud, Me.uxPartnerLoginSep, Me.uxPartnerLoginLabel, Me.uxPartnerLogin, Me.RadLabelElement1, Me.uxVideos})
        Me.RadStatusStrip1.Location = New System.Drawing.Point(0, 588)
        Me.RadStatusStrip1.Name = "RadStatusStrip1"
        Me.RadStatusStrip1.Size = New System.Drawing.Size(1099, 29)
        Me.RadStatusStrip1.SizingGrip = False
        Me.RadStatusStrip1.TabIndex = 62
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
        'uxUser
        '
        Me.uxUser.Name = "uxUser"
        Me.RadStatusStrip1.SetSpring(Me.uxUser, False)
        Me.uxUser.Text = "uxUser"
        Me.uxUser.TextWrap = True
        Me.uxUser.UseCompatibleTextRendering = False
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
        'uxDocsInCloudLabel
        '
        Me.uxDocsInCloudLabel.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxDocsInCloudLabel.Name = "uxDocsInCloudLabel"
        Me.RadStatusStrip1.SetSpring(Me.uxDocsInCloudLabel, False)
        Me.uxDocsInCloudLabel.Text = "Docs In Cloud:"
        Me.uxDocsInCloudLabel.TextWrap = True
        Me.uxDocsInCloudLabel.UseCompatibleTextRendering = False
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
        'uxPartnerLoginSep
        '
        Me.uxPartnerLoginSep.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.uxPartnerLoginSep.Name = "uxPartnerLoginSep"
        Me.RadStatusStrip1.SetSpring(Me.uxPartnerLoginSep, False)
        Me.uxPartnerLoginSep.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.uxPartnerLoginSep.UseCompatibleTextRendering = False
        Me.uxPartnerLoginSep.VisibleInOverflowMenu = False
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
        'uxPartnerLogin
        '
        Me.uxPartnerLogin.Name = "uxPartnerLogin"
        Me.RadStatusStrip1.SetSpring(Me.uxPartnerLogin, False)
        Me.uxPartnerLogin.Text = "uxPartnerLogin"
        Me.uxPartnerLogin.TextWrap = True
        Me.uxPartnerLogin.UseCompatibleTextRendering = False
        '
        'RadLabelElement1
        '
        Me.RadLabelElement1.Name = "RadLabelElement1"
        Me.RadStatusStrip1.SetSpring(Me.RadLabelElement1, True)
        Me.RadLabelElement1.Text = ""
        Me.RadLabelElement1.TextWrap = True
        '
        'uxVideos
        '
        Me.uxVideos.Name = "uxVideos"
        Me.RadStatusStrip1.SetSpring(Me.uxVideos, False)
        Me.uxVideos.Text = "View Tutorial"
        '
        'TitleWaveTitleSearch
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1099, 617)
        Me.Controls.Add(Me.RadStatusStrip1)
        Me.Controls.Add(Me.uxControlPanel)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "TitleWaveTitleSearch"
        Me.RootElement.ApplyShapeToControl = True
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "TitleWave Title Search"
        CType(Me.uxControlPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxControlPanel.ResumeLayout(False)
        Me.uxControlPanel.PerformLayout()
        CType(Me.uxDates, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxDates.ResumeLayout(False)
        Me.uxDates.PerformLayout()
        CType(Me.ckLoanCmmitDeadline, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckSecondEscrowDeadlin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSecondEscDeadlineDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxSecondEscrowDeadlineDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckisRefinance, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxInspectionDeadline, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxLoanCommitmentDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxSpecialEffDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxEscrowDeadlineApplicable, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblLoanComitDeadlineDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblEscrowDeadline, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxEscrowDeadlineDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxRefreshOrders, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnCredentials, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxCompany, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxOrderTypesLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxOrderTypesDropDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxProductType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxCounty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxUnderWriter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxNeedByDateLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxNeedByDatePicker, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxHighPriority, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxInstructionsLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxInstructionsTextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxGetTitleSearchButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxTitleSearchDocumentsGroupBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxTitleSearchDocumentsGroupBox.ResumeLayout(False)
        CType(Me.uxTitleSearchDocumentsGridView.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxTitleSearchDocumentsGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadStatusStrip1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ImageList1 As ImageList
    Friend WithEvents uxControlPanel As Telerik.WinControls.UI.RadPanel
    Friend WithEvents uxProductType As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents RadLabel3 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxCounty As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents RadLabel2 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxUnderWriter As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents RadLabel1 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxNeedByDateLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxNeedByDatePicker As Telerik.WinControls.UI.RadDateTimePicker
    Friend WithEvents uxHighPriority As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents uxInstructionsLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxInstructionsTextBox As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uxOrderTypesDropDown As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents uxOrderTypesLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxGetTitleSearchButton As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxTitleSearchDocumentsGroupBox As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents uxTitleSearchDocumentsGridView As Telerik.WinControls.UI.RadGridView
    Friend WithEvents OpenFileDialog1 As OpenFileDialog
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents uxCompany As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents RadLabel4 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents btnCredentials As Telerik.WinControls.UI.RadButton
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents uxRefreshOrders As Telerik.WinControls.UI.RadButton
    Friend WithEvents RadStatusStrip1 As Telerik.WinControls.UI.RadStatusStrip
    Friend WithEvents uxUserLabel As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents uxUser As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents CommandBarSeparator1 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents uxDocsInCloudLabel As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents uxDocsInCloud As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents uxPartnerLoginSep As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents uxPartnerLoginLabel As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents uxPartnerLogin As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents uxVideos As Telerik.WinControls.UI.RadButtonElement
    Friend WithEvents RadLabelElement1 As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents uxDates As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents uxLoanCommitmentDate As Telerik.WinControls.UI.RadDateTimePicker
    Friend WithEvents RadLabel5 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxSpecialEffDate As Telerik.WinControls.UI.RadDateTimePicker
    Friend WithEvents uxEscrowDeadlineApplicable As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents lblLoanComitDeadlineDate As Telerik.WinControls.UI.RadLabel
    Friend WithEvents lblEscrowDeadline As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxEscrowDeadlineDate As Telerik.WinControls.UI.RadDateTimePicker
    Friend WithEvents uxInspectionDeadline As Telerik.WinControls.UI.RadDateTimePicker
    Friend WithEvents RadLabel6 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents ckisRefinance As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents ckSecondEscrowDeadlin As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents lblSecondEscDeadlineDate As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxSecondEscrowDeadlineDate As Telerik.WinControls.UI.RadDateTimePicker
    Friend WithEvents ckLoanCmmitDeadline As Telerik.WinControls.UI.RadCheckBox
End Class
