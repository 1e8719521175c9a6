Partial Class PayoffTrackingForm
    Inherits Telerik.WinControls.UI.RadForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim GridViewCheckBoxColumn3 As Telerik.WinControls.UI.GridViewCheckBoxColumn = New Telerik.WinControls.UI.GridViewCheckBoxColumn()
        Dim GridViewTextBoxColumn13 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn14 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn15 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim TableViewDefinition3 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim GridViewTextBoxColumn1 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn2 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn3 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewDateTimeColumn1 As Telerik.WinControls.UI.GridViewDateTimeColumn = New Telerik.WinControls.UI.GridViewDateTimeColumn()
        Dim GridViewTextBoxColumn4 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewCommandColumn1 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim GridViewTextBoxColumn5 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn6 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim TableViewDefinition4 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.RadGroupBox1 = New Telerik.WinControls.UI.RadGroupBox()
        Me.uxSecuringCredit = New Telerik.WinControls.UI.RadCheckBox()
        Me.uxRefinance = New Telerik.WinControls.UI.RadCheckBox()
        Me.uxClosingDateDatePicker = New Telerik.WinControls.UI.RadDateTimePicker()
        Me.uxEscrowOfficer = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel6 = New Telerik.WinControls.UI.RadLabel()
        Me.uxClosingDateLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxAgentCityStateZipTextBox = New Telerik.WinControls.UI.RadTextBox()
        Me.uxPhoneNumberTextBox = New Telerik.WinControls.UI.RadTextBox()
        Me.uxFileNumberTextBox = New Telerik.WinControls.UI.RadTextBox()
        Me.uxAgentStreetTextBox = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel14 = New Telerik.WinControls.UI.RadLabel()
        Me.uxEmailTextBox = New Telerik.WinControls.UI.RadTextBox()
        Me.uxContactTextBox = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel5 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel4 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel3 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel2 = New Telerik.WinControls.UI.RadLabel()
        Me.uxNameTextBox = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel1 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel13 = New Telerik.WinControls.UI.RadLabel()
        Me.RadGroupBox2 = New Telerik.WinControls.UI.RadGroupBox()
        Me.RadLabel27 = New Telerik.WinControls.UI.RadLabel()
        Me.uxLegalTextBox = New Telerik.WinControls.UI.RadTextBox()
        Me.uxParcelIdTextBox = New Telerik.WinControls.UI.RadTextBox()
        Me.uxZipTextBox = New Telerik.WinControls.UI.RadTextBox()
        Me.uxCountyTextBox = New Telerik.WinControls.UI.RadTextBox()
        Me.uxStateTextBox = New Telerik.WinControls.UI.RadTextBox()
        Me.uxCityTextBox = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel8 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel9 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel10 = New Telerik.WinControls.UI.RadLabel()
        Me.uxStreetTextBox = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel16 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel7 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel26 = New Telerik.WinControls.UI.RadLabel()
        Me.RadGroupBox4 = New Telerik.WinControls.UI.RadGroupBox()
        Me.uxSellerInfoEmail = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel11 = New Telerik.WinControls.UI.RadLabel()
        Me.uxSellerInfoTextBox = New Telerik.WinControls.UI.RadTextBox()
        Me.RadGroupBox3 = New Telerik.WinControls.UI.RadGroupBox()
        Me.uxBuyerInfoEmail = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel12 = New Telerik.WinControls.UI.RadLabel()
        Me.uxBuyerInfoTextBox = New Telerik.WinControls.UI.RadTextBox()
        Me.RadGroupBox5 = New Telerik.WinControls.UI.RadGroupBox()
        Me.uxAdditionalContactEmail5 = New Telerik.WinControls.UI.RadTextBox()
        Me.uxAdditionalContactType5 = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel32 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel33 = New Telerik.WinControls.UI.RadLabel()
        Me.uxAdditionalContactName5 = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel34 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel35 = New Telerik.WinControls.UI.RadLabel()
        Me.uxAdditionalContactEmail4 = New Telerik.WinControls.UI.RadTextBox()
        Me.uxAdditionalContactType4 = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel28 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel29 = New Telerik.WinControls.UI.RadLabel()
        Me.uxAdditionalContactName4 = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel30 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel31 = New Telerik.WinControls.UI.RadLabel()
        Me.uxAdditionalContactEmail3 = New Telerik.WinControls.UI.RadTextBox()
        Me.uxAdditionalContactType3 = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel22 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel23 = New Telerik.WinControls.UI.RadLabel()
        Me.uxAdditionalContactName3 = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel24 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel25 = New Telerik.WinControls.UI.RadLabel()
        Me.uxAdditionalContactEmail2 = New Telerik.WinControls.UI.RadTextBox()
        Me.uxAdditionalContactType2 = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel15 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel17 = New Telerik.WinControls.UI.RadLabel()
        Me.uxAdditionalContactName2 = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel21 = New Telerik.WinControls.UI.RadLabel()
        Me.uxSeparatorLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxAdditionalContactEmail1 = New Telerik.WinControls.UI.RadTextBox()
        Me.uxAdditionalContactType1 = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel18 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel19 = New Telerik.WinControls.UI.RadLabel()
        Me.uxAdditionalContactName1 = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel20 = New Telerik.WinControls.UI.RadLabel()
        Me.uxUploadDocumentsButton = New Telerik.WinControls.UI.RadButton()
        Me.uxAttachDocumentsGridView = New Telerik.WinControls.UI.RadGridView()
        Me.RadGroupBox6 = New Telerik.WinControls.UI.RadGroupBox()
        Me.RadGroupBox7 = New Telerik.WinControls.UI.RadGroupBox()
        Me.uxPaymentTrackingOrdersGridView = New Telerik.WinControls.UI.RadGridView()
        Me.uxSubmitPaymentTrackingButton = New Telerik.WinControls.UI.RadButton()
        Me.RadGroupBox8 = New Telerik.WinControls.UI.RadGroupBox()
        Me.uxNotesTextBox = New Telerik.WinControls.UI.RadTextBox()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me._textControl = New TXTextControl.TextControl()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.uxNeedByDate = New Telerik.WinControls.UI.RadDateTimePicker()
        Me.RadLabel36 = New Telerik.WinControls.UI.RadLabel()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadGroupBox1.SuspendLayout()
        CType(Me.uxSecuringCredit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxRefinance, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxClosingDateDatePicker, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxEscrowOfficer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxClosingDateLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxAgentCityStateZipTextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxPhoneNumberTextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxFileNumberTextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxAgentStreetTextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxEmailTextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxContactTextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxNameTextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGroupBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadGroupBox2.SuspendLayout()
        CType(Me.RadLabel27, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxLegalTextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxParcelIdTextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxZipTextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxCountyTextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxStateTextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxCityTextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxStreetTextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel26, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGroupBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadGroupBox4.SuspendLayout()
        CType(Me.uxSellerInfoEmail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxSellerInfoTextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGroupBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadGroupBox3.SuspendLayout()
        CType(Me.uxBuyerInfoEmail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxBuyerInfoTextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGroupBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadGroupBox5.SuspendLayout()
        CType(Me.uxAdditionalContactEmail5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxAdditionalContactType5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel32, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel33, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxAdditionalContactName5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel34, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel35, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxAdditionalContactEmail4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxAdditionalContactType4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel28, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel29, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxAdditionalContactName4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel30, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel31, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxAdditionalContactEmail3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxAdditionalContactType3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxAdditionalContactName3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel25, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxAdditionalContactEmail2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxAdditionalContactType2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxAdditionalContactName2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxSeparatorLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxAdditionalContactEmail1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxAdditionalContactType1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxAdditionalContactName1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxUploadDocumentsButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxAttachDocumentsGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxAttachDocumentsGridView.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGroupBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadGroupBox6.SuspendLayout()
        CType(Me.RadGroupBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadGroupBox7.SuspendLayout()
        CType(Me.uxPaymentTrackingOrdersGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxPaymentTrackingOrdersGridView.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxSubmitPaymentTrackingButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGroupBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadGroupBox8.SuspendLayout()
        CType(Me.uxNotesTextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxNeedByDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel36, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Margin = New System.Windows.Forms.Padding(1)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(267, 160)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 2
        Me.PictureBox1.TabStop = False
        '
        'RadGroupBox1
        '
        Me.RadGroupBox1.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RadGroupBox1.Controls.Add(Me.uxNeedByDate)
        Me.RadGroupBox1.Controls.Add(Me.RadLabel36)
        Me.RadGroupBox1.Controls.Add(Me.uxSecuringCredit)
        Me.RadGroupBox1.Controls.Add(Me.uxRefinance)
        Me.RadGroupBox1.Controls.Add(Me.uxClosingDateDatePicker)
        Me.RadGroupBox1.Controls.Add(Me.uxEscrowOfficer)
        Me.RadGroupBox1.Controls.Add(Me.RadLabel6)
        Me.RadGroupBox1.Controls.Add(Me.uxClosingDateLabel)
        Me.RadGroupBox1.Controls.Add(Me.uxAgentCityStateZipTextBox)
        Me.RadGroupBox1.Controls.Add(Me.uxPhoneNumberTextBox)
        Me.RadGroupBox1.Controls.Add(Me.uxFileNumberTextBox)
        Me.RadGroupBox1.Controls.Add(Me.uxAgentStreetTextBox)
        Me.RadGroupBox1.Controls.Add(Me.RadLabel14)
        Me.RadGroupBox1.Controls.Add(Me.uxEmailTextBox)
        Me.RadGroupBox1.Controls.Add(Me.uxContactTextBox)
        Me.RadGroupBox1.Controls.Add(Me.RadLabel5)
        Me.RadGroupBox1.Controls.Add(Me.RadLabel4)
        Me.RadGroupBox1.Controls.Add(Me.RadLabel3)
        Me.RadGroupBox1.Controls.Add(Me.RadLabel2)
        Me.RadGroupBox1.Controls.Add(Me.uxNameTextBox)
        Me.RadGroupBox1.Controls.Add(Me.RadLabel1)
        Me.RadGroupBox1.Controls.Add(Me.RadLabel13)
        Me.RadGroupBox1.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.RadGroupBox1.HeaderText = "Transaction Information:"
        Me.RadGroupBox1.Location = New System.Drawing.Point(271, 0)
        Me.RadGroupBox1.Name = "RadGroupBox1"
        Me.RadGroupBox1.Size = New System.Drawing.Size(571, 175)
        Me.RadGroupBox1.TabIndex = 3
        Me.RadGroupBox1.Text = "Transaction Information:"
        '
        'uxSecuringCredit
        '
        Me.uxSecuringCredit.BackColor = System.Drawing.Color.Transparent
        Me.uxSecuringCredit.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxSecuringCredit.Location = New System.Drawing.Point(312, 145)
        Me.uxSecuringCredit.Name = "uxSecuringCredit"
        Me.uxSecuringCredit.Size = New System.Drawing.Size(247, 21)
        Me.uxSecuringCredit.TabIndex = 10
        Me.uxSecuringCredit.Text = "Any Mortgage(s) securing credit line?"
        '
        'uxRefinance
        '
        Me.uxRefinance.BackColor = System.Drawing.Color.Transparent
        Me.uxRefinance.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxRefinance.Location = New System.Drawing.Point(312, 125)
        Me.uxRefinance.Name = "uxRefinance"
        Me.uxRefinance.Size = New System.Drawing.Size(80, 21)
        Me.uxRefinance.TabIndex = 9
        Me.uxRefinance.Text = "Refinance"
        '
        'uxClosingDateDatePicker
        '
        Me.uxClosingDateDatePicker.CustomFormat = "MM/dd/yyyy"
        Me.uxClosingDateDatePicker.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxClosingDateDatePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.uxClosingDateDatePicker.Location = New System.Drawing.Point(381, 65)
        Me.uxClosingDateDatePicker.Name = "uxClosingDateDatePicker"
        Me.uxClosingDateDatePicker.Size = New System.Drawing.Size(100, 27)
        Me.uxClosingDateDatePicker.TabIndex = 8
        Me.uxClosingDateDatePicker.TabStop = False
        Me.uxClosingDateDatePicker.Value = New Date(0)
        '
        'uxEscrowOfficer
        '
        Me.uxEscrowOfficer.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxEscrowOfficer.Location = New System.Drawing.Point(381, 44)
        Me.uxEscrowOfficer.Name = "uxEscrowOfficer"
        Me.uxEscrowOfficer.Size = New System.Drawing.Size(185, 28)
        Me.uxEscrowOfficer.TabIndex = 7
        '
        'RadLabel6
        '
        Me.RadLabel6.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel6.Location = New System.Drawing.Point(284, 44)
        Me.RadLabel6.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel6.Name = "RadLabel6"
        Me.RadLabel6.Size = New System.Drawing.Size(96, 21)
        Me.RadLabel6.TabIndex = 15
        Me.RadLabel6.Text = "Escrow Officer:"
        '
        'uxClosingDateLabel
        '
        Me.uxClosingDateLabel.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxClosingDateLabel.Location = New System.Drawing.Point(296, 66)
        Me.uxClosingDateLabel.Margin = New System.Windows.Forms.Padding(1)
        Me.uxClosingDateLabel.Name = "uxClosingDateLabel"
        Me.uxClosingDateLabel.Size = New System.Drawing.Size(87, 21)
        Me.uxClosingDateLabel.TabIndex = 17
        Me.uxClosingDateLabel.Text = "Closing Date:"
        '
        'uxAgentCityStateZipTextBox
        '
        Me.uxAgentCityStateZipTextBox.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxAgentCityStateZipTextBox.Location = New System.Drawing.Point(97, 65)
        Me.uxAgentCityStateZipTextBox.Name = "uxAgentCityStateZipTextBox"
        Me.uxAgentCityStateZipTextBox.Size = New System.Drawing.Size(185, 28)
        Me.uxAgentCityStateZipTextBox.TabIndex = 2
        '
        'uxPhoneNumberTextBox
        '
        Me.uxPhoneNumberTextBox.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxPhoneNumberTextBox.Location = New System.Drawing.Point(97, 131)
        Me.uxPhoneNumberTextBox.Name = "uxPhoneNumberTextBox"
        Me.uxPhoneNumberTextBox.Size = New System.Drawing.Size(185, 28)
        Me.uxPhoneNumberTextBox.TabIndex = 5
        '
        'uxFileNumberTextBox
        '
        Me.uxFileNumberTextBox.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxFileNumberTextBox.Location = New System.Drawing.Point(381, 22)
        Me.uxFileNumberTextBox.Name = "uxFileNumberTextBox"
        Me.uxFileNumberTextBox.Size = New System.Drawing.Size(185, 28)
        Me.uxFileNumberTextBox.TabIndex = 6
        '
        'uxAgentStreetTextBox
        '
        Me.uxAgentStreetTextBox.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxAgentStreetTextBox.Location = New System.Drawing.Point(97, 43)
        Me.uxAgentStreetTextBox.Name = "uxAgentStreetTextBox"
        Me.uxAgentStreetTextBox.Size = New System.Drawing.Size(185, 28)
        Me.uxAgentStreetTextBox.TabIndex = 1
        '
        'RadLabel14
        '
        Me.RadLabel14.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel14.Location = New System.Drawing.Point(50, 44)
        Me.RadLabel14.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel14.Name = "RadLabel14"
        Me.RadLabel14.Size = New System.Drawing.Size(46, 21)
        Me.RadLabel14.TabIndex = 3
        Me.RadLabel14.Text = "Street:"
        '
        'uxEmailTextBox
        '
        Me.uxEmailTextBox.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxEmailTextBox.Location = New System.Drawing.Point(97, 109)
        Me.uxEmailTextBox.Name = "uxEmailTextBox"
        Me.uxEmailTextBox.Size = New System.Drawing.Size(185, 28)
        Me.uxEmailTextBox.TabIndex = 4
        '
        'uxContactTextBox
        '
        Me.uxContactTextBox.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxContactTextBox.Location = New System.Drawing.Point(97, 87)
        Me.uxContactTextBox.Name = "uxContactTextBox"
        Me.uxContactTextBox.Size = New System.Drawing.Size(185, 28)
        Me.uxContactTextBox.TabIndex = 3
        '
        'RadLabel5
        '
        Me.RadLabel5.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel5.Location = New System.Drawing.Point(325, 23)
        Me.RadLabel5.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel5.Name = "RadLabel5"
        Me.RadLabel5.Size = New System.Drawing.Size(56, 21)
        Me.RadLabel5.TabIndex = 13
        Me.RadLabel5.Text = "File No.:"
        '
        'RadLabel4
        '
        Me.RadLabel4.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel4.Location = New System.Drawing.Point(48, 133)
        Me.RadLabel4.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel4.Name = "RadLabel4"
        Me.RadLabel4.Size = New System.Drawing.Size(48, 21)
        Me.RadLabel4.TabIndex = 11
        Me.RadLabel4.Text = "Phone:"
        '
        'RadLabel3
        '
        Me.RadLabel3.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel3.Location = New System.Drawing.Point(53, 110)
        Me.RadLabel3.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel3.Name = "RadLabel3"
        Me.RadLabel3.Size = New System.Drawing.Size(42, 21)
        Me.RadLabel3.TabIndex = 9
        Me.RadLabel3.Text = "Email:"
        '
        'RadLabel2
        '
        Me.RadLabel2.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel2.Location = New System.Drawing.Point(40, 88)
        Me.RadLabel2.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel2.Name = "RadLabel2"
        Me.RadLabel2.Size = New System.Drawing.Size(57, 21)
        Me.RadLabel2.TabIndex = 7
        Me.RadLabel2.Text = "Contact:"
        '
        'uxNameTextBox
        '
        Me.uxNameTextBox.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxNameTextBox.Location = New System.Drawing.Point(97, 21)
        Me.uxNameTextBox.Name = "uxNameTextBox"
        Me.uxNameTextBox.Size = New System.Drawing.Size(185, 28)
        Me.uxNameTextBox.TabIndex = 0
        '
        'RadLabel1
        '
        Me.RadLabel1.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel1.Location = New System.Drawing.Point(50, 22)
        Me.RadLabel1.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel1.Name = "RadLabel1"
        Me.RadLabel1.Size = New System.Drawing.Size(46, 21)
        Me.RadLabel1.TabIndex = 1
        Me.RadLabel1.Text = "Name:"
        '
        'RadLabel13
        '
        Me.RadLabel13.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel13.Location = New System.Drawing.Point(3, 65)
        Me.RadLabel13.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel13.Name = "RadLabel13"
        Me.RadLabel13.Size = New System.Drawing.Size(97, 21)
        Me.RadLabel13.TabIndex = 5
        Me.RadLabel13.Text = "City, State, Zip:"
        '
        'RadGroupBox2
        '
        Me.RadGroupBox2.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RadGroupBox2.Controls.Add(Me.RadLabel27)
        Me.RadGroupBox2.Controls.Add(Me.uxLegalTextBox)
        Me.RadGroupBox2.Controls.Add(Me.uxParcelIdTextBox)
        Me.RadGroupBox2.Controls.Add(Me.uxZipTextBox)
        Me.RadGroupBox2.Controls.Add(Me.uxCountyTextBox)
        Me.RadGroupBox2.Controls.Add(Me.uxStateTextBox)
        Me.RadGroupBox2.Controls.Add(Me.uxCityTextBox)
        Me.RadGroupBox2.Controls.Add(Me.RadLabel8)
        Me.RadGroupBox2.Controls.Add(Me.RadLabel9)
        Me.RadGroupBox2.Controls.Add(Me.RadLabel10)
        Me.RadGroupBox2.Controls.Add(Me.uxStreetTextBox)
        Me.RadGroupBox2.Controls.Add(Me.RadLabel16)
        Me.RadGroupBox2.Controls.Add(Me.RadLabel7)
        Me.RadGroupBox2.Controls.Add(Me.RadLabel26)
        Me.RadGroupBox2.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.RadGroupBox2.HeaderText = "Property Information:"
        Me.RadGroupBox2.Location = New System.Drawing.Point(0, 181)
        Me.RadGroupBox2.Name = "RadGroupBox2"
        Me.RadGroupBox2.Size = New System.Drawing.Size(290, 199)
        Me.RadGroupBox2.TabIndex = 23
        Me.RadGroupBox2.Text = "Property Information:"
        '
        'RadLabel27
        '
        Me.RadLabel27.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel27.Location = New System.Drawing.Point(21, 160)
        Me.RadLabel27.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel27.Name = "RadLabel27"
        Me.RadLabel27.Size = New System.Drawing.Size(42, 21)
        Me.RadLabel27.TabIndex = 39
        Me.RadLabel27.Text = "Legal:"
        '
        'uxLegalTextBox
        '
        Me.uxLegalTextBox.AcceptsReturn = True
        Me.uxLegalTextBox.AutoSize = False
        Me.uxLegalTextBox.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxLegalTextBox.Location = New System.Drawing.Point(63, 153)
        Me.uxLegalTextBox.Multiline = True
        Me.uxLegalTextBox.Name = "uxLegalTextBox"
        Me.uxLegalTextBox.Size = New System.Drawing.Size(221, 40)
        Me.uxLegalTextBox.TabIndex = 17
        '
        'uxParcelIdTextBox
        '
        Me.uxParcelIdTextBox.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxParcelIdTextBox.Location = New System.Drawing.Point(63, 131)
        Me.uxParcelIdTextBox.Name = "uxParcelIdTextBox"
        Me.uxParcelIdTextBox.Size = New System.Drawing.Size(221, 28)
        Me.uxParcelIdTextBox.TabIndex = 16
        '
        'uxZipTextBox
        '
        Me.uxZipTextBox.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxZipTextBox.Location = New System.Drawing.Point(63, 87)
        Me.uxZipTextBox.Name = "uxZipTextBox"
        Me.uxZipTextBox.Size = New System.Drawing.Size(221, 28)
        Me.uxZipTextBox.TabIndex = 14
        '
        'uxCountyTextBox
        '
        Me.uxCountyTextBox.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxCountyTextBox.Location = New System.Drawing.Point(63, 109)
        Me.uxCountyTextBox.Name = "uxCountyTextBox"
        Me.uxCountyTextBox.Size = New System.Drawing.Size(221, 28)
        Me.uxCountyTextBox.TabIndex = 15
        '
        'uxStateTextBox
        '
        Me.uxStateTextBox.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxStateTextBox.Location = New System.Drawing.Point(63, 65)
        Me.uxStateTextBox.Name = "uxStateTextBox"
        Me.uxStateTextBox.Size = New System.Drawing.Size(221, 28)
        Me.uxStateTextBox.TabIndex = 13
        '
        'uxCityTextBox
        '
        Me.uxCityTextBox.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxCityTextBox.Location = New System.Drawing.Point(63, 43)
        Me.uxCityTextBox.Name = "uxCityTextBox"
        Me.uxCityTextBox.Size = New System.Drawing.Size(221, 28)
        Me.uxCityTextBox.TabIndex = 12
        '
        'RadLabel8
        '
        Me.RadLabel8.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel8.Location = New System.Drawing.Point(11, 108)
        Me.RadLabel8.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel8.Name = "RadLabel8"
        Me.RadLabel8.Size = New System.Drawing.Size(53, 21)
        Me.RadLabel8.TabIndex = 31
        Me.RadLabel8.Text = "County:"
        '
        'RadLabel9
        '
        Me.RadLabel9.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel9.Location = New System.Drawing.Point(23, 65)
        Me.RadLabel9.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel9.Name = "RadLabel9"
        Me.RadLabel9.Size = New System.Drawing.Size(41, 21)
        Me.RadLabel9.TabIndex = 27
        Me.RadLabel9.Text = "State:"
        '
        'RadLabel10
        '
        Me.RadLabel10.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel10.Location = New System.Drawing.Point(31, 43)
        Me.RadLabel10.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel10.Name = "RadLabel10"
        Me.RadLabel10.Size = New System.Drawing.Size(33, 21)
        Me.RadLabel10.TabIndex = 25
        Me.RadLabel10.Text = "City:"
        '
        'uxStreetTextBox
        '
        Me.uxStreetTextBox.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxStreetTextBox.Location = New System.Drawing.Point(63, 21)
        Me.uxStreetTextBox.Name = "uxStreetTextBox"
        Me.uxStreetTextBox.Size = New System.Drawing.Size(221, 28)
        Me.uxStreetTextBox.TabIndex = 11
        '
        'RadLabel16
        '
        Me.RadLabel16.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel16.Location = New System.Drawing.Point(18, 21)
        Me.RadLabel16.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel16.Name = "RadLabel16"
        Me.RadLabel16.Size = New System.Drawing.Size(46, 21)
        Me.RadLabel16.TabIndex = 23
        Me.RadLabel16.Text = "Street:"
        '
        'RadLabel7
        '
        Me.RadLabel7.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel7.Location = New System.Drawing.Point(35, 86)
        Me.RadLabel7.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel7.Name = "RadLabel7"
        Me.RadLabel7.Size = New System.Drawing.Size(29, 21)
        Me.RadLabel7.TabIndex = 29
        Me.RadLabel7.Text = "Zip:"
        '
        'RadLabel26
        '
        Me.RadLabel26.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel26.Location = New System.Drawing.Point(2, 131)
        Me.RadLabel26.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel26.Name = "RadLabel26"
        Me.RadLabel26.Size = New System.Drawing.Size(62, 21)
        Me.RadLabel26.TabIndex = 37
        Me.RadLabel26.Text = "Parcel Id:"
        '
        'RadGroupBox4
        '
        Me.RadGroupBox4.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RadGroupBox4.Controls.Add(Me.uxSellerInfoEmail)
        Me.RadGroupBox4.Controls.Add(Me.RadLabel11)
        Me.RadGroupBox4.Controls.Add(Me.uxSellerInfoTextBox)
        Me.RadGroupBox4.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.RadGroupBox4.HeaderText = "Seller/Owner Information:"
        Me.RadGroupBox4.Location = New System.Drawing.Point(291, 279)
        Me.RadGroupBox4.Name = "RadGroupBox4"
        Me.RadGroupBox4.Size = New System.Drawing.Size(254, 101)
        Me.RadGroupBox4.TabIndex = 43
        Me.RadGroupBox4.Text = "Seller/Owner Information:"
        '
        'uxSellerInfoEmail
        '
        Me.uxSellerInfoEmail.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxSellerInfoEmail.Location = New System.Drawing.Point(50, 72)
        Me.uxSellerInfoEmail.Name = "uxSellerInfoEmail"
        Me.uxSellerInfoEmail.Size = New System.Drawing.Size(198, 28)
        Me.uxSellerInfoEmail.TabIndex = 21
        '
        'RadLabel11
        '
        Me.RadLabel11.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel11.Location = New System.Drawing.Point(6, 73)
        Me.RadLabel11.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel11.Name = "RadLabel11"
        Me.RadLabel11.Size = New System.Drawing.Size(42, 21)
        Me.RadLabel11.TabIndex = 39
        Me.RadLabel11.Text = "Email:"
        '
        'uxSellerInfoTextBox
        '
        Me.uxSellerInfoTextBox.AutoSize = False
        Me.uxSellerInfoTextBox.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxSellerInfoTextBox.Location = New System.Drawing.Point(7, 19)
        Me.uxSellerInfoTextBox.Multiline = True
        Me.uxSellerInfoTextBox.Name = "uxSellerInfoTextBox"
        Me.uxSellerInfoTextBox.Size = New System.Drawing.Size(241, 54)
        Me.uxSellerInfoTextBox.TabIndex = 20
        '
        'RadGroupBox3
        '
        Me.RadGroupBox3.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RadGroupBox3.Controls.Add(Me.uxBuyerInfoEmail)
        Me.RadGroupBox3.Controls.Add(Me.RadLabel12)
        Me.RadGroupBox3.Controls.Add(Me.uxBuyerInfoTextBox)
        Me.RadGroupBox3.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.RadGroupBox3.HeaderText = "Purchaser Information:"
        Me.RadGroupBox3.Location = New System.Drawing.Point(291, 181)
        Me.RadGroupBox3.Name = "RadGroupBox3"
        Me.RadGroupBox3.Size = New System.Drawing.Size(254, 101)
        Me.RadGroupBox3.TabIndex = 42
        Me.RadGroupBox3.Text = "Purchaser Information:"
        '
        'uxBuyerInfoEmail
        '
        Me.uxBuyerInfoEmail.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxBuyerInfoEmail.Location = New System.Drawing.Point(50, 73)
        Me.uxBuyerInfoEmail.Name = "uxBuyerInfoEmail"
        Me.uxBuyerInfoEmail.Size = New System.Drawing.Size(198, 28)
        Me.uxBuyerInfoEmail.TabIndex = 19
        '
        'RadLabel12
        '
        Me.RadLabel12.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel12.Location = New System.Drawing.Point(6, 74)
        Me.RadLabel12.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel12.Name = "RadLabel12"
        Me.RadLabel12.Size = New System.Drawing.Size(42, 21)
        Me.RadLabel12.TabIndex = 41
        Me.RadLabel12.Text = "Email:"
        '
        'uxBuyerInfoTextBox
        '
        Me.uxBuyerInfoTextBox.AutoSize = False
        Me.uxBuyerInfoTextBox.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxBuyerInfoTextBox.Location = New System.Drawing.Point(7, 19)
        Me.uxBuyerInfoTextBox.Multiline = True
        Me.uxBuyerInfoTextBox.Name = "uxBuyerInfoTextBox"
        Me.uxBuyerInfoTextBox.Size = New System.Drawing.Size(241, 55)
        Me.uxBuyerInfoTextBox.TabIndex = 18
        '
        'RadGroupBox5
        '
        Me.RadGroupBox5.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RadGroupBox5.Controls.Add(Me.uxAdditionalContactEmail5)
        Me.RadGroupBox5.Controls.Add(Me.uxAdditionalContactType5)
        Me.RadGroupBox5.Controls.Add(Me.RadLabel32)
        Me.RadGroupBox5.Controls.Add(Me.RadLabel33)
        Me.RadGroupBox5.Controls.Add(Me.uxAdditionalContactName5)
        Me.RadGroupBox5.Controls.Add(Me.RadLabel34)
        Me.RadGroupBox5.Controls.Add(Me.RadLabel35)
        Me.RadGroupBox5.Controls.Add(Me.uxAdditionalContactEmail4)
        Me.RadGroupBox5.Controls.Add(Me.uxAdditionalContactType4)
        Me.RadGroupBox5.Controls.Add(Me.RadLabel28)
        Me.RadGroupBox5.Controls.Add(Me.RadLabel29)
        Me.RadGroupBox5.Controls.Add(Me.uxAdditionalContactName4)
        Me.RadGroupBox5.Controls.Add(Me.RadLabel30)
        Me.RadGroupBox5.Controls.Add(Me.RadLabel31)
        Me.RadGroupBox5.Controls.Add(Me.uxAdditionalContactEmail3)
        Me.RadGroupBox5.Controls.Add(Me.uxAdditionalContactType3)
        Me.RadGroupBox5.Controls.Add(Me.RadLabel22)
        Me.RadGroupBox5.Controls.Add(Me.RadLabel23)
        Me.RadGroupBox5.Controls.Add(Me.uxAdditionalContactName3)
        Me.RadGroupBox5.Controls.Add(Me.RadLabel24)
        Me.RadGroupBox5.Controls.Add(Me.RadLabel25)
        Me.RadGroupBox5.Controls.Add(Me.uxAdditionalContactEmail2)
        Me.RadGroupBox5.Controls.Add(Me.uxAdditionalContactType2)
        Me.RadGroupBox5.Controls.Add(Me.RadLabel15)
        Me.RadGroupBox5.Controls.Add(Me.RadLabel17)
        Me.RadGroupBox5.Controls.Add(Me.uxAdditionalContactName2)
        Me.RadGroupBox5.Controls.Add(Me.RadLabel21)
        Me.RadGroupBox5.Controls.Add(Me.uxSeparatorLabel)
        Me.RadGroupBox5.Controls.Add(Me.uxAdditionalContactEmail1)
        Me.RadGroupBox5.Controls.Add(Me.uxAdditionalContactType1)
        Me.RadGroupBox5.Controls.Add(Me.RadLabel18)
        Me.RadGroupBox5.Controls.Add(Me.RadLabel19)
        Me.RadGroupBox5.Controls.Add(Me.uxAdditionalContactName1)
        Me.RadGroupBox5.Controls.Add(Me.RadLabel20)
        Me.RadGroupBox5.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.RadGroupBox5.HeaderText = "Additional Contact Parties:"
        Me.RadGroupBox5.Location = New System.Drawing.Point(546, 181)
        Me.RadGroupBox5.Name = "RadGroupBox5"
        Me.RadGroupBox5.Size = New System.Drawing.Size(296, 327)
        Me.RadGroupBox5.TabIndex = 44
        Me.RadGroupBox5.Text = "Additional Contact Parties:"
        '
        'uxAdditionalContactEmail5
        '
        Me.uxAdditionalContactEmail5.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxAdditionalContactEmail5.Location = New System.Drawing.Point(161, 295)
        Me.uxAdditionalContactEmail5.Name = "uxAdditionalContactEmail5"
        Me.uxAdditionalContactEmail5.Size = New System.Drawing.Size(125, 28)
        Me.uxAdditionalContactEmail5.TabIndex = 36
        '
        'uxAdditionalContactType5
        '
        Me.uxAdditionalContactType5.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxAdditionalContactType5.Location = New System.Drawing.Point(50, 295)
        Me.uxAdditionalContactType5.Name = "uxAdditionalContactType5"
        Me.uxAdditionalContactType5.Size = New System.Drawing.Size(69, 28)
        Me.uxAdditionalContactType5.TabIndex = 35
        '
        'RadLabel32
        '
        Me.RadLabel32.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel32.Location = New System.Drawing.Point(119, 297)
        Me.RadLabel32.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel32.Name = "RadLabel32"
        Me.RadLabel32.Size = New System.Drawing.Size(42, 21)
        Me.RadLabel32.TabIndex = 54
        Me.RadLabel32.Text = "Email:"
        '
        'RadLabel33
        '
        Me.RadLabel33.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel33.Location = New System.Drawing.Point(12, 296)
        Me.RadLabel33.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel33.Name = "RadLabel33"
        Me.RadLabel33.Size = New System.Drawing.Size(39, 21)
        Me.RadLabel33.TabIndex = 53
        Me.RadLabel33.Text = "Type:"
        '
        'uxAdditionalContactName5
        '
        Me.uxAdditionalContactName5.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxAdditionalContactName5.Location = New System.Drawing.Point(50, 273)
        Me.uxAdditionalContactName5.Name = "uxAdditionalContactName5"
        Me.uxAdditionalContactName5.Size = New System.Drawing.Size(236, 28)
        Me.uxAdditionalContactName5.TabIndex = 34
        '
        'RadLabel34
        '
        Me.RadLabel34.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel34.Location = New System.Drawing.Point(5, 273)
        Me.RadLabel34.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel34.Name = "RadLabel34"
        Me.RadLabel34.Size = New System.Drawing.Size(46, 21)
        Me.RadLabel34.TabIndex = 52
        Me.RadLabel34.Text = "Name:"
        '
        'RadLabel35
        '
        Me.RadLabel35.AutoSize = False
        Me.RadLabel35.BorderVisible = True
        Me.RadLabel35.ForeColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.RadLabel35.Location = New System.Drawing.Point(37, 261)
        Me.RadLabel35.Name = "RadLabel35"
        Me.RadLabel35.Size = New System.Drawing.Size(220, 4)
        Me.RadLabel35.TabIndex = 51
        '
        'uxAdditionalContactEmail4
        '
        Me.uxAdditionalContactEmail4.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxAdditionalContactEmail4.Location = New System.Drawing.Point(161, 229)
        Me.uxAdditionalContactEmail4.Name = "uxAdditionalContactEmail4"
        Me.uxAdditionalContactEmail4.Size = New System.Drawing.Size(125, 28)
        Me.uxAdditionalContactEmail4.TabIndex = 33
        '
        'uxAdditionalContactType4
        '
        Me.uxAdditionalContactType4.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxAdditionalContactType4.Location = New System.Drawing.Point(50, 229)
        Me.uxAdditionalContactType4.Name = "uxAdditionalContactType4"
        Me.uxAdditionalContactType4.Size = New System.Drawing.Size(69, 28)
        Me.uxAdditionalContactType4.TabIndex = 32
        '
        'RadLabel28
        '
        Me.RadLabel28.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel28.Location = New System.Drawing.Point(119, 231)
        Me.RadLabel28.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel28.Name = "RadLabel28"
        Me.RadLabel28.Size = New System.Drawing.Size(42, 21)
        Me.RadLabel28.TabIndex = 47
        Me.RadLabel28.Text = "Email:"
        '
        'RadLabel29
        '
        Me.RadLabel29.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel29.Location = New System.Drawing.Point(12, 230)
        Me.RadLabel29.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel29.Name = "RadLabel29"
        Me.RadLabel29.Size = New System.Drawing.Size(39, 21)
        Me.RadLabel29.TabIndex = 46
        Me.RadLabel29.Text = "Type:"
        '
        'uxAdditionalContactName4
        '
        Me.uxAdditionalContactName4.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxAdditionalContactName4.Location = New System.Drawing.Point(50, 207)
        Me.uxAdditionalContactName4.Name = "uxAdditionalContactName4"
        Me.uxAdditionalContactName4.Size = New System.Drawing.Size(236, 28)
        Me.uxAdditionalContactName4.TabIndex = 31
        '
        'RadLabel30
        '
        Me.RadLabel30.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel30.Location = New System.Drawing.Point(5, 207)
        Me.RadLabel30.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel30.Name = "RadLabel30"
        Me.RadLabel30.Size = New System.Drawing.Size(46, 21)
        Me.RadLabel30.TabIndex = 45
        Me.RadLabel30.Text = "Name:"
        '
        'RadLabel31
        '
        Me.RadLabel31.AutoSize = False
        Me.RadLabel31.BorderVisible = True
        Me.RadLabel31.ForeColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.RadLabel31.Location = New System.Drawing.Point(37, 194)
        Me.RadLabel31.Name = "RadLabel31"
        Me.RadLabel31.Size = New System.Drawing.Size(220, 4)
        Me.RadLabel31.TabIndex = 44
        '
        'uxAdditionalContactEmail3
        '
        Me.uxAdditionalContactEmail3.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxAdditionalContactEmail3.Location = New System.Drawing.Point(161, 164)
        Me.uxAdditionalContactEmail3.Name = "uxAdditionalContactEmail3"
        Me.uxAdditionalContactEmail3.Size = New System.Drawing.Size(125, 28)
        Me.uxAdditionalContactEmail3.TabIndex = 30
        '
        'uxAdditionalContactType3
        '
        Me.uxAdditionalContactType3.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxAdditionalContactType3.Location = New System.Drawing.Point(50, 164)
        Me.uxAdditionalContactType3.Name = "uxAdditionalContactType3"
        Me.uxAdditionalContactType3.Size = New System.Drawing.Size(69, 28)
        Me.uxAdditionalContactType3.TabIndex = 29
        '
        'RadLabel22
        '
        Me.RadLabel22.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel22.Location = New System.Drawing.Point(119, 166)
        Me.RadLabel22.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel22.Name = "RadLabel22"
        Me.RadLabel22.Size = New System.Drawing.Size(42, 21)
        Me.RadLabel22.TabIndex = 40
        Me.RadLabel22.Text = "Email:"
        '
        'RadLabel23
        '
        Me.RadLabel23.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel23.Location = New System.Drawing.Point(12, 165)
        Me.RadLabel23.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel23.Name = "RadLabel23"
        Me.RadLabel23.Size = New System.Drawing.Size(39, 21)
        Me.RadLabel23.TabIndex = 39
        Me.RadLabel23.Text = "Type:"
        '
        'uxAdditionalContactName3
        '
        Me.uxAdditionalContactName3.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxAdditionalContactName3.Location = New System.Drawing.Point(50, 142)
        Me.uxAdditionalContactName3.Name = "uxAdditionalContactName3"
        Me.uxAdditionalContactName3.Size = New System.Drawing.Size(236, 28)
        Me.uxAdditionalContactName3.TabIndex = 28
        '
        'RadLabel24
        '
        Me.RadLabel24.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel24.Location = New System.Drawing.Point(5, 142)
        Me.RadLabel24.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel24.Name = "RadLabel24"
        Me.RadLabel24.Size = New System.Drawing.Size(46, 21)
        Me.RadLabel24.TabIndex = 38
        Me.RadLabel24.Text = "Name:"
        '
        'RadLabel25
        '
        Me.RadLabel25.AutoSize = False
        Me.RadLabel25.BorderVisible = True
        Me.RadLabel25.ForeColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.RadLabel25.Location = New System.Drawing.Point(37, 131)
        Me.RadLabel25.Name = "RadLabel25"
        Me.RadLabel25.Size = New System.Drawing.Size(220, 4)
        Me.RadLabel25.TabIndex = 37
        '
        'uxAdditionalContactEmail2
        '
        Me.uxAdditionalContactEmail2.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxAdditionalContactEmail2.Location = New System.Drawing.Point(161, 103)
        Me.uxAdditionalContactEmail2.Name = "uxAdditionalContactEmail2"
        Me.uxAdditionalContactEmail2.Size = New System.Drawing.Size(125, 28)
        Me.uxAdditionalContactEmail2.TabIndex = 27
        '
        'uxAdditionalContactType2
        '
        Me.uxAdditionalContactType2.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxAdditionalContactType2.Location = New System.Drawing.Point(50, 103)
        Me.uxAdditionalContactType2.Name = "uxAdditionalContactType2"
        Me.uxAdditionalContactType2.Size = New System.Drawing.Size(69, 28)
        Me.uxAdditionalContactType2.TabIndex = 26
        '
        'RadLabel15
        '
        Me.RadLabel15.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel15.Location = New System.Drawing.Point(119, 105)
        Me.RadLabel15.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel15.Name = "RadLabel15"
        Me.RadLabel15.Size = New System.Drawing.Size(42, 21)
        Me.RadLabel15.TabIndex = 33
        Me.RadLabel15.Text = "Email:"
        '
        'RadLabel17
        '
        Me.RadLabel17.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel17.Location = New System.Drawing.Point(12, 104)
        Me.RadLabel17.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel17.Name = "RadLabel17"
        Me.RadLabel17.Size = New System.Drawing.Size(39, 21)
        Me.RadLabel17.TabIndex = 32
        Me.RadLabel17.Text = "Type:"
        '
        'uxAdditionalContactName2
        '
        Me.uxAdditionalContactName2.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxAdditionalContactName2.Location = New System.Drawing.Point(50, 81)
        Me.uxAdditionalContactName2.Name = "uxAdditionalContactName2"
        Me.uxAdditionalContactName2.Size = New System.Drawing.Size(236, 28)
        Me.uxAdditionalContactName2.TabIndex = 25
        '
        'RadLabel21
        '
        Me.RadLabel21.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel21.Location = New System.Drawing.Point(5, 81)
        Me.RadLabel21.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel21.Name = "RadLabel21"
        Me.RadLabel21.Size = New System.Drawing.Size(46, 21)
        Me.RadLabel21.TabIndex = 31
        Me.RadLabel21.Text = "Name:"
        '
        'uxSeparatorLabel
        '
        Me.uxSeparatorLabel.AutoSize = False
        Me.uxSeparatorLabel.BorderVisible = True
        Me.uxSeparatorLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.uxSeparatorLabel.Location = New System.Drawing.Point(37, 71)
        Me.uxSeparatorLabel.Name = "uxSeparatorLabel"
        Me.uxSeparatorLabel.Size = New System.Drawing.Size(220, 4)
        Me.uxSeparatorLabel.TabIndex = 1
        '
        'uxAdditionalContactEmail1
        '
        Me.uxAdditionalContactEmail1.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxAdditionalContactEmail1.Location = New System.Drawing.Point(159, 42)
        Me.uxAdditionalContactEmail1.Name = "uxAdditionalContactEmail1"
        Me.uxAdditionalContactEmail1.Size = New System.Drawing.Size(125, 28)
        Me.uxAdditionalContactEmail1.TabIndex = 24
        '
        'uxAdditionalContactType1
        '
        Me.uxAdditionalContactType1.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxAdditionalContactType1.Location = New System.Drawing.Point(48, 42)
        Me.uxAdditionalContactType1.Name = "uxAdditionalContactType1"
        Me.uxAdditionalContactType1.Size = New System.Drawing.Size(69, 28)
        Me.uxAdditionalContactType1.TabIndex = 23
        '
        'RadLabel18
        '
        Me.RadLabel18.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel18.Location = New System.Drawing.Point(117, 44)
        Me.RadLabel18.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel18.Name = "RadLabel18"
        Me.RadLabel18.Size = New System.Drawing.Size(42, 21)
        Me.RadLabel18.TabIndex = 27
        Me.RadLabel18.Text = "Email:"
        '
        'RadLabel19
        '
        Me.RadLabel19.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel19.Location = New System.Drawing.Point(10, 43)
        Me.RadLabel19.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel19.Name = "RadLabel19"
        Me.RadLabel19.Size = New System.Drawing.Size(39, 21)
        Me.RadLabel19.TabIndex = 25
        Me.RadLabel19.Text = "Type:"
        '
        'uxAdditionalContactName1
        '
        Me.uxAdditionalContactName1.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxAdditionalContactName1.Location = New System.Drawing.Point(48, 20)
        Me.uxAdditionalContactName1.Name = "uxAdditionalContactName1"
        Me.uxAdditionalContactName1.Size = New System.Drawing.Size(236, 28)
        Me.uxAdditionalContactName1.TabIndex = 22
        '
        'RadLabel20
        '
        Me.RadLabel20.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel20.Location = New System.Drawing.Point(3, 20)
        Me.RadLabel20.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel20.Name = "RadLabel20"
        Me.RadLabel20.Size = New System.Drawing.Size(46, 21)
        Me.RadLabel20.TabIndex = 23
        Me.RadLabel20.Text = "Name:"
        '
        'uxUploadDocumentsButton
        '
        Me.uxUploadDocumentsButton.AutoSize = True
        Me.uxUploadDocumentsButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.uxUploadDocumentsButton.Image = My.Resources.Resources.attachment_icon
        Me.uxUploadDocumentsButton.Location = New System.Drawing.Point(505, 19)
        Me.uxUploadDocumentsButton.Margin = New System.Windows.Forms.Padding(1)
        Me.uxUploadDocumentsButton.Name = "uxUploadDocumentsButton"
        Me.uxUploadDocumentsButton.Size = New System.Drawing.Size(34, 34)
        Me.uxUploadDocumentsButton.TabIndex = 46
        '
        'uxAttachDocumentsGridView
        '
        Me.uxAttachDocumentsGridView.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxAttachDocumentsGridView.Location = New System.Drawing.Point(7, 20)
        Me.uxAttachDocumentsGridView.Margin = New System.Windows.Forms.Padding(1)
        '
        '
        '
        Me.uxAttachDocumentsGridView.MasterTemplate.AllowAddNewRow = False
        Me.uxAttachDocumentsGridView.MasterTemplate.AllowColumnReorder = False
        Me.uxAttachDocumentsGridView.MasterTemplate.AllowDeleteRow = False
        Me.uxAttachDocumentsGridView.MasterTemplate.AllowRowResize = False
        GridViewCheckBoxColumn3.FieldName = "Selected"
        GridViewCheckBoxColumn3.HeaderText = String.Empty
        GridViewCheckBoxColumn3.Name = "Selected"
        GridViewCheckBoxColumn3.Width = 20
        GridViewTextBoxColumn13.FieldName = "DocName"
        GridViewTextBoxColumn13.HeaderText = "Document Name"
        GridViewTextBoxColumn13.Name = "DocName"
        GridViewTextBoxColumn13.ReadOnly = True
        GridViewTextBoxColumn13.Width = 100
        GridViewTextBoxColumn14.FieldName = "Path"
        GridViewTextBoxColumn14.HeaderText = "Path"
        GridViewTextBoxColumn14.IsVisible = False
        GridViewTextBoxColumn14.Name = "Path"
        GridViewTextBoxColumn14.ReadOnly = True
        GridViewTextBoxColumn14.VisibleInColumnChooser = False
        GridViewTextBoxColumn15.FieldName = "DocumentId"
        GridViewTextBoxColumn15.HeaderText = "Document ID"
        GridViewTextBoxColumn15.IsVisible = False
        GridViewTextBoxColumn15.Name = "DocumentId"
        GridViewTextBoxColumn15.ReadOnly = True
        Me.uxAttachDocumentsGridView.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewCheckBoxColumn3, GridViewTextBoxColumn13, GridViewTextBoxColumn14, GridViewTextBoxColumn15})
        Me.uxAttachDocumentsGridView.MasterTemplate.ShowColumnHeaders = False
        Me.uxAttachDocumentsGridView.MasterTemplate.ShowFilteringRow = False
        Me.uxAttachDocumentsGridView.MasterTemplate.ShowRowHeaderColumn = False
        Me.uxAttachDocumentsGridView.MasterTemplate.ViewDefinition = TableViewDefinition3
        Me.uxAttachDocumentsGridView.Name = "uxAttachDocumentsGridView"
        Me.uxAttachDocumentsGridView.ShowGroupPanel = False
        Me.uxAttachDocumentsGridView.ShowGroupPanelScrollbars = False
        Me.uxAttachDocumentsGridView.Size = New System.Drawing.Size(496, 99)
        Me.uxAttachDocumentsGridView.TabIndex = 45
        '
        'RadGroupBox6
        '
        Me.RadGroupBox6.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RadGroupBox6.Controls.Add(Me.uxAttachDocumentsGridView)
        Me.RadGroupBox6.Controls.Add(Me.uxUploadDocumentsButton)
        Me.RadGroupBox6.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.RadGroupBox6.HeaderText = "Title Commitment Document"
        Me.RadGroupBox6.Location = New System.Drawing.Point(0, 380)
        Me.RadGroupBox6.Name = "RadGroupBox6"
        Me.RadGroupBox6.Size = New System.Drawing.Size(545, 128)
        Me.RadGroupBox6.TabIndex = 48
        Me.RadGroupBox6.Text = "Title Commitment Document"
        '
        'RadGroupBox7
        '
        Me.RadGroupBox7.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RadGroupBox7.Controls.Add(Me.uxPaymentTrackingOrdersGridView)
        Me.RadGroupBox7.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.RadGroupBox7.HeaderText = "Current Orders"
        Me.RadGroupBox7.Location = New System.Drawing.Point(0, 507)
        Me.RadGroupBox7.Name = "RadGroupBox7"
        Me.RadGroupBox7.Size = New System.Drawing.Size(515, 117)
        Me.RadGroupBox7.TabIndex = 50
        Me.RadGroupBox7.Text = "Current Orders"
        '
        'uxPaymentTrackingOrdersGridView
        '
        Me.uxPaymentTrackingOrdersGridView.AutoSizeRows = True
        Me.uxPaymentTrackingOrdersGridView.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxPaymentTrackingOrdersGridView.Location = New System.Drawing.Point(7, 21)
        '
        '
        '
        Me.uxPaymentTrackingOrdersGridView.MasterTemplate.AllowAddNewRow = False
        Me.uxPaymentTrackingOrdersGridView.MasterTemplate.AllowColumnChooser = False
        Me.uxPaymentTrackingOrdersGridView.MasterTemplate.AllowColumnReorder = False
        Me.uxPaymentTrackingOrdersGridView.MasterTemplate.AllowDeleteRow = False
        Me.uxPaymentTrackingOrdersGridView.MasterTemplate.AllowDragToGroup = False
        Me.uxPaymentTrackingOrdersGridView.MasterTemplate.AllowEditRow = False
        Me.uxPaymentTrackingOrdersGridView.MasterTemplate.AutoGenerateColumns = False
        GridViewTextBoxColumn1.FieldName = "OrderID"
        GridViewTextBoxColumn1.HeaderText = "Order ID"
        GridViewTextBoxColumn1.Name = "OrderID"
        GridViewTextBoxColumn1.Width = 100
        GridViewTextBoxColumn2.FieldName = "DocumentType"
        GridViewTextBoxColumn2.HeaderText = "Document Type"
        GridViewTextBoxColumn2.IsVisible = False
        GridViewTextBoxColumn2.Name = "DocumentType"
        GridViewTextBoxColumn2.Width = 100
        GridViewTextBoxColumn2.WrapText = True
        GridViewTextBoxColumn3.FieldName = "Partner"
        GridViewTextBoxColumn3.HeaderText = "Lien Search Partner"
        GridViewTextBoxColumn3.IsVisible = False
        GridViewTextBoxColumn3.Name = "Partner"
        GridViewTextBoxColumn3.Width = 100
        GridViewDateTimeColumn1.FieldName = "CreateDatetime"
        GridViewDateTimeColumn1.HeaderText = "Created Date"
        GridViewDateTimeColumn1.Name = "CreateDatetime"
        GridViewDateTimeColumn1.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewDateTimeColumn1.Width = 100
        GridViewTextBoxColumn4.FieldName = "OrderStatus"
        GridViewTextBoxColumn4.HeaderText = "Package Status"
        GridViewTextBoxColumn4.Name = "OrderStatus"
        GridViewTextBoxColumn4.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewTextBoxColumn4.Width = 100
        GridViewCommandColumn1.HeaderText = String.Empty
        GridViewCommandColumn1.Image = My.Resources.Resources.DownloadIcon32
        GridViewCommandColumn1.Name = "View"
        GridViewCommandColumn1.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewCommandColumn1.Width = 40
        GridViewTextBoxColumn5.FieldName = "Documentname"
        GridViewTextBoxColumn5.HeaderText = "Document Name"
        GridViewTextBoxColumn5.IsVisible = False
        GridViewTextBoxColumn5.MinWidth = 0
        GridViewTextBoxColumn5.Name = "Documentname"
        GridViewTextBoxColumn5.VisibleInColumnChooser = False
        GridViewTextBoxColumn6.FieldName = "CloudStorageId"
        GridViewTextBoxColumn6.HeaderText = "Document Id"
        GridViewTextBoxColumn6.IsVisible = False
        GridViewTextBoxColumn6.Name = "DocumentId"
        Me.uxPaymentTrackingOrdersGridView.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewTextBoxColumn1, GridViewTextBoxColumn2, GridViewTextBoxColumn3, GridViewDateTimeColumn1, GridViewTextBoxColumn4, GridViewCommandColumn1, GridViewTextBoxColumn5, GridViewTextBoxColumn6})
        Me.uxPaymentTrackingOrdersGridView.MasterTemplate.ShowRowHeaderColumn = False
        Me.uxPaymentTrackingOrdersGridView.MasterTemplate.ViewDefinition = TableViewDefinition4
        Me.uxPaymentTrackingOrdersGridView.Name = "uxPaymentTrackingOrdersGridView"
        Me.uxPaymentTrackingOrdersGridView.ReadOnly = True
        Me.uxPaymentTrackingOrdersGridView.ShowGroupPanel = False
        Me.uxPaymentTrackingOrdersGridView.ShowGroupPanelScrollbars = False
        Me.uxPaymentTrackingOrdersGridView.Size = New System.Drawing.Size(502, 89)
        Me.uxPaymentTrackingOrdersGridView.TabIndex = 38
        Me.uxPaymentTrackingOrdersGridView.TabStop = False
        '
        'uxSubmitPaymentTrackingButton
        '
        Me.uxSubmitPaymentTrackingButton.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxSubmitPaymentTrackingButton.Location = New System.Drawing.Point(716, 600)
        Me.uxSubmitPaymentTrackingButton.Name = "uxSubmitPaymentTrackingButton"
        Me.uxSubmitPaymentTrackingButton.Size = New System.Drawing.Size(126, 24)
        Me.uxSubmitPaymentTrackingButton.TabIndex = 39
        Me.uxSubmitPaymentTrackingButton.Text = "Submit Order"
        '
        'RadGroupBox8
        '
        Me.RadGroupBox8.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RadGroupBox8.Controls.Add(Me.uxNotesTextBox)
        Me.RadGroupBox8.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.RadGroupBox8.HeaderText = "Notes:"
        Me.RadGroupBox8.Location = New System.Drawing.Point(545, 507)
        Me.RadGroupBox8.Name = "RadGroupBox8"
        Me.RadGroupBox8.Size = New System.Drawing.Size(297, 70)
        Me.RadGroupBox8.TabIndex = 52
        Me.RadGroupBox8.Text = "Notes:"
        '
        'uxNotesTextBox
        '
        Me.uxNotesTextBox.AutoSize = False
        Me.uxNotesTextBox.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxNotesTextBox.Location = New System.Drawing.Point(6, 21)
        Me.uxNotesTextBox.Multiline = True
        Me.uxNotesTextBox.Name = "uxNotesTextBox"
        Me.uxNotesTextBox.Size = New System.Drawing.Size(282, 43)
        Me.uxNotesTextBox.TabIndex = 37
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        '_textControl
        '
        Me._textControl.AllowDrag = True
        Me._textControl.AllowDrop = True
        Me._textControl.DocumentTargetMarkers = True
        Me._textControl.Font = New System.Drawing.Font("Arial", 12.0!)
        Me._textControl.Location = New System.Drawing.Point(1163, 515)
        Me._textControl.Name = "_textControl"
        Me._textControl.PageMargins.Bottom = 79.03R
        Me._textControl.PageMargins.Left = 79.03R
        Me._textControl.PageMargins.Right = 79.03R
        Me._textControl.PageMargins.Top = 79.03R
        Me._textControl.Size = New System.Drawing.Size(105, 83)
        Me._textControl.TabIndex = 53
        Me._textControl.UserNames = Nothing
        '
        'ImageList1
        '
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'uxNeedByDate
        '
        Me.uxNeedByDate.CustomFormat = "MM/dd/yyyy"
        Me.uxNeedByDate.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxNeedByDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.uxNeedByDate.Location = New System.Drawing.Point(381, 91)
        Me.uxNeedByDate.Name = "uxNeedByDate"
        Me.uxNeedByDate.Size = New System.Drawing.Size(100, 27)
        Me.uxNeedByDate.TabIndex = 18
        Me.uxNeedByDate.TabStop = False
        Me.uxNeedByDate.Value = New Date(0)
        '
        'RadLabel36
        '
        Me.RadLabel36.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel36.Location = New System.Drawing.Point(290, 93)
        Me.RadLabel36.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel36.Name = "RadLabel36"
        Me.RadLabel36.Size = New System.Drawing.Size(93, 21)
        Me.RadLabel36.TabIndex = 19
        Me.RadLabel36.Text = "Need By Date:"
        '
        'PayoffTrackingForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(852, 630)
        Me.Controls.Add(Me._textControl)
        Me.Controls.Add(Me.RadGroupBox8)
        Me.Controls.Add(Me.RadGroupBox7)
        Me.Controls.Add(Me.uxSubmitPaymentTrackingButton)
        Me.Controls.Add(Me.RadGroupBox6)
        Me.Controls.Add(Me.RadGroupBox5)
        Me.Controls.Add(Me.RadGroupBox3)
        Me.Controls.Add(Me.RadGroupBox2)
        Me.Controls.Add(Me.RadGroupBox1)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.RadGroupBox4)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "PayoffTrackingForm"
        Me.RootElement.ApplyShapeToControl = True
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Payment Tracking"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadGroupBox1.ResumeLayout(False)
        Me.RadGroupBox1.PerformLayout()
        CType(Me.uxSecuringCredit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxRefinance, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxClosingDateDatePicker, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxEscrowOfficer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxClosingDateLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxAgentCityStateZipTextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxPhoneNumberTextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxFileNumberTextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxAgentStreetTextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxEmailTextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxContactTextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxNameTextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGroupBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadGroupBox2.ResumeLayout(False)
        Me.RadGroupBox2.PerformLayout()
        CType(Me.RadLabel27, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxLegalTextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxParcelIdTextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxZipTextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxCountyTextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxStateTextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxCityTextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxStreetTextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel26, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGroupBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadGroupBox4.ResumeLayout(False)
        Me.RadGroupBox4.PerformLayout()
        CType(Me.uxSellerInfoEmail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxSellerInfoTextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGroupBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadGroupBox3.ResumeLayout(False)
        Me.RadGroupBox3.PerformLayout()
        CType(Me.uxBuyerInfoEmail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxBuyerInfoTextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGroupBox5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadGroupBox5.ResumeLayout(False)
        Me.RadGroupBox5.PerformLayout()
        CType(Me.uxAdditionalContactEmail5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxAdditionalContactType5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel32, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel33, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxAdditionalContactName5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel34, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel35, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxAdditionalContactEmail4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxAdditionalContactType4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel28, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel29, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxAdditionalContactName4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel30, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel31, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxAdditionalContactEmail3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxAdditionalContactType3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxAdditionalContactName3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel25, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxAdditionalContactEmail2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxAdditionalContactType2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxAdditionalContactName2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxSeparatorLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxAdditionalContactEmail1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxAdditionalContactType1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxAdditionalContactName1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxUploadDocumentsButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxAttachDocumentsGridView.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxAttachDocumentsGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGroupBox6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadGroupBox6.ResumeLayout(False)
        Me.RadGroupBox6.PerformLayout()
        CType(Me.RadGroupBox7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadGroupBox7.ResumeLayout(False)
        CType(Me.uxPaymentTrackingOrdersGridView.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxPaymentTrackingOrdersGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxSubmitPaymentTrackingButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGroupBox8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadGroupBox8.ResumeLayout(False)
        CType(Me.uxNotesTextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxNeedByDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel36, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
