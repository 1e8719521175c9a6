Partial Class FATICUWR
    Inherits Telerik.WinControls.UI.RadForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim GridViewCheckBoxColumn1 As Telerik.WinControls.UI.GridViewCheckBoxColumn = New Telerik.WinControls.UI.GridViewCheckBoxColumn()
        Dim GridViewTextBoxColumn1 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn2 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim SortDescriptor1 As Telerik.WinControls.Data.SortDescriptor = New Telerik.WinControls.Data.SortDescriptor()
        Dim TableViewDefinition1 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim GridViewTextBoxColumn3 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn4 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn5 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn6 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn7 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn8 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewCommandColumn1 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim TableViewDefinition2 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim GridViewCheckBoxColumn2 As Telerik.WinControls.UI.GridViewCheckBoxColumn = New Telerik.WinControls.UI.GridViewCheckBoxColumn()
        Dim GridViewTextBoxColumn9 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewComboBoxColumn1 As Telerik.WinControls.UI.GridViewComboBoxColumn = New Telerik.WinControls.UI.GridViewComboBoxColumn()
        Dim GridViewTextBoxColumn10 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn11 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim TableViewDefinition3 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.RadLabel15 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel14 = New Telerik.WinControls.UI.RadLabel()
        Me.ckhighLiability = New Telerik.WinControls.UI.RadCheckBox()
        Me.ckotherRequests = New Telerik.WinControls.UI.RadCheckBox()
        Me.RadPanel2 = New Telerik.WinControls.UI.RadPanel()
        Me.txtRequestDetails = New Telerik.WinControls.UI.RadTextBox()
        Me.RadPanel1 = New Telerik.WinControls.UI.RadPanel()
        Me.txtRiskSummary = New Telerik.WinControls.UI.RadTextBox()
        Me.txtOtherUseOfLand = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel13 = New Telerik.WinControls.UI.RadLabel()
        Me.uxSurveyDate = New Telerik.WinControls.UI.RadDateTimePicker()
        Me.RadLabel12 = New Telerik.WinControls.UI.RadLabel()
        Me.uxInspectionDate = New Telerik.WinControls.UI.RadDateTimePicker()
        Me.RadLabel10 = New Telerik.WinControls.UI.RadLabel()
        Me.uxInspection = New Telerik.WinControls.UI.RadDropDownList()
        Me.RadLabel9 = New Telerik.WinControls.UI.RadLabel()
        Me.uxCurrentuse = New Telerik.WinControls.UI.RadDropDownList()
        Me.RadLabel8 = New Telerik.WinControls.UI.RadLabel()
        Me.uxMultisite = New Telerik.WinControls.UI.RadDropDownList()
        Me.RadLabel7 = New Telerik.WinControls.UI.RadLabel()
        Me.uxMortgModification = New Telerik.WinControls.UI.RadDropDownList()
        Me.RadLabel6 = New Telerik.WinControls.UI.RadLabel()
        Me.uxSurvey = New Telerik.WinControls.UI.RadDropDownList()
        Me.RadLabel5 = New Telerik.WinControls.UI.RadLabel()
        Me.UxOtherTransaction = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel4 = New Telerik.WinControls.UI.RadLabel()
        Me.uxTransactionType = New Telerik.WinControls.UI.RadDropDownList()
        Me.RadLabel3 = New Telerik.WinControls.UI.RadLabel()
        Me.uxClosingDate = New Telerik.WinControls.UI.RadDateTimePicker()
        Me.RadLabel2 = New Telerik.WinControls.UI.RadLabel()
        Me.txtRequestName = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel1 = New Telerik.WinControls.UI.RadLabel()
        Me.pnlPage1 = New Telerik.WinControls.UI.RadPanel()
        Me.uxMaxLiablityAmount = New Telerik.WinControls.UI.RadSpinEditor()
        Me.RadLabel11 = New Telerik.WinControls.UI.RadLabel()
        Me.uxInitializeWaitingBar = New Telerik.WinControls.UI.RadWaitingBar()
        Me.DotsRingWaitingBarIndicatorElement1 = New Telerik.WinControls.UI.DotsRingWaitingBarIndicatorElement()
        Me.RadGroupBox5 = New Telerik.WinControls.UI.RadGroupBox()
        Me.RadLabel29 = New Telerik.WinControls.UI.RadLabel()
        Me.UxFirm = New Telerik.WinControls.UI.RadDropDownList()
        Me.RadLabel30 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel31 = New Telerik.WinControls.UI.RadLabel()
        Me.uxUnderwriter = New Telerik.WinControls.UI.RadDropDownList()
        Me.uxOffice = New Telerik.WinControls.UI.RadDropDownList()
        Me.btnNext = New Telerik.WinControls.UI.RadButton()
        Me.btnBack = New Telerik.WinControls.UI.RadButton()
        Me.pnlPage2 = New Telerik.WinControls.UI.RadPanel()
        Me.RadGroupBox1 = New Telerik.WinControls.UI.RadGroupBox()
        Me.rgEndorsements = New Telerik.WinControls.UI.RadGridView()
        Me.btnClear = New Telerik.WinControls.UI.RadButton()
        Me.btnAdd = New Telerik.WinControls.UI.RadButton()
        Me.uxOther = New Telerik.WinControls.UI.RadCheckBox()
        Me.uxLease = New Telerik.WinControls.UI.RadCheckBox()
        Me.uxFee = New Telerik.WinControls.UI.RadCheckBox()
        Me.uxPolicyAmount = New Telerik.WinControls.UI.RadSpinEditor()
        Me.uxPolicyType = New Telerik.WinControls.UI.RadDropDownList()
        Me.uxNameofInsured = New Telerik.WinControls.UI.RadTextBox()
        Me.uxExceptionsDeleted = New Telerik.WinControls.UI.RadTextBox()
        Me.uxOtherEstate = New Telerik.WinControls.UI.RadTextBox()
        Me.txtOtherPolicyType = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel23 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel22 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel21 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel20 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel19 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel18 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel17 = New Telerik.WinControls.UI.RadLabel()
        Me.lblState = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel16 = New Telerik.WinControls.UI.RadLabel()
        Me.rgPolicies = New Telerik.WinControls.UI.RadGridView()
        Me.pnlPage3 = New Telerik.WinControls.UI.RadPanel()
        Me.RadGroupBox2 = New Telerik.WinControls.UI.RadGroupBox()
        Me.uxSubmitUWR = New Telerik.WinControls.UI.RadButton()
        Me.uxApprover = New Telerik.WinControls.UI.RadDropDownList()
        Me.txtEmail = New Telerik.WinControls.UI.RadTextBox()
        Me.txtLastName = New Telerik.WinControls.UI.RadTextBox()
        Me.txtFirstName = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel28 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel27 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel26 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel25 = New Telerik.WinControls.UI.RadLabel()
        Me.uxDocsGridView = New Telerik.WinControls.UI.RadGridView()
        Me.uxUploadDocumentsButton = New Telerik.WinControls.UI.RadButton()
        Me.RadLabel24 = New Telerik.WinControls.UI.RadLabel()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckhighLiability, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckotherRequests, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadPanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadPanel2.SuspendLayout()
        CType(Me.txtRequestDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadPanel1.SuspendLayout()
        CType(Me.txtRiskSummary, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOtherUseOfLand, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxSurveyDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxInspectionDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxInspection, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxCurrentuse, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxMultisite, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxMortgModification, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxSurvey, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UxOtherTransaction, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxTransactionType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxClosingDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRequestName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlPage1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlPage1.SuspendLayout()
        CType(Me.uxMaxLiablityAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxInitializeWaitingBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGroupBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadGroupBox5.SuspendLayout()
        CType(Me.RadLabel29, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UxFirm, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel30, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel31, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxUnderwriter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxOffice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnNext, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnBack, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlPage2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlPage2.SuspendLayout()
        CType(Me.RadGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadGroupBox1.SuspendLayout()
        CType(Me.rgEndorsements, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rgEndorsements.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnClear, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnAdd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxOther, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxLease, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxFee, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxPolicyAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxPolicyType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxNameofInsured, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxExceptionsDeleted, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxOtherEstate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOtherPolicyType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblState, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rgPolicies, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rgPolicies.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlPage3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlPage3.SuspendLayout()
        CType(Me.RadGroupBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadGroupBox2.SuspendLayout()
        CType(Me.uxSubmitUWR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxApprover, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEmail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLastName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFirstName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel28, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel27, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel26, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel25, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxDocsGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxDocsGridView.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxUploadDocumentsButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.jalsalor_250
        Me.PictureBox1.Location = New System.Drawing.Point(6, 10)
        Me.PictureBox1.Margin = New System.Windows.Forms.Padding(1)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(250, 150)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 72
        Me.PictureBox1.TabStop = False
        '
        'RadLabel15
        '
        Me.RadLabel15.Font = New System.Drawing.Font("Segoe UI", 9.25!)
        Me.RadLabel15.Location = New System.Drawing.Point(3, 26)
        Me.RadLabel15.Name = "RadLabel15"
        Me.RadLabel15.Size = New System.Drawing.Size(424, 36)
        Me.RadLabel15.TabIndex = 42
        Me.RadLabel15.Text = "Please enter the details of your request below or upload a document with" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "the deta" &
    "ils of your request"
        '
        'RadLabel14
        '
        Me.RadLabel14.Font = New System.Drawing.Font("Segoe UI", 9.25!)
        Me.RadLabel14.Location = New System.Drawing.Point(3, 27)
        Me.RadLabel14.Name = "RadLabel14"
        Me.RadLabel14.Size = New System.Drawing.Size(486, 53)
        Me.RadLabel14.TabIndex = 42
        Me.RadLabel14.Text = "Risk Definition: If the Estimated Total Liability amount is more than your" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "author" &
    "ity limit, please specify all relevant information with relevant details (includ" &
    "ing " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Proposed Policies)"
        '
        'ckhighLiability
        '
        Me.ckhighLiability.Location = New System.Drawing.Point(3, 3)
        Me.ckhighLiability.Name = "ckhighLiability"
        Me.ckhighLiability.Size = New System.Drawing.Size(282, 18)
        Me.ckhighLiability.TabIndex = 41
        Me.ckhighLiability.Text = "Over Underwriting Limit or Considered High Liability"
        '
        'ckotherRequests
        '
        Me.ckotherRequests.Location = New System.Drawing.Point(3, 3)
        Me.ckotherRequests.Name = "ckotherRequests"
        Me.ckotherRequests.Size = New System.Drawing.Size(328, 18)
        Me.ckotherRequests.TabIndex = 41
        Me.ckotherRequests.Text = "Other Requests (CPL Modification, MLRA, Special Pricing, etc.)"
        '
        'RadPanel2
        '
        Me.RadPanel2.Controls.Add(Me.txtRequestDetails)
        Me.RadPanel2.Controls.Add(Me.RadLabel15)
        Me.RadPanel2.Controls.Add(Me.ckotherRequests)
        Me.RadPanel2.Location = New System.Drawing.Point(508, 268)
        Me.RadPanel2.Margin = New System.Windows.Forms.Padding(2)
        Me.RadPanel2.Name = "RadPanel2"
        Me.RadPanel2.Size = New System.Drawing.Size(511, 235)
        Me.RadPanel2.TabIndex = 100
        CType(Me.RadPanel2.GetChildAt(0).GetChildAt(1), Telerik.WinControls.Primitives.BorderPrimitive).Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        '
        'txtRequestDetails
        '
        Me.txtRequestDetails.Enabled = False
        Me.txtRequestDetails.Font = New System.Drawing.Font("Segoe UI", 9.25!)
        Me.txtRequestDetails.Location = New System.Drawing.Point(3, 76)
        Me.txtRequestDetails.Multiline = True
        Me.txtRequestDetails.Name = "txtRequestDetails"
        Me.txtRequestDetails.RootElement.StretchVertically = True
        Me.txtRequestDetails.Size = New System.Drawing.Size(502, 159)
        Me.txtRequestDetails.TabIndex = 43
        '
        'RadPanel1
        '
        Me.RadPanel1.Controls.Add(Me.txtRiskSummary)
        Me.RadPanel1.Controls.Add(Me.RadLabel14)
        Me.RadPanel1.Controls.Add(Me.ckhighLiability)
        Me.RadPanel1.Location = New System.Drawing.Point(8, 263)
        Me.RadPanel1.Margin = New System.Windows.Forms.Padding(2)
        Me.RadPanel1.Name = "RadPanel1"
        Me.RadPanel1.Size = New System.Drawing.Size(496, 243)
        Me.RadPanel1.TabIndex = 99
        CType(Me.RadPanel1.GetChildAt(0).GetChildAt(1), Telerik.WinControls.Primitives.BorderPrimitive).Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        '
        'txtRiskSummary
        '
        Me.txtRiskSummary.Font = New System.Drawing.Font("Segoe UI", 9.25!)
        Me.txtRiskSummary.Location = New System.Drawing.Point(3, 79)
        Me.txtRiskSummary.Multiline = True
        Me.txtRiskSummary.Name = "txtRiskSummary"
        Me.txtRiskSummary.RootElement.StretchVertically = True
        Me.txtRiskSummary.Size = New System.Drawing.Size(490, 161)
        Me.txtRiskSummary.TabIndex = 43
        '
        'txtOtherUseOfLand
        '
        Me.txtOtherUseOfLand.Font = New System.Drawing.Font("Segoe UI", 9.25!)
        Me.txtOtherUseOfLand.Location = New System.Drawing.Point(723, 186)
        Me.txtOtherUseOfLand.Name = "txtOtherUseOfLand"
        Me.txtOtherUseOfLand.Size = New System.Drawing.Size(176, 22)
        Me.txtOtherUseOfLand.TabIndex = 97
        '
        'RadLabel13
        '
        Me.RadLabel13.Font = New System.Drawing.Font("Segoe UI", 9.25!)
        Me.RadLabel13.Location = New System.Drawing.Point(628, 186)
        Me.RadLabel13.Name = "RadLabel13"
        Me.RadLabel13.Size = New System.Drawing.Size(92, 20)
        Me.RadLabel13.TabIndex = 96
        Me.RadLabel13.Text = "Please describe"
        '
        'uxSurveyDate
        '
        Me.uxSurveyDate.Font = New System.Drawing.Font("Segoe UI", 9.25!)
        Me.uxSurveyDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.uxSurveyDate.Location = New System.Drawing.Point(724, 211)
        Me.uxSurveyDate.Name = "uxSurveyDate"
        Me.uxSurveyDate.Size = New System.Drawing.Size(164, 22)
        Me.uxSurveyDate.TabIndex = 95
        Me.uxSurveyDate.TabStop = False
        Me.uxSurveyDate.Text = "4/12/2021"
        Me.uxSurveyDate.Value = New Date(2021, 4, 12, 15, 51, 22, 595)
        '
        'RadLabel12
        '
        Me.RadLabel12.Font = New System.Drawing.Font("Segoe UI", 9.25!)
        Me.RadLabel12.Location = New System.Drawing.Point(645, 211)
        Me.RadLabel12.Name = "RadLabel12"
        Me.RadLabel12.Size = New System.Drawing.Size(76, 20)
        Me.RadLabel12.TabIndex = 94
        Me.RadLabel12.Text = "Survey Date:"
        '
        'uxInspectionDate
        '
        Me.uxInspectionDate.Font = New System.Drawing.Font("Segoe UI", 9.25!)
        Me.uxInspectionDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.uxInspectionDate.Location = New System.Drawing.Point(725, 237)
        Me.uxInspectionDate.Name = "uxInspectionDate"
        Me.uxInspectionDate.Size = New System.Drawing.Size(164, 22)
        Me.uxInspectionDate.TabIndex = 92
        Me.uxInspectionDate.TabStop = False
        Me.uxInspectionDate.Text = "4/12/2021"
        Me.uxInspectionDate.Value = New Date(2021, 4, 12, 15, 51, 22, 595)
        '
        'RadLabel10
        '
        Me.RadLabel10.Font = New System.Drawing.Font("Segoe UI", 9.25!)
        Me.RadLabel10.Location = New System.Drawing.Point(626, 238)
        Me.RadLabel10.Name = "RadLabel10"
        Me.RadLabel10.Size = New System.Drawing.Size(97, 20)
        Me.RadLabel10.TabIndex = 91
        Me.RadLabel10.Text = "Inspection Date:"
        '
        'uxInspection
        '
        Me.uxInspection.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxInspection.Font = New System.Drawing.Font("Segoe UI", 9.25!)
        Me.uxInspection.Location = New System.Drawing.Point(419, 236)
        Me.uxInspection.Name = "uxInspection"
        Me.uxInspection.Size = New System.Drawing.Size(196, 22)
        Me.uxInspection.TabIndex = 90
        '
        'RadLabel9
        '
        Me.RadLabel9.Font = New System.Drawing.Font("Segoe UI", 9.25!)
        Me.RadLabel9.Location = New System.Drawing.Point(349, 237)
        Me.RadLabel9.Name = "RadLabel9"
        Me.RadLabel9.Size = New System.Drawing.Size(67, 20)
        Me.RadLabel9.TabIndex = 89
        Me.RadLabel9.Text = "Inspection:"
        '
        'uxCurrentuse
        '
        Me.uxCurrentuse.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxCurrentuse.Font = New System.Drawing.Font("Segoe UI", 9.25!)
        Me.uxCurrentuse.Location = New System.Drawing.Point(419, 184)
        Me.uxCurrentuse.Name = "uxCurrentuse"
        Me.uxCurrentuse.Size = New System.Drawing.Size(196, 22)
        Me.uxCurrentuse.TabIndex = 88
        '
        'RadLabel8
        '
        Me.RadLabel8.Font = New System.Drawing.Font("Segoe UI", 9.25!)
        Me.RadLabel8.Location = New System.Drawing.Point(296, 185)
        Me.RadLabel8.Name = "RadLabel8"
        Me.RadLabel8.Size = New System.Drawing.Size(120, 20)
        Me.RadLabel8.TabIndex = 87
        Me.RadLabel8.Text = "Current use of Land:"
        '
        'uxMultisite
        '
        Me.uxMultisite.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxMultisite.Font = New System.Drawing.Font("Segoe UI", 9.25!)
        Me.uxMultisite.Location = New System.Drawing.Point(419, 158)
        Me.uxMultisite.Name = "uxMultisite"
        Me.uxMultisite.Size = New System.Drawing.Size(196, 22)
        Me.uxMultisite.TabIndex = 86
        '
        'RadLabel7
        '
        Me.RadLabel7.Font = New System.Drawing.Font("Segoe UI", 9.25!)
        Me.RadLabel7.Location = New System.Drawing.Point(358, 158)
        Me.RadLabel7.Name = "RadLabel7"
        Me.RadLabel7.Size = New System.Drawing.Size(58, 20)
        Me.RadLabel7.TabIndex = 85
        Me.RadLabel7.Text = "Multisite:"
        '
        'uxMortgModification
        '
        Me.uxMortgModification.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxMortgModification.Font = New System.Drawing.Font("Segoe UI", 9.25!)
        Me.uxMortgModification.Location = New System.Drawing.Point(419, 132)
        Me.uxMortgModification.Name = "uxMortgModification"
        Me.uxMortgModification.Size = New System.Drawing.Size(196, 22)
        Me.uxMortgModification.TabIndex = 84
        '
        'RadLabel6
        '
        Me.RadLabel6.Font = New System.Drawing.Font("Segoe UI", 9.25!)
        Me.RadLabel6.Location = New System.Drawing.Point(276, 133)
        Me.RadLabel6.Name = "RadLabel6"
        Me.RadLabel6.Size = New System.Drawing.Size(142, 20)
        Me.RadLabel6.TabIndex = 83
        Me.RadLabel6.Text = "Mortgage Modification?"
        '
        'uxSurvey
        '
        Me.uxSurvey.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxSurvey.Font = New System.Drawing.Font("Segoe UI", 9.25!)
        Me.uxSurvey.Location = New System.Drawing.Point(419, 210)
        Me.uxSurvey.Name = "uxSurvey"
        Me.uxSurvey.Size = New System.Drawing.Size(196, 22)
        Me.uxSurvey.TabIndex = 82
        '
        'RadLabel5
        '
        Me.RadLabel5.Font = New System.Drawing.Font("Segoe UI", 9.25!)
        Me.RadLabel5.Location = New System.Drawing.Point(369, 211)
        Me.RadLabel5.Name = "RadLabel5"
        Me.RadLabel5.Size = New System.Drawing.Size(47, 20)
        Me.RadLabel5.TabIndex = 81
        Me.RadLabel5.Text = "Survey:"
        '
        'UxOtherTransaction
        '
        Me.UxOtherTransaction.Font = New System.Drawing.Font("Segoe UI", 9.25!)
        Me.UxOtherTransaction.Location = New System.Drawing.Point(723, 108)
        Me.UxOtherTransaction.Name = "UxOtherTransaction"
        Me.UxOtherTransaction.Size = New System.Drawing.Size(176, 22)
        Me.UxOtherTransaction.TabIndex = 80
        '
        'RadLabel4
        '
        Me.RadLabel4.Font = New System.Drawing.Font("Segoe UI", 9.25!)
        Me.RadLabel4.Location = New System.Drawing.Point(628, 108)
        Me.RadLabel4.Name = "RadLabel4"
        Me.RadLabel4.Size = New System.Drawing.Size(92, 20)
        Me.RadLabel4.TabIndex = 79
        Me.RadLabel4.Text = "Please describe"
        '
        'uxTransactionType
        '
        Me.uxTransactionType.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxTransactionType.Font = New System.Drawing.Font("Segoe UI", 9.25!)
        Me.uxTransactionType.Location = New System.Drawing.Point(420, 106)
        Me.uxTransactionType.Name = "uxTransactionType"
        Me.uxTransactionType.Size = New System.Drawing.Size(196, 22)
        Me.uxTransactionType.TabIndex = 78
        '
        'RadLabel3
        '
        Me.RadLabel3.Font = New System.Drawing.Font("Segoe UI", 9.25!)
        Me.RadLabel3.Location = New System.Drawing.Point(314, 108)
        Me.RadLabel3.Name = "RadLabel3"
        Me.RadLabel3.Size = New System.Drawing.Size(104, 20)
        Me.RadLabel3.TabIndex = 77
        Me.RadLabel3.Text = "Transaction Type:"
        '
        'uxClosingDate
        '
        Me.uxClosingDate.Font = New System.Drawing.Font("Segoe UI", 9.25!)
        Me.uxClosingDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.uxClosingDate.Location = New System.Drawing.Point(421, 44)
        Me.uxClosingDate.Name = "uxClosingDate"
        Me.uxClosingDate.Size = New System.Drawing.Size(164, 22)
        Me.uxClosingDate.TabIndex = 76
        Me.uxClosingDate.TabStop = False
        Me.uxClosingDate.Text = "4/12/2021"
        Me.uxClosingDate.Value = New Date(2021, 4, 12, 15, 51, 22, 595)
        '
        'RadLabel2
        '
        Me.RadLabel2.Font = New System.Drawing.Font("Segoe UI", 9.25!)
        Me.RadLabel2.Location = New System.Drawing.Point(311, 45)
        Me.RadLabel2.Name = "RadLabel2"
        Me.RadLabel2.Size = New System.Drawing.Size(109, 19)
        Me.RadLabel2.TabIndex = 75
        Me.RadLabel2.Text = "<html><color=Red>*<color=Black>Est. Closing Date: </html>"
        '
        'txtRequestName
        '
        Me.txtRequestName.Font = New System.Drawing.Font("Segoe UI", 9.25!)
        Me.txtRequestName.Location = New System.Drawing.Point(419, 13)
        Me.txtRequestName.Name = "txtRequestName"
        Me.txtRequestName.Size = New System.Drawing.Size(196, 22)
        Me.txtRequestName.TabIndex = 74
        '
        'RadLabel1
        '
        Me.RadLabel1.Font = New System.Drawing.Font("Segoe UI", 9.25!)
        Me.RadLabel1.Location = New System.Drawing.Point(319, 13)
        Me.RadLabel1.Name = "RadLabel1"
        Me.RadLabel1.Size = New System.Drawing.Size(97, 19)
        Me.RadLabel1.TabIndex = 73
        Me.RadLabel1.Text = "<html><color=Red>*<color=Black>Request Name: </html>"
        '
        'pnlPage1
        '
        Me.pnlPage1.Controls.Add(Me.uxMaxLiablityAmount)
        Me.pnlPage1.Controls.Add(Me.RadLabel11)
        Me.pnlPage1.Controls.Add(Me.uxInitializeWaitingBar)
        Me.pnlPage1.Controls.Add(Me.RadGroupBox5)
        Me.pnlPage1.Controls.Add(Me.uxInspectionDate)
        Me.pnlPage1.Controls.Add(Me.RadLabel7)
        Me.pnlPage1.Controls.Add(Me.PictureBox1)
        Me.pnlPage1.Controls.Add(Me.RadPanel2)
        Me.pnlPage1.Controls.Add(Me.RadLabel1)
        Me.pnlPage1.Controls.Add(Me.RadPanel1)
        Me.pnlPage1.Controls.Add(Me.txtRequestName)
        Me.pnlPage1.Controls.Add(Me.RadLabel2)
        Me.pnlPage1.Controls.Add(Me.txtOtherUseOfLand)
        Me.pnlPage1.Controls.Add(Me.uxClosingDate)
        Me.pnlPage1.Controls.Add(Me.RadLabel13)
        Me.pnlPage1.Controls.Add(Me.RadLabel3)
        Me.pnlPage1.Controls.Add(Me.uxSurveyDate)
        Me.pnlPage1.Controls.Add(Me.uxTransactionType)
        Me.pnlPage1.Controls.Add(Me.RadLabel12)
        Me.pnlPage1.Controls.Add(Me.RadLabel4)
        Me.pnlPage1.Controls.Add(Me.UxOtherTransaction)
        Me.pnlPage1.Controls.Add(Me.RadLabel5)
        Me.pnlPage1.Controls.Add(Me.RadLabel10)
        Me.pnlPage1.Controls.Add(Me.uxSurvey)
        Me.pnlPage1.Controls.Add(Me.uxInspection)
        Me.pnlPage1.Controls.Add(Me.RadLabel6)
        Me.pnlPage1.Controls.Add(Me.RadLabel9)
        Me.pnlPage1.Controls.Add(Me.uxMortgModification)
        Me.pnlPage1.Controls.Add(Me.uxCurrentuse)
        Me.pnlPage1.Controls.Add(Me.RadLabel8)
        Me.pnlPage1.Controls.Add(Me.uxMultisite)
        Me.pnlPage1.Location = New System.Drawing.Point(4, 12)
        Me.pnlPage1.Name = "pnlPage1"
        Me.pnlPage1.Size = New System.Drawing.Size(1028, 515)
        Me.pnlPage1.TabIndex = 101
        '
        'uxMaxLiablityAmount
        '
        Me.uxMaxLiablityAmount.DecimalPlaces = 2
        Me.uxMaxLiablityAmount.Font = New System.Drawing.Font("Segoe UI", 9.25!)
        Me.uxMaxLiablityAmount.Location = New System.Drawing.Point(421, 77)
        Me.uxMaxLiablityAmount.Maximum = New Decimal(New Integer() {276447231, 23283, 0, 131072})
        Me.uxMaxLiablityAmount.Name = "uxMaxLiablityAmount"
        Me.uxMaxLiablityAmount.Size = New System.Drawing.Size(194, 22)
        Me.uxMaxLiablityAmount.TabIndex = 103
        Me.uxMaxLiablityAmount.ThousandsSeparator = True
        '
        'RadLabel11
        '
        Me.RadLabel11.Font = New System.Drawing.Font("Segoe UI", 9.25!)
        Me.RadLabel11.Location = New System.Drawing.Point(292, 77)
        Me.RadLabel11.Name = "RadLabel11"
        Me.RadLabel11.Size = New System.Drawing.Size(128, 20)
        Me.RadLabel11.TabIndex = 102
        Me.RadLabel11.Text = "Max Liability Amount:"
        '
        'uxInitializeWaitingBar
        '
        Me.uxInitializeWaitingBar.BackColor = System.Drawing.Color.White
        Me.uxInitializeWaitingBar.Location = New System.Drawing.Point(832, 22)
        Me.uxInitializeWaitingBar.Name = "uxInitializeWaitingBar"
        Me.uxInitializeWaitingBar.Size = New System.Drawing.Size(70, 70)
        Me.uxInitializeWaitingBar.TabIndex = 1
        Me.uxInitializeWaitingBar.Text = "RadWaitingBar1"
        Me.uxInitializeWaitingBar.Visible = False
        Me.uxInitializeWaitingBar.WaitingIndicators.Add(Me.DotsRingWaitingBarIndicatorElement1)
        Me.uxInitializeWaitingBar.WaitingSpeed = 50
        Me.uxInitializeWaitingBar.WaitingStyle = CType(7, Telerik.WinControls.Enumerations.WaitingBarStyles)
        '
        'DotsRingWaitingBarIndicatorElement1
        '
        Me.DotsRingWaitingBarIndicatorElement1.Name = "DotsRingWaitingBarIndicatorElement1"
        '
        'RadGroupBox5
        '
        Me.RadGroupBox5.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RadGroupBox5.Controls.Add(Me.RadLabel29)
        Me.RadGroupBox5.Controls.Add(Me.UxFirm)
        Me.RadGroupBox5.Controls.Add(Me.RadLabel30)
        Me.RadGroupBox5.Controls.Add(Me.RadLabel31)
        Me.RadGroupBox5.Controls.Add(Me.uxUnderwriter)
        Me.RadGroupBox5.Controls.Add(Me.uxOffice)
        Me.RadGroupBox5.HeaderText = "Firm"
        Me.RadGroupBox5.Location = New System.Drawing.Point(639, 3)
        Me.RadGroupBox5.Name = "RadGroupBox5"
        Me.RadGroupBox5.Size = New System.Drawing.Size(380, 99)
        Me.RadGroupBox5.TabIndex = 101
        Me.RadGroupBox5.Text = "Firm"
        '
        'RadLabel29
        '
        Me.RadLabel29.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel29.Location = New System.Drawing.Point(9, 18)
        Me.RadLabel29.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel29.Name = "RadLabel29"
        Me.RadLabel29.Size = New System.Drawing.Size(39, 20)
        Me.RadLabel29.TabIndex = 74
        Me.RadLabel29.Text = "<html>Firm:<color=Red>*</html>"
        '
        'UxFirm
        '
        Me.UxFirm.DropDownMinSize = New System.Drawing.Size(380, 0)
        Me.UxFirm.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.UxFirm.Font = New System.Drawing.Font("Segoe UI", 8.5!)
        Me.UxFirm.Location = New System.Drawing.Point(59, 17)
        Me.UxFirm.Margin = New System.Windows.Forms.Padding(1)
        Me.UxFirm.Name = "UxFirm"
        Me.UxFirm.Size = New System.Drawing.Size(315, 21)
        Me.UxFirm.TabIndex = 73
        CType(Me.UxFirm.GetChildAt(0), Telerik.WinControls.UI.RadDropDownListElement).DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        '
        'RadLabel30
        '
        Me.RadLabel30.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel30.Location = New System.Drawing.Point(11, 75)
        Me.RadLabel30.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel30.Name = "RadLabel30"
        Me.RadLabel30.Size = New System.Drawing.Size(82, 21)
        Me.RadLabel30.TabIndex = 72
        Me.RadLabel30.Text = "Underwriter:"
        '
        'RadLabel31
        '
        Me.RadLabel31.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel31.Location = New System.Drawing.Point(11, 46)
        Me.RadLabel31.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel31.Name = "RadLabel31"
        Me.RadLabel31.Size = New System.Drawing.Size(48, 20)
        Me.RadLabel31.TabIndex = 46
        Me.RadLabel31.Text = "<html>Office:<color=Red>*</html>"
        '
        'uxUnderwriter
        '
        Me.uxUnderwriter.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxUnderwriter.Font = New System.Drawing.Font("Segoe UI", 8.5!)
        Me.uxUnderwriter.Location = New System.Drawing.Point(95, 70)
        Me.uxUnderwriter.Margin = New System.Windows.Forms.Padding(1)
        Me.uxUnderwriter.Name = "uxUnderwriter"
        Me.uxUnderwriter.Size = New System.Drawing.Size(281, 21)
        Me.uxUnderwriter.TabIndex = 71
        '
        'uxOffice
        '
        Me.uxOffice.DropDownMinSize = New System.Drawing.Size(380, 0)
        Me.uxOffice.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxOffice.Font = New System.Drawing.Font("Segoe UI", 8.5!)
        Me.uxOffice.Location = New System.Drawing.Point(61, 44)
        Me.uxOffice.Margin = New System.Windows.Forms.Padding(1)
        Me.uxOffice.Name = "uxOffice"
        Me.uxOffice.Size = New System.Drawing.Size(315, 21)
        Me.uxOffice.TabIndex = 44
        CType(Me.uxOffice.GetChildAt(0), Telerik.WinControls.UI.RadDropDownListElement).DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        '
        'btnNext
        '
        Me.btnNext.Font = New System.Drawing.Font("Segoe UI", 10.25!, System.Drawing.FontStyle.Bold)
        Me.btnNext.Location = New System.Drawing.Point(911, 539)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Size = New System.Drawing.Size(101, 24)
        Me.btnNext.TabIndex = 102
        Me.btnNext.Text = "Next"
        '
        'btnBack
        '
        Me.btnBack.Font = New System.Drawing.Font("Segoe UI", 10.25!, System.Drawing.FontStyle.Bold)
        Me.btnBack.Location = New System.Drawing.Point(796, 539)
        Me.btnBack.Name = "btnBack"
        Me.btnBack.Size = New System.Drawing.Size(101, 24)
        Me.btnBack.TabIndex = 103
        Me.btnBack.Text = "Back"
        '
        'pnlPage2
        '
        Me.pnlPage2.Controls.Add(Me.RadGroupBox1)
        Me.pnlPage2.Controls.Add(Me.rgPolicies)
        Me.pnlPage2.Location = New System.Drawing.Point(3, 6)
        Me.pnlPage2.Name = "pnlPage2"
        Me.pnlPage2.Size = New System.Drawing.Size(1020, 518)
        Me.pnlPage2.TabIndex = 104
        '
        'RadGroupBox1
        '
        Me.RadGroupBox1.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RadGroupBox1.Controls.Add(Me.rgEndorsements)
        Me.RadGroupBox1.Controls.Add(Me.btnClear)
        Me.RadGroupBox1.Controls.Add(Me.btnAdd)
        Me.RadGroupBox1.Controls.Add(Me.uxOther)
        Me.RadGroupBox1.Controls.Add(Me.uxLease)
        Me.RadGroupBox1.Controls.Add(Me.uxFee)
        Me.RadGroupBox1.Controls.Add(Me.uxPolicyAmount)
        Me.RadGroupBox1.Controls.Add(Me.uxPolicyType)
        Me.RadGroupBox1.Controls.Add(Me.uxNameofInsured)
        Me.RadGroupBox1.Controls.Add(Me.uxExceptionsDeleted)
        Me.RadGroupBox1.Controls.Add(Me.uxOtherEstate)
        Me.RadGroupBox1.Controls.Add(Me.txtOtherPolicyType)
        Me.RadGroupBox1.Controls.Add(Me.RadLabel23)
        Me.RadGroupBox1.Controls.Add(Me.RadLabel22)
        Me.RadGroupBox1.Controls.Add(Me.RadLabel21)
        Me.RadGroupBox1.Controls.Add(Me.RadLabel20)
        Me.RadGroupBox1.Controls.Add(Me.RadLabel19)
        Me.RadGroupBox1.Controls.Add(Me.RadLabel18)
        Me.RadGroupBox1.Controls.Add(Me.RadLabel17)
        Me.RadGroupBox1.Controls.Add(Me.lblState)
        Me.RadGroupBox1.Controls.Add(Me.RadLabel16)
        Me.RadGroupBox1.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadGroupBox1.HeaderText = "Add Proposed Policies and Endorsements"
        Me.RadGroupBox1.Location = New System.Drawing.Point(5, 6)
        Me.RadGroupBox1.Name = "RadGroupBox1"
        Me.RadGroupBox1.Size = New System.Drawing.Size(1003, 348)
        Me.RadGroupBox1.TabIndex = 5
        Me.RadGroupBox1.Text = "Add Proposed Policies and Endorsements"
        '
        'rgEndorsements
        '
        Me.rgEndorsements.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.rgEndorsements.Location = New System.Drawing.Point(3, 164)
        '
        '
        '
        Me.rgEndorsements.MasterTemplate.AllowAddNewRow = False
        Me.rgEndorsements.MasterTemplate.AllowColumnChooser = False
        Me.rgEndorsements.MasterTemplate.AllowColumnReorder = False
        Me.rgEndorsements.MasterTemplate.AllowDeleteRow = False
        Me.rgEndorsements.MasterTemplate.AutoGenerateColumns = False
        Me.rgEndorsements.MasterTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        GridViewCheckBoxColumn1.HeaderText = "Select"
        GridViewCheckBoxColumn1.Name = "Select"
        GridViewCheckBoxColumn1.SortOrder = Telerik.WinControls.UI.RadSortOrder.Descending
        GridViewCheckBoxColumn1.Width = 66
        GridViewTextBoxColumn1.FieldName = "Description"
        GridViewTextBoxColumn1.HeaderText = "Endorsement Name"
        GridViewTextBoxColumn1.Name = "Description"
        GridViewTextBoxColumn1.ReadOnly = True
        GridViewTextBoxColumn1.Width = 913
        GridViewTextBoxColumn2.FieldName = "TypeId"
        GridViewTextBoxColumn2.HeaderText = "TypeId"
        GridViewTextBoxColumn2.IsVisible = False
        GridViewTextBoxColumn2.Name = "TypeId"
        GridViewTextBoxColumn2.ReadOnly = True
        GridViewTextBoxColumn2.VisibleInColumnChooser = False
        GridViewTextBoxColumn2.Width = 161
        Me.rgEndorsements.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewCheckBoxColumn1, GridViewTextBoxColumn1, GridViewTextBoxColumn2})
        Me.rgEndorsements.MasterTemplate.EnableGrouping = False
        SortDescriptor1.Direction = System.ComponentModel.ListSortDirection.Descending
        SortDescriptor1.PropertyName = "Select"
        Me.rgEndorsements.MasterTemplate.SortDescriptors.AddRange(New Telerik.WinControls.Data.SortDescriptor() {SortDescriptor1})
        Me.rgEndorsements.MasterTemplate.ViewDefinition = TableViewDefinition1
        Me.rgEndorsements.Name = "rgEndorsements"
        Me.rgEndorsements.Size = New System.Drawing.Size(999, 146)
        Me.rgEndorsements.TabIndex = 6
        '
        'btnClear
        '
        Me.btnClear.Font = New System.Drawing.Font("Segoe UI", 10.25!, System.Drawing.FontStyle.Bold)
        Me.btnClear.Location = New System.Drawing.Point(904, 314)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(82, 24)
        Me.btnClear.TabIndex = 19
        Me.btnClear.Text = "Clear"
        '
        'btnAdd
        '
        Me.btnAdd.Font = New System.Drawing.Font("Segoe UI", 10.25!, System.Drawing.FontStyle.Bold)
        Me.btnAdd.Location = New System.Drawing.Point(805, 314)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(93, 24)
        Me.btnAdd.TabIndex = 18
        Me.btnAdd.Text = "Add Policy"
        '
        'uxOther
        '
        Me.uxOther.Font = New System.Drawing.Font("Segoe UI", 9.25!)
        Me.uxOther.Location = New System.Drawing.Point(240, 138)
        Me.uxOther.Name = "uxOther"
        Me.uxOther.Size = New System.Drawing.Size(53, 20)
        Me.uxOther.TabIndex = 17
        Me.uxOther.Text = "Other"
        '
        'uxLease
        '
        Me.uxLease.Font = New System.Drawing.Font("Segoe UI", 9.25!)
        Me.uxLease.Location = New System.Drawing.Point(170, 138)
        Me.uxLease.Name = "uxLease"
        Me.uxLease.Size = New System.Drawing.Size(52, 20)
        Me.uxLease.TabIndex = 16
        Me.uxLease.Text = "Lease"
        '
        'uxFee
        '
        Me.uxFee.Font = New System.Drawing.Font("Segoe UI", 9.25!)
        Me.uxFee.Location = New System.Drawing.Point(107, 138)
        Me.uxFee.Name = "uxFee"
        Me.uxFee.Size = New System.Drawing.Size(40, 20)
        Me.uxFee.TabIndex = 15
        Me.uxFee.Text = "Fee"
        '
        'uxPolicyAmount
        '
        Me.uxPolicyAmount.DecimalPlaces = 2
        Me.uxPolicyAmount.Font = New System.Drawing.Font("Segoe UI", 9.25!)
        Me.uxPolicyAmount.Location = New System.Drawing.Point(107, 82)
        Me.uxPolicyAmount.Maximum = New Decimal(New Integer() {-727379969, 232, 0, 131072})
        Me.uxPolicyAmount.Name = "uxPolicyAmount"
        Me.uxPolicyAmount.Size = New System.Drawing.Size(188, 22)
        Me.uxPolicyAmount.TabIndex = 14
        Me.uxPolicyAmount.ThousandsSeparator = True
        '
        'uxPolicyType
        '
        Me.uxPolicyType.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxPolicyType.Font = New System.Drawing.Font("Segoe UI", 9.25!)
        Me.uxPolicyType.Location = New System.Drawing.Point(107, 55)
        Me.uxPolicyType.Name = "uxPolicyType"
        Me.uxPolicyType.Size = New System.Drawing.Size(224, 22)
        Me.uxPolicyType.TabIndex = 13
        '
        'uxNameofInsured
        '
        Me.uxNameofInsured.Font = New System.Drawing.Font("Segoe UI", 9.25!)
        Me.uxNameofInsured.Location = New System.Drawing.Point(107, 109)
        Me.uxNameofInsured.Name = "uxNameofInsured"
        Me.uxNameofInsured.Size = New System.Drawing.Size(458, 22)
        Me.uxNameofInsured.TabIndex = 12
        '
        'uxExceptionsDeleted
        '
        Me.uxExceptionsDeleted.Font = New System.Drawing.Font("Segoe UI", 9.25!)
        Me.uxExceptionsDeleted.Location = New System.Drawing.Point(571, 55)
        Me.uxExceptionsDeleted.Multiline = True
        Me.uxExceptionsDeleted.Name = "uxExceptionsDeleted"
        Me.uxExceptionsDeleted.RootElement.StretchVertically = True
        Me.uxExceptionsDeleted.Size = New System.Drawing.Size(424, 103)
        Me.uxExceptionsDeleted.TabIndex = 11
        '
        'uxOtherEstate
        '
        Me.uxOtherEstate.Enabled = False
        Me.uxOtherEstate.Font = New System.Drawing.Font("Segoe UI", 9.25!)
        Me.uxOtherEstate.Location = New System.Drawing.Point(351, 135)
        Me.uxOtherEstate.Multiline = True
        Me.uxOtherEstate.Name = "uxOtherEstate"
        Me.uxOtherEstate.RootElement.StretchVertically = True
        Me.uxOtherEstate.Size = New System.Drawing.Size(214, 25)
        Me.uxOtherEstate.TabIndex = 10
        '
        'txtOtherPolicyType
        '
        Me.txtOtherPolicyType.Font = New System.Drawing.Font("Segoe UI", 9.25!)
        Me.txtOtherPolicyType.Location = New System.Drawing.Point(398, 54)
        Me.txtOtherPolicyType.Multiline = True
        Me.txtOtherPolicyType.Name = "txtOtherPolicyType"
        Me.txtOtherPolicyType.RootElement.StretchVertically = True
        Me.txtOtherPolicyType.Size = New System.Drawing.Size(167, 47)
        Me.txtOtherPolicyType.TabIndex = 9
        '
        'RadLabel23
        '
        Me.RadLabel23.Font = New System.Drawing.Font("Segoe UI", 9.25!)
        Me.RadLabel23.Location = New System.Drawing.Point(574, 31)
        Me.RadLabel23.Name = "RadLabel23"
        Me.RadLabel23.Size = New System.Drawing.Size(182, 20)
        Me.RadLabel23.TabIndex = 8
        Me.RadLabel23.Text = "Exceptions deleted from policy:"
        '
        'RadLabel22
        '
        Me.RadLabel22.Font = New System.Drawing.Font("Segoe UI", 9.25!)
        Me.RadLabel22.Location = New System.Drawing.Point(298, 138)
        Me.RadLabel22.Name = "RadLabel22"
        Me.RadLabel22.Size = New System.Drawing.Size(58, 20)
        Me.RadLabel22.TabIndex = 7
        Me.RadLabel22.Text = "Describe:"
        '
        'RadLabel21
        '
        Me.RadLabel21.Font = New System.Drawing.Font("Segoe UI", 9.25!)
        Me.RadLabel21.Location = New System.Drawing.Point(337, 56)
        Me.RadLabel21.Name = "RadLabel21"
        Me.RadLabel21.Size = New System.Drawing.Size(58, 20)
        Me.RadLabel21.TabIndex = 6
        Me.RadLabel21.Text = "Describe:"
        '
        'RadLabel20
        '
        Me.RadLabel20.Font = New System.Drawing.Font("Segoe UI", 9.25!)
        Me.RadLabel20.Location = New System.Drawing.Point(9, 135)
        Me.RadLabel20.Name = "RadLabel20"
        Me.RadLabel20.Size = New System.Drawing.Size(97, 20)
        Me.RadLabel20.TabIndex = 5
        Me.RadLabel20.Text = "Estate / Interest:"
        '
        'RadLabel19
        '
        Me.RadLabel19.Font = New System.Drawing.Font("Segoe UI", 9.25!)
        Me.RadLabel19.Location = New System.Drawing.Point(13, 83)
        Me.RadLabel19.Name = "RadLabel19"
        Me.RadLabel19.Size = New System.Drawing.Size(91, 20)
        Me.RadLabel19.TabIndex = 4
        Me.RadLabel19.Text = "Policy Amount:"
        '
        'RadLabel18
        '
        Me.RadLabel18.Font = New System.Drawing.Font("Segoe UI", 9.25!)
        Me.RadLabel18.Location = New System.Drawing.Point(29, 57)
        Me.RadLabel18.Name = "RadLabel18"
        Me.RadLabel18.Size = New System.Drawing.Size(72, 20)
        Me.RadLabel18.TabIndex = 3
        Me.RadLabel18.Text = "Policy Type:"
        '
        'RadLabel17
        '
        Me.RadLabel17.Font = New System.Drawing.Font("Segoe UI", 9.25!)
        Me.RadLabel17.Location = New System.Drawing.Point(9, 111)
        Me.RadLabel17.Name = "RadLabel17"
        Me.RadLabel17.Size = New System.Drawing.Size(103, 20)
        Me.RadLabel17.TabIndex = 2
        Me.RadLabel17.Text = "Name of Insured:"
        '
        'lblState
        '
        Me.lblState.Font = New System.Drawing.Font("Segoe UI", 10.25!)
        Me.lblState.Location = New System.Drawing.Point(108, 31)
        Me.lblState.Name = "lblState"
        Me.lblState.Size = New System.Drawing.Size(45, 22)
        Me.lblState.TabIndex = 1
        Me.lblState.Text = "STATE"
        '
        'RadLabel16
        '
        Me.RadLabel16.Font = New System.Drawing.Font("Segoe UI", 9.25!)
        Me.RadLabel16.Location = New System.Drawing.Point(67, 31)
        Me.RadLabel16.Name = "RadLabel16"
        Me.RadLabel16.Size = New System.Drawing.Size(38, 20)
        Me.RadLabel16.TabIndex = 0
        Me.RadLabel16.Text = "State:"
        '
        'rgPolicies
        '
        Me.rgPolicies.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.rgPolicies.Location = New System.Drawing.Point(8, 360)
        '
        '
        '
        Me.rgPolicies.MasterTemplate.AllowAddNewRow = False
        Me.rgPolicies.MasterTemplate.AllowDeleteRow = False
        Me.rgPolicies.MasterTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        GridViewTextBoxColumn3.FieldName = "PolicyType"
        GridViewTextBoxColumn3.HeaderText = "Policy Type"
        GridViewTextBoxColumn3.Name = "PolicyType"
        GridViewTextBoxColumn3.ReadOnly = True
        GridViewTextBoxColumn3.Width = 142
        GridViewTextBoxColumn4.FieldName = "PolicyDescription"
        GridViewTextBoxColumn4.HeaderText = "Policy Description"
        GridViewTextBoxColumn4.Name = "PolicyDescription"
        GridViewTextBoxColumn4.ReadOnly = True
        GridViewTextBoxColumn4.Width = 142
        GridViewTextBoxColumn5.FieldName = "PolicyAmount"
        GridViewTextBoxColumn5.HeaderText = "Policy Amount"
        GridViewTextBoxColumn5.Name = "PolicyAmount"
        GridViewTextBoxColumn5.ReadOnly = True
        GridViewTextBoxColumn5.Width = 142
        GridViewTextBoxColumn6.FieldName = "Insured"
        GridViewTextBoxColumn6.HeaderText = "Name of Insured"
        GridViewTextBoxColumn6.Name = "Insured"
        GridViewTextBoxColumn6.ReadOnly = True
        GridViewTextBoxColumn6.Width = 142
        GridViewTextBoxColumn7.FieldName = "EstateInterest"
        GridViewTextBoxColumn7.HeaderText = "Estate/Interest"
        GridViewTextBoxColumn7.Name = "EstateInterest"
        GridViewTextBoxColumn7.ReadOnly = True
        GridViewTextBoxColumn7.Width = 142
        GridViewTextBoxColumn8.FieldName = "ExceptionDeleted"
        GridViewTextBoxColumn8.HeaderText = "Exception deleted \n from policy"
        GridViewTextBoxColumn8.Name = "ExceptionDeleted"
        GridViewTextBoxColumn8.ReadOnly = True
        GridViewTextBoxColumn8.Width = 202
        GridViewCommandColumn1.DefaultText = "Delete"
        GridViewCommandColumn1.FieldName = "Delete"
        GridViewCommandColumn1.HeaderText = String.Empty
        GridViewCommandColumn1.Name = "Delete"
        GridViewCommandColumn1.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewCommandColumn1.UseDefaultText = True
        GridViewCommandColumn1.Width = 77
        Me.rgPolicies.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewTextBoxColumn3, GridViewTextBoxColumn4, GridViewTextBoxColumn5, GridViewTextBoxColumn6, GridViewTextBoxColumn7, GridViewTextBoxColumn8, GridViewCommandColumn1})
        Me.rgPolicies.MasterTemplate.EnableGrouping = False
        Me.rgPolicies.MasterTemplate.ViewDefinition = TableViewDefinition2
        Me.rgPolicies.Name = "rgPolicies"
        Me.rgPolicies.ReadOnly = True
        Me.rgPolicies.Size = New System.Drawing.Size(1004, 149)
        Me.rgPolicies.TabIndex = 4
        '
        'pnlPage3
        '
        Me.pnlPage3.Controls.Add(Me.RadGroupBox2)
        Me.pnlPage3.Controls.Add(Me.uxDocsGridView)
        Me.pnlPage3.Controls.Add(Me.uxUploadDocumentsButton)
        Me.pnlPage3.Controls.Add(Me.RadLabel24)
        Me.pnlPage3.Location = New System.Drawing.Point(8, 4)
        Me.pnlPage3.Name = "pnlPage3"
        Me.pnlPage3.Size = New System.Drawing.Size(1015, 527)
        Me.pnlPage3.TabIndex = 105
        '
        'RadGroupBox2
        '
        Me.RadGroupBox2.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RadGroupBox2.Controls.Add(Me.uxSubmitUWR)
        Me.RadGroupBox2.Controls.Add(Me.uxApprover)
        Me.RadGroupBox2.Controls.Add(Me.txtEmail)
        Me.RadGroupBox2.Controls.Add(Me.txtLastName)
        Me.RadGroupBox2.Controls.Add(Me.txtFirstName)
        Me.RadGroupBox2.Controls.Add(Me.RadLabel28)
        Me.RadGroupBox2.Controls.Add(Me.RadLabel27)
        Me.RadGroupBox2.Controls.Add(Me.RadLabel26)
        Me.RadGroupBox2.Controls.Add(Me.RadLabel25)
        Me.RadGroupBox2.Font = New System.Drawing.Font("Segoe UI", 10.25!, System.Drawing.FontStyle.Bold)
        Me.RadGroupBox2.HeaderText = "Contact"
        Me.RadGroupBox2.Location = New System.Drawing.Point(10, 251)
        Me.RadGroupBox2.Name = "RadGroupBox2"
        Me.RadGroupBox2.Size = New System.Drawing.Size(955, 232)
        Me.RadGroupBox2.TabIndex = 83
        Me.RadGroupBox2.Text = "Contact"
        '
        'uxSubmitUWR
        '
        Me.uxSubmitUWR.Font = New System.Drawing.Font("Segoe UI", 9.25!, System.Drawing.FontStyle.Bold)
        Me.uxSubmitUWR.Location = New System.Drawing.Point(541, 82)
        Me.uxSubmitUWR.Name = "uxSubmitUWR"
        Me.uxSubmitUWR.Size = New System.Drawing.Size(146, 42)
        Me.uxSubmitUWR.TabIndex = 103
        Me.uxSubmitUWR.Text = "Create Request"
        '
        'uxApprover
        '
        Me.uxApprover.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxApprover.Font = New System.Drawing.Font("Segoe UI", 9.25!)
        Me.uxApprover.Location = New System.Drawing.Point(102, 137)
        Me.uxApprover.Name = "uxApprover"
        Me.uxApprover.Size = New System.Drawing.Size(234, 22)
        Me.uxApprover.TabIndex = 7
        '
        'txtEmail
        '
        Me.txtEmail.Font = New System.Drawing.Font("Segoe UI", 9.25!)
        Me.txtEmail.Location = New System.Drawing.Point(102, 108)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(234, 22)
        Me.txtEmail.TabIndex = 6
        '
        'txtLastName
        '
        Me.txtLastName.Font = New System.Drawing.Font("Segoe UI", 9.25!)
        Me.txtLastName.Location = New System.Drawing.Point(102, 80)
        Me.txtLastName.Name = "txtLastName"
        Me.txtLastName.Size = New System.Drawing.Size(234, 22)
        Me.txtLastName.TabIndex = 5
        '
        'txtFirstName
        '
        Me.txtFirstName.Font = New System.Drawing.Font("Segoe UI", 9.25!)
        Me.txtFirstName.Location = New System.Drawing.Point(102, 49)
        Me.txtFirstName.Name = "txtFirstName"
        Me.txtFirstName.Size = New System.Drawing.Size(234, 22)
        Me.txtFirstName.TabIndex = 4
        '
        'RadLabel28
        '
        Me.RadLabel28.Font = New System.Drawing.Font("Segoe UI", 9.25!)
        Me.RadLabel28.Location = New System.Drawing.Point(37, 139)
        Me.RadLabel28.Name = "RadLabel28"
        Me.RadLabel28.Size = New System.Drawing.Size(63, 19)
        Me.RadLabel28.TabIndex = 3
        Me.RadLabel28.Text = "<html><color=Red>*<color=Black>Approver:</html>"
        '
        'RadLabel27
        '
        Me.RadLabel27.Font = New System.Drawing.Font("Segoe UI", 9.25!)
        Me.RadLabel27.Location = New System.Drawing.Point(60, 108)
        Me.RadLabel27.Name = "RadLabel27"
        Me.RadLabel27.Size = New System.Drawing.Size(39, 20)
        Me.RadLabel27.TabIndex = 2
        Me.RadLabel27.Text = "Email:"
        '
        'RadLabel26
        '
        Me.RadLabel26.Font = New System.Drawing.Font("Segoe UI", 9.25!)
        Me.RadLabel26.Location = New System.Drawing.Point(32, 81)
        Me.RadLabel26.Name = "RadLabel26"
        Me.RadLabel26.Size = New System.Drawing.Size(69, 20)
        Me.RadLabel26.TabIndex = 1
        Me.RadLabel26.Text = "Last Name:"
        '
        'RadLabel25
        '
        Me.RadLabel25.Font = New System.Drawing.Font("Segoe UI", 9.25!)
        Me.RadLabel25.Location = New System.Drawing.Point(29, 50)
        Me.RadLabel25.Name = "RadLabel25"
        Me.RadLabel25.Size = New System.Drawing.Size(70, 20)
        Me.RadLabel25.TabIndex = 0
        Me.RadLabel25.Text = "First Name:"
        '
        'uxDocsGridView
        '
        Me.uxDocsGridView.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxDocsGridView.Location = New System.Drawing.Point(7, 38)
        Me.uxDocsGridView.Margin = New System.Windows.Forms.Padding(0)
        '
        '
        '
        Me.uxDocsGridView.MasterTemplate.AllowAddNewRow = False
        Me.uxDocsGridView.MasterTemplate.AllowDeleteRow = False
        Me.uxDocsGridView.MasterTemplate.AutoGenerateColumns = False
        Me.uxDocsGridView.MasterTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        GridViewCheckBoxColumn2.FieldName = "Selected"
        GridViewCheckBoxColumn2.HeaderText = String.Empty
        GridViewCheckBoxColumn2.Name = "Select"
        GridViewCheckBoxColumn2.Width = 22
        GridViewTextBoxColumn9.FieldName = "Name"
        GridViewTextBoxColumn9.HeaderText = "Document Name"
        GridViewTextBoxColumn9.Name = "DocName"
        GridViewTextBoxColumn9.ReadOnly = True
        GridViewTextBoxColumn9.Width = 328
        GridViewComboBoxColumn1.FieldName = "Type"
        GridViewComboBoxColumn1.HeaderText = "Type"
        GridViewComboBoxColumn1.MaxWidth = 200
        GridViewComboBoxColumn1.MinWidth = 200
        GridViewComboBoxColumn1.Name = "DocType"
        GridViewComboBoxColumn1.Width = 200
        GridViewTextBoxColumn10.FieldName = "Id"
        GridViewTextBoxColumn10.HeaderText = "DocumentId"
        GridViewTextBoxColumn10.IsVisible = False
        GridViewTextBoxColumn10.Name = "DocumentId"
        GridViewTextBoxColumn11.FieldName = "DisplayText"
        GridViewTextBoxColumn11.HeaderText = "Description"
        GridViewTextBoxColumn11.Name = "Description"
        GridViewTextBoxColumn11.Width = 410
        Me.uxDocsGridView.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewCheckBoxColumn2, GridViewTextBoxColumn9, GridViewComboBoxColumn1, GridViewTextBoxColumn10, GridViewTextBoxColumn11})
        Me.uxDocsGridView.MasterTemplate.EnableGrouping = False
        Me.uxDocsGridView.MasterTemplate.ShowRowHeaderColumn = False
        Me.uxDocsGridView.MasterTemplate.ViewDefinition = TableViewDefinition3
        Me.uxDocsGridView.Name = "uxDocsGridView"
        Me.uxDocsGridView.Size = New System.Drawing.Size(958, 203)
        Me.uxDocsGridView.TabIndex = 80
        '
        'uxUploadDocumentsButton
        '
        Me.uxUploadDocumentsButton.AutoSize = True
        Me.uxUploadDocumentsButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.uxUploadDocumentsButton.Image = My.Resources.Resources.attachment_icon
        Me.uxUploadDocumentsButton.Location = New System.Drawing.Point(966, 39)
        Me.uxUploadDocumentsButton.Margin = New System.Windows.Forms.Padding(1)
        Me.uxUploadDocumentsButton.Name = "uxUploadDocumentsButton"
        Me.uxUploadDocumentsButton.Size = New System.Drawing.Size(34, 34)
        Me.uxUploadDocumentsButton.TabIndex = 81
        Me.uxUploadDocumentsButton.TabStop = False
        '
        'RadLabel24
        '
        Me.RadLabel24.AutoSize = False
        Me.RadLabel24.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel24.Location = New System.Drawing.Point(7, 15)
        Me.RadLabel24.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel24.Name = "RadLabel24"
        Me.RadLabel24.Size = New System.Drawing.Size(81, 22)
        Me.RadLabel24.TabIndex = 82
        Me.RadLabel24.Text = "Documents:"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'ImageList1
        '
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'FATICUWR
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1036, 573)
        Me.Controls.Add(Me.pnlPage2)
        Me.Controls.Add(Me.pnlPage1)
        Me.Controls.Add(Me.pnlPage3)
        Me.Controls.Add(Me.btnBack)
        Me.Controls.Add(Me.btnNext)
        Me.Name = "FATICUWR"
        Me.RootElement.ApplyShapeToControl = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "FATICUWR"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckhighLiability, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckotherRequests, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadPanel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadPanel2.ResumeLayout(False)
        Me.RadPanel2.PerformLayout()
        CType(Me.txtRequestDetails, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadPanel1.ResumeLayout(False)
        Me.RadPanel1.PerformLayout()
        CType(Me.txtRiskSummary, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOtherUseOfLand, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxSurveyDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxInspectionDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxInspection, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxCurrentuse, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxMultisite, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxMortgModification, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxSurvey, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UxOtherTransaction, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxTransactionType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxClosingDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRequestName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlPage1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlPage1.ResumeLayout(False)
        Me.pnlPage1.PerformLayout()
        CType(Me.uxMaxLiablityAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxInitializeWaitingBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGroupBox5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadGroupBox5.ResumeLayout(False)
        Me.RadGroupBox5.PerformLayout()
        CType(Me.RadLabel29, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UxFirm, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel30, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel31, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxUnderwriter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxOffice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnNext, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnBack, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlPage2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlPage2.ResumeLayout(False)
        CType(Me.RadGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadGroupBox1.ResumeLayout(False)
        Me.RadGroupBox1.PerformLayout()
        CType(Me.rgEndorsements.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rgEndorsements, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnClear, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnAdd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxOther, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxLease, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxFee, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxPolicyAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxPolicyType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxNameofInsured, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxExceptionsDeleted, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxOtherEstate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOtherPolicyType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblState, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rgPolicies.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rgPolicies, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlPage3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlPage3.ResumeLayout(False)
        Me.pnlPage3.PerformLayout()
        CType(Me.RadGroupBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadGroupBox2.ResumeLayout(False)
        Me.RadGroupBox2.PerformLayout()
        CType(Me.uxSubmitUWR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxApprover, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEmail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLastName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFirstName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel28, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel27, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel26, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel25, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxDocsGridView.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxDocsGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxUploadDocumentsButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
