<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LienSearchNTS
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
        Dim GridViewTextBoxColumn1 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewDateTimeColumn1 As Telerik.WinControls.UI.GridViewDateTimeColumn = New Telerik.WinControls.UI.GridViewDateTimeColumn()
        Dim GridViewTextBoxColumn2 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewCommandColumn1 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim GridViewTextBoxColumn3 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn4 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim TableViewDefinition1 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Me.RadGroupBox1 = New Telerik.WinControls.UI.RadGroupBox()
        Me.uxPhoneNumberTextBox = New Telerik.WinControls.UI.RadTextBox()
        Me.uxEmailTextBox = New Telerik.WinControls.UI.RadTextBox()
        Me.uxContactTextBox = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel4 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel3 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel2 = New Telerik.WinControls.UI.RadLabel()
        Me.uxNameTextBox = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel1 = New Telerik.WinControls.UI.RadLabel()
        Me.uxFileNumberTextBox = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel5 = New Telerik.WinControls.UI.RadLabel()
        Me.uxRuchCheckBox = New Telerik.WinControls.UI.RadCheckBox()
        Me.RadLabel6 = New Telerik.WinControls.UI.RadLabel()
        Me.uxBuyers = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel8 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel7 = New Telerik.WinControls.UI.RadLabel()
        Me.uxForeclosureCheckBox = New Telerik.WinControls.UI.RadCheckBox()
        Me.uxRefinanceCheckBox = New Telerik.WinControls.UI.RadCheckBox()
        Me.uxTraditionalCheckBox = New Telerik.WinControls.UI.RadCheckBox()
        Me.uxShortSaleCheckBox = New Telerik.WinControls.UI.RadCheckBox()
        Me.uxClosingDate = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel9 = New Telerik.WinControls.UI.RadLabel()
        Me.uxVantLandCheckbox = New Telerik.WinControls.UI.RadCheckBox()
        Me.RadLabel17 = New Telerik.WinControls.UI.RadLabel()
        Me.uxSellers = New Telerik.WinControls.UI.RadTextBox()
        Me.RadGroupBox2 = New Telerik.WinControls.UI.RadGroupBox()
        Me.uxNotes = New Telerik.WinControls.UI.RadTextBox()
        Me.uxLegal = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel15 = New Telerik.WinControls.UI.RadLabel()
        Me.uxPropertyZip = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel12 = New Telerik.WinControls.UI.RadLabel()
        Me.uxPropertyState = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel11 = New Telerik.WinControls.UI.RadLabel()
        Me.uxParcel = New Telerik.WinControls.UI.RadTextBox()
        Me.uxCounty = New Telerik.WinControls.UI.RadTextBox()
        Me.uxPropertyCity = New Telerik.WinControls.UI.RadTextBox()
        Me.uxLot = New Telerik.WinControls.UI.RadTextBox()
        Me.uxBlock = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel19 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel20 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel21 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel22 = New Telerik.WinControls.UI.RadLabel()
        Me.uxPropertyStreet = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel23 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel24 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel13 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel10 = New Telerik.WinControls.UI.RadLabel()
        Me.uxWaterCheckBox = New Telerik.WinControls.UI.RadCheckBox()
        Me.uxTaxesCheckBox = New Telerik.WinControls.UI.RadCheckBox()
        Me.uxLetterCheckBox = New Telerik.WinControls.UI.RadCheckBox()
        Me.uxGarbageCheckBox = New Telerik.WinControls.UI.RadCheckBox()
        Me.uxCodeCheckBox = New Telerik.WinControls.UI.RadCheckBox()
        Me.uxPermitsCheckBox = New Telerik.WinControls.UI.RadCheckBox()
        Me.RadGroupBox3 = New Telerik.WinControls.UI.RadGroupBox()
        Me.RadGroupBox6 = New Telerik.WinControls.UI.RadGroupBox()
        Me.uxLienSearchDocumentsGridView = New Telerik.WinControls.UI.RadGridView()
        Me.uxFilesWaitingBar = New Telerik.WinControls.UI.RadWaitingBar()
        Me.DotsRingWaitingBarIndicatorElement3 = New Telerik.WinControls.UI.DotsRingWaitingBarIndicatorElement()
        Me.uxSubmitLienSearchButton = New Telerik.WinControls.UI.RadButton()
        Me.uxEstoppelButton = New Telerik.WinControls.UI.RadButton()
        CType(Me.RadGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadGroupBox1.SuspendLayout()
        CType(Me.uxPhoneNumberTextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxEmailTextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxContactTextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxNameTextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxFileNumberTextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxRuchCheckBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxBuyers, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxForeclosureCheckBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxRefinanceCheckBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxTraditionalCheckBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxShortSaleCheckBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxClosingDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxVantLandCheckbox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxSellers, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGroupBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadGroupBox2.SuspendLayout()
        CType(Me.uxNotes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxLegal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxPropertyZip, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxPropertyState, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxParcel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxCounty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxPropertyCity, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxLot, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxBlock, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxPropertyStreet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxWaterCheckBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxTaxesCheckBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxLetterCheckBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxGarbageCheckBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxCodeCheckBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxPermitsCheckBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGroupBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadGroupBox3.SuspendLayout()
        CType(Me.RadGroupBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadGroupBox6.SuspendLayout()
        CType(Me.uxLienSearchDocumentsGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxLienSearchDocumentsGridView.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxLienSearchDocumentsGridView.SuspendLayout()
        CType(Me.uxFilesWaitingBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxSubmitLienSearchButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxEstoppelButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RadGroupBox1
        '
        Me.RadGroupBox1.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RadGroupBox1.Controls.Add(Me.uxPhoneNumberTextBox)
        Me.RadGroupBox1.Controls.Add(Me.uxEmailTextBox)
        Me.RadGroupBox1.Controls.Add(Me.uxContactTextBox)
        Me.RadGroupBox1.Controls.Add(Me.RadLabel4)
        Me.RadGroupBox1.Controls.Add(Me.RadLabel3)
        Me.RadGroupBox1.Controls.Add(Me.RadLabel2)
        Me.RadGroupBox1.Controls.Add(Me.uxNameTextBox)
        Me.RadGroupBox1.Controls.Add(Me.RadLabel1)
        Me.RadGroupBox1.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.RadGroupBox1.HeaderText = "Client Information:"
        Me.RadGroupBox1.Location = New System.Drawing.Point(-1, 2)
        Me.RadGroupBox1.Name = "RadGroupBox1"
        Me.RadGroupBox1.Size = New System.Drawing.Size(326, 116)
        Me.RadGroupBox1.TabIndex = 1
        Me.RadGroupBox1.Text = "Client Information:"
        '
        'uxPhoneNumberTextBox
        '
        Me.uxPhoneNumberTextBox.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxPhoneNumberTextBox.Location = New System.Drawing.Point(78, 87)
        Me.uxPhoneNumberTextBox.Name = "uxPhoneNumberTextBox"
        Me.uxPhoneNumberTextBox.Size = New System.Drawing.Size(242, 23)
        Me.uxPhoneNumberTextBox.TabIndex = 3
        '
        'uxEmailTextBox
        '
        Me.uxEmailTextBox.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxEmailTextBox.Location = New System.Drawing.Point(78, 65)
        Me.uxEmailTextBox.Name = "uxEmailTextBox"
        Me.uxEmailTextBox.Size = New System.Drawing.Size(242, 23)
        Me.uxEmailTextBox.TabIndex = 2
        '
        'uxContactTextBox
        '
        Me.uxContactTextBox.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxContactTextBox.Location = New System.Drawing.Point(78, 43)
        Me.uxContactTextBox.Name = "uxContactTextBox"
        Me.uxContactTextBox.Size = New System.Drawing.Size(242, 23)
        Me.uxContactTextBox.TabIndex = 1
        '
        'RadLabel4
        '
        Me.RadLabel4.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel4.Location = New System.Drawing.Point(29, 88)
        Me.RadLabel4.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel4.Name = "RadLabel4"
        Me.RadLabel4.Size = New System.Drawing.Size(48, 21)
        Me.RadLabel4.TabIndex = 11
        Me.RadLabel4.Text = "Phone:"
        '
        'RadLabel3
        '
        Me.RadLabel3.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel3.Location = New System.Drawing.Point(34, 66)
        Me.RadLabel3.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel3.Name = "RadLabel3"
        Me.RadLabel3.Size = New System.Drawing.Size(42, 21)
        Me.RadLabel3.TabIndex = 9
        Me.RadLabel3.Text = "Email:"
        '
        'RadLabel2
        '
        Me.RadLabel2.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel2.Location = New System.Drawing.Point(21, 44)
        Me.RadLabel2.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel2.Name = "RadLabel2"
        Me.RadLabel2.Size = New System.Drawing.Size(57, 21)
        Me.RadLabel2.TabIndex = 7
        Me.RadLabel2.Text = "Contact:"
        '
        'uxNameTextBox
        '
        Me.uxNameTextBox.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxNameTextBox.Location = New System.Drawing.Point(78, 21)
        Me.uxNameTextBox.Name = "uxNameTextBox"
        Me.uxNameTextBox.Size = New System.Drawing.Size(242, 23)
        Me.uxNameTextBox.TabIndex = 0
        '
        'RadLabel1
        '
        Me.RadLabel1.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel1.Location = New System.Drawing.Point(12, 22)
        Me.RadLabel1.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel1.Name = "RadLabel1"
        Me.RadLabel1.Size = New System.Drawing.Size(68, 21)
        Me.RadLabel1.TabIndex = 1
        Me.RadLabel1.Text = "Company:"
        '
        'uxFileNumberTextBox
        '
        Me.uxFileNumberTextBox.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxFileNumberTextBox.Location = New System.Drawing.Point(60, 21)
        Me.uxFileNumberTextBox.Name = "uxFileNumberTextBox"
        Me.uxFileNumberTextBox.Size = New System.Drawing.Size(90, 23)
        Me.uxFileNumberTextBox.TabIndex = 14
        '
        'RadLabel5
        '
        Me.RadLabel5.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel5.Location = New System.Drawing.Point(4, 21)
        Me.RadLabel5.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel5.Name = "RadLabel5"
        Me.RadLabel5.Size = New System.Drawing.Size(56, 21)
        Me.RadLabel5.TabIndex = 13
        Me.RadLabel5.Text = "File No.:"
        '
        'uxRuchCheckBox
        '
        Me.uxRuchCheckBox.BackColor = System.Drawing.Color.Transparent
        Me.uxRuchCheckBox.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxRuchCheckBox.Location = New System.Drawing.Point(644, 286)
        Me.uxRuchCheckBox.Name = "uxRuchCheckBox"
        Me.uxRuchCheckBox.Size = New System.Drawing.Size(41, 21)
        Me.uxRuchCheckBox.TabIndex = 25
        Me.uxRuchCheckBox.TabStop = False
        Me.uxRuchCheckBox.Text = "Yes"
        '
        'RadLabel6
        '
        Me.RadLabel6.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel6.Location = New System.Drawing.Point(0, 286)
        Me.RadLabel6.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel6.Name = "RadLabel6"
        Me.RadLabel6.Size = New System.Drawing.Size(641, 21)
        Me.RadLabel6.TabIndex = 16
        Me.RadLabel6.Text = "If the City or County offer a rush service, do you want that applied? (Extra Char" &
    "ge Will Be Added to Total)"
        '
        'uxBuyers
        '
        Me.uxBuyers.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxBuyers.Location = New System.Drawing.Point(60, 43)
        Me.uxBuyers.Multiline = True
        Me.uxBuyers.Name = "uxBuyers"
        Me.uxBuyers.RootElement.StretchVertically = True
        Me.uxBuyers.Size = New System.Drawing.Size(260, 49)
        Me.uxBuyers.TabIndex = 18
        '
        'RadLabel8
        '
        Me.RadLabel8.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel8.Location = New System.Drawing.Point(12, 39)
        Me.RadLabel8.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel8.Name = "RadLabel8"
        Me.RadLabel8.Size = New System.Drawing.Size(50, 21)
        Me.RadLabel8.TabIndex = 19
        Me.RadLabel8.Text = "Buyers:"
        '
        'RadLabel7
        '
        Me.RadLabel7.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel7.Location = New System.Drawing.Point(163, 160)
        Me.RadLabel7.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel7.Name = "RadLabel7"
        Me.RadLabel7.Size = New System.Drawing.Size(47, 21)
        Me.RadLabel7.TabIndex = 20
        Me.RadLabel7.Text = "Is This:"
        '
        'uxForeclosureCheckBox
        '
        Me.uxForeclosureCheckBox.BackColor = System.Drawing.Color.Transparent
        Me.uxForeclosureCheckBox.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxForeclosureCheckBox.Location = New System.Drawing.Point(212, 160)
        Me.uxForeclosureCheckBox.Name = "uxForeclosureCheckBox"
        Me.uxForeclosureCheckBox.Size = New System.Drawing.Size(89, 21)
        Me.uxForeclosureCheckBox.TabIndex = 14
        Me.uxForeclosureCheckBox.TabStop = False
        Me.uxForeclosureCheckBox.Text = "Foreclosure"
        '
        'uxRefinanceCheckBox
        '
        Me.uxRefinanceCheckBox.BackColor = System.Drawing.Color.Transparent
        Me.uxRefinanceCheckBox.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxRefinanceCheckBox.Location = New System.Drawing.Point(325, 160)
        Me.uxRefinanceCheckBox.Name = "uxRefinanceCheckBox"
        Me.uxRefinanceCheckBox.Size = New System.Drawing.Size(78, 21)
        Me.uxRefinanceCheckBox.TabIndex = 15
        Me.uxRefinanceCheckBox.TabStop = False
        Me.uxRefinanceCheckBox.Text = "Refinance"
        '
        'uxTraditionalCheckBox
        '
        Me.uxTraditionalCheckBox.BackColor = System.Drawing.Color.Transparent
        Me.uxTraditionalCheckBox.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxTraditionalCheckBox.Location = New System.Drawing.Point(212, 177)
        Me.uxTraditionalCheckBox.Name = "uxTraditionalCheckBox"
        Me.uxTraditionalCheckBox.Size = New System.Drawing.Size(112, 21)
        Me.uxTraditionalCheckBox.TabIndex = 16
        Me.uxTraditionalCheckBox.TabStop = False
        Me.uxTraditionalCheckBox.Text = "Traditional Sale"
        '
        'uxShortSaleCheckBox
        '
        Me.uxShortSaleCheckBox.BackColor = System.Drawing.Color.Transparent
        Me.uxShortSaleCheckBox.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxShortSaleCheckBox.Location = New System.Drawing.Point(325, 177)
        Me.uxShortSaleCheckBox.Name = "uxShortSaleCheckBox"
        Me.uxShortSaleCheckBox.Size = New System.Drawing.Size(86, 21)
        Me.uxShortSaleCheckBox.TabIndex = 17
        Me.uxShortSaleCheckBox.TabStop = False
        Me.uxShortSaleCheckBox.Text = "Short Sales"
        '
        'uxClosingDate
        '
        Me.uxClosingDate.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxClosingDate.Location = New System.Drawing.Point(238, 21)
        Me.uxClosingDate.Name = "uxClosingDate"
        Me.uxClosingDate.Size = New System.Drawing.Size(82, 23)
        Me.uxClosingDate.TabIndex = 26
        '
        'RadLabel9
        '
        Me.RadLabel9.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel9.Location = New System.Drawing.Point(151, 21)
        Me.RadLabel9.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel9.Name = "RadLabel9"
        Me.RadLabel9.Size = New System.Drawing.Size(87, 21)
        Me.RadLabel9.TabIndex = 25
        Me.RadLabel9.Text = "Closing Date:"
        '
        'uxVantLandCheckbox
        '
        Me.uxVantLandCheckbox.BackColor = System.Drawing.Color.Transparent
        Me.uxVantLandCheckbox.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxVantLandCheckbox.Location = New System.Drawing.Point(57, 160)
        Me.uxVantLandCheckbox.Name = "uxVantLandCheckbox"
        Me.uxVantLandCheckbox.Size = New System.Drawing.Size(93, 21)
        Me.uxVantLandCheckbox.TabIndex = 13
        Me.uxVantLandCheckbox.TabStop = False
        Me.uxVantLandCheckbox.Text = "Vacant Land"
        '
        'RadLabel17
        '
        Me.RadLabel17.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel17.Location = New System.Drawing.Point(12, 86)
        Me.RadLabel17.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel17.Name = "RadLabel17"
        Me.RadLabel17.Size = New System.Drawing.Size(49, 21)
        Me.RadLabel17.TabIndex = 39
        Me.RadLabel17.Text = "Sellers:"
        '
        'uxSellers
        '
        Me.uxSellers.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxSellers.Location = New System.Drawing.Point(60, 91)
        Me.uxSellers.Multiline = True
        Me.uxSellers.Name = "uxSellers"
        Me.uxSellers.RootElement.StretchVertically = True
        Me.uxSellers.Size = New System.Drawing.Size(260, 49)
        Me.uxSellers.TabIndex = 38
        '
        'RadGroupBox2
        '
        Me.RadGroupBox2.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RadGroupBox2.Controls.Add(Me.uxNotes)
        Me.RadGroupBox2.Controls.Add(Me.uxLegal)
        Me.RadGroupBox2.Controls.Add(Me.RadLabel15)
        Me.RadGroupBox2.Controls.Add(Me.uxPropertyZip)
        Me.RadGroupBox2.Controls.Add(Me.RadLabel12)
        Me.RadGroupBox2.Controls.Add(Me.uxPropertyState)
        Me.RadGroupBox2.Controls.Add(Me.RadLabel11)
        Me.RadGroupBox2.Controls.Add(Me.uxParcel)
        Me.RadGroupBox2.Controls.Add(Me.uxCounty)
        Me.RadGroupBox2.Controls.Add(Me.uxPropertyCity)
        Me.RadGroupBox2.Controls.Add(Me.uxVantLandCheckbox)
        Me.RadGroupBox2.Controls.Add(Me.uxLot)
        Me.RadGroupBox2.Controls.Add(Me.uxRefinanceCheckBox)
        Me.RadGroupBox2.Controls.Add(Me.uxForeclosureCheckBox)
        Me.RadGroupBox2.Controls.Add(Me.uxBlock)
        Me.RadGroupBox2.Controls.Add(Me.RadLabel7)
        Me.RadGroupBox2.Controls.Add(Me.RadLabel19)
        Me.RadGroupBox2.Controls.Add(Me.RadLabel20)
        Me.RadGroupBox2.Controls.Add(Me.RadLabel21)
        Me.RadGroupBox2.Controls.Add(Me.RadLabel22)
        Me.RadGroupBox2.Controls.Add(Me.uxPropertyStreet)
        Me.RadGroupBox2.Controls.Add(Me.RadLabel23)
        Me.RadGroupBox2.Controls.Add(Me.RadLabel24)
        Me.RadGroupBox2.Controls.Add(Me.uxShortSaleCheckBox)
        Me.RadGroupBox2.Controls.Add(Me.uxTraditionalCheckBox)
        Me.RadGroupBox2.Controls.Add(Me.RadLabel13)
        Me.RadGroupBox2.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.RadGroupBox2.HeaderText = "Property Information:"
        Me.RadGroupBox2.Location = New System.Drawing.Point(323, 2)
        Me.RadGroupBox2.Name = "RadGroupBox2"
        Me.RadGroupBox2.Size = New System.Drawing.Size(413, 260)
        Me.RadGroupBox2.TabIndex = 40
        Me.RadGroupBox2.Text = "Property Information:"
        '
        'uxNotes
        '
        Me.uxNotes.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxNotes.Location = New System.Drawing.Point(57, 200)
        Me.uxNotes.Multiline = True
        Me.uxNotes.Name = "uxNotes"
        Me.uxNotes.RootElement.StretchVertically = True
        Me.uxNotes.Size = New System.Drawing.Size(351, 54)
        Me.uxNotes.TabIndex = 18
        '
        'uxLegal
        '
        Me.uxLegal.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxLegal.Location = New System.Drawing.Point(57, 109)
        Me.uxLegal.Multiline = True
        Me.uxLegal.Name = "uxLegal"
        Me.uxLegal.RootElement.StretchVertically = True
        Me.uxLegal.Size = New System.Drawing.Size(352, 49)
        Me.uxLegal.TabIndex = 12
        '
        'RadLabel15
        '
        Me.RadLabel15.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel15.Location = New System.Drawing.Point(16, 110)
        Me.RadLabel15.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel15.Name = "RadLabel15"
        Me.RadLabel15.Size = New System.Drawing.Size(42, 21)
        Me.RadLabel15.TabIndex = 34
        Me.RadLabel15.Text = "Legal:"
        '
        'uxPropertyZip
        '
        Me.uxPropertyZip.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxPropertyZip.Location = New System.Drawing.Point(355, 43)
        Me.uxPropertyZip.Name = "uxPropertyZip"
        Me.uxPropertyZip.Size = New System.Drawing.Size(54, 23)
        Me.uxPropertyZip.TabIndex = 7
        '
        'RadLabel12
        '
        Me.RadLabel12.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel12.Location = New System.Drawing.Point(327, 45)
        Me.RadLabel12.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel12.Name = "RadLabel12"
        Me.RadLabel12.Size = New System.Drawing.Size(29, 21)
        Me.RadLabel12.TabIndex = 33
        Me.RadLabel12.Text = "Zip:"
        '
        'uxPropertyState
        '
        Me.uxPropertyState.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxPropertyState.Location = New System.Drawing.Point(212, 43)
        Me.uxPropertyState.Name = "uxPropertyState"
        Me.uxPropertyState.Size = New System.Drawing.Size(113, 23)
        Me.uxPropertyState.TabIndex = 6
        '
        'RadLabel11
        '
        Me.RadLabel11.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel11.Location = New System.Drawing.Point(172, 44)
        Me.RadLabel11.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel11.Name = "RadLabel11"
        Me.RadLabel11.Size = New System.Drawing.Size(41, 21)
        Me.RadLabel11.TabIndex = 31
        Me.RadLabel11.Text = "State:"
        '
        'uxParcel
        '
        Me.uxParcel.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxParcel.Location = New System.Drawing.Point(254, 65)
        Me.uxParcel.Name = "uxParcel"
        Me.uxParcel.Size = New System.Drawing.Size(155, 23)
        Me.uxParcel.TabIndex = 9
        '
        'uxCounty
        '
        Me.uxCounty.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxCounty.Location = New System.Drawing.Point(57, 65)
        Me.uxCounty.Name = "uxCounty"
        Me.uxCounty.Size = New System.Drawing.Size(134, 23)
        Me.uxCounty.TabIndex = 8
        '
        'uxPropertyCity
        '
        Me.uxPropertyCity.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxPropertyCity.Location = New System.Drawing.Point(57, 43)
        Me.uxPropertyCity.Name = "uxPropertyCity"
        Me.uxPropertyCity.Size = New System.Drawing.Size(113, 23)
        Me.uxPropertyCity.TabIndex = 5
        '
        'uxLot
        '
        Me.uxLot.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxLot.Location = New System.Drawing.Point(57, 87)
        Me.uxLot.Name = "uxLot"
        Me.uxLot.Size = New System.Drawing.Size(113, 23)
        Me.uxLot.TabIndex = 10
        '
        'uxBlock
        '
        Me.uxBlock.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxBlock.Location = New System.Drawing.Point(239, 87)
        Me.uxBlock.Name = "uxBlock"
        Me.uxBlock.Size = New System.Drawing.Size(113, 23)
        Me.uxBlock.TabIndex = 11
        '
        'RadLabel19
        '
        Me.RadLabel19.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel19.Location = New System.Drawing.Point(5, 66)
        Me.RadLabel19.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel19.Name = "RadLabel19"
        Me.RadLabel19.Size = New System.Drawing.Size(53, 21)
        Me.RadLabel19.TabIndex = 13
        Me.RadLabel19.Text = "County:"
        '
        'RadLabel20
        '
        Me.RadLabel20.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel20.Location = New System.Drawing.Point(29, 87)
        Me.RadLabel20.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel20.Name = "RadLabel20"
        Me.RadLabel20.Size = New System.Drawing.Size(29, 21)
        Me.RadLabel20.TabIndex = 11
        Me.RadLabel20.Text = "Lot:"
        '
        'RadLabel21
        '
        Me.RadLabel21.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel21.Location = New System.Drawing.Point(198, 88)
        Me.RadLabel21.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel21.Name = "RadLabel21"
        Me.RadLabel21.Size = New System.Drawing.Size(42, 21)
        Me.RadLabel21.TabIndex = 9
        Me.RadLabel21.Text = "Block:"
        '
        'RadLabel22
        '
        Me.RadLabel22.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel22.Location = New System.Drawing.Point(193, 67)
        Me.RadLabel22.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel22.Name = "RadLabel22"
        Me.RadLabel22.Size = New System.Drawing.Size(62, 21)
        Me.RadLabel22.TabIndex = 7
        Me.RadLabel22.Text = "Parcel Id:"
        '
        'uxPropertyStreet
        '
        Me.uxPropertyStreet.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxPropertyStreet.Location = New System.Drawing.Point(57, 21)
        Me.uxPropertyStreet.Name = "uxPropertyStreet"
        Me.uxPropertyStreet.Size = New System.Drawing.Size(352, 23)
        Me.uxPropertyStreet.TabIndex = 4
        '
        'RadLabel23
        '
        Me.RadLabel23.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel23.Location = New System.Drawing.Point(12, 22)
        Me.RadLabel23.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel23.Name = "RadLabel23"
        Me.RadLabel23.Size = New System.Drawing.Size(46, 21)
        Me.RadLabel23.TabIndex = 1
        Me.RadLabel23.Text = "Street:"
        '
        'RadLabel24
        '
        Me.RadLabel24.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel24.Location = New System.Drawing.Point(25, 43)
        Me.RadLabel24.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel24.Name = "RadLabel24"
        Me.RadLabel24.Size = New System.Drawing.Size(33, 21)
        Me.RadLabel24.TabIndex = 5
        Me.RadLabel24.Text = "City:"
        '
        'RadLabel13
        '
        Me.RadLabel13.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel13.Location = New System.Drawing.Point(12, 200)
        Me.RadLabel13.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel13.Name = "RadLabel13"
        Me.RadLabel13.Size = New System.Drawing.Size(46, 21)
        Me.RadLabel13.TabIndex = 36
        Me.RadLabel13.Text = "Notes:"
        '
        'RadLabel10
        '
        Me.RadLabel10.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel10.Location = New System.Drawing.Point(0, 264)
        Me.RadLabel10.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel10.Name = "RadLabel10"
        Me.RadLabel10.Size = New System.Drawing.Size(133, 21)
        Me.RadLabel10.TabIndex = 41
        Me.RadLabel10.Text = "Lien Search Includes:"
        '
        'uxWaterCheckBox
        '
        Me.uxWaterCheckBox.BackColor = System.Drawing.Color.Transparent
        Me.uxWaterCheckBox.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxWaterCheckBox.Location = New System.Drawing.Point(258, 265)
        Me.uxWaterCheckBox.Name = "uxWaterCheckBox"
        Me.uxWaterCheckBox.Size = New System.Drawing.Size(107, 21)
        Me.uxWaterCheckBox.TabIndex = 21
        Me.uxWaterCheckBox.TabStop = False
        Me.uxWaterCheckBox.Text = "Water/Sewage"
        '
        'uxTaxesCheckBox
        '
        Me.uxTaxesCheckBox.BackColor = System.Drawing.Color.Transparent
        Me.uxTaxesCheckBox.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxTaxesCheckBox.Location = New System.Drawing.Point(129, 265)
        Me.uxTaxesCheckBox.Name = "uxTaxesCheckBox"
        Me.uxTaxesCheckBox.Size = New System.Drawing.Size(53, 21)
        Me.uxTaxesCheckBox.TabIndex = 19
        Me.uxTaxesCheckBox.TabStop = False
        Me.uxTaxesCheckBox.Text = "Taxes"
        '
        'uxLetterCheckBox
        '
        Me.uxLetterCheckBox.BackColor = System.Drawing.Color.Transparent
        Me.uxLetterCheckBox.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxLetterCheckBox.Location = New System.Drawing.Point(366, 265)
        Me.uxLetterCheckBox.Name = "uxLetterCheckBox"
        Me.uxLetterCheckBox.Size = New System.Drawing.Size(81, 21)
        Me.uxLetterCheckBox.TabIndex = 22
        Me.uxLetterCheckBox.TabStop = False
        Me.uxLetterCheckBox.Text = "City Letter"
        '
        'uxGarbageCheckBox
        '
        Me.uxGarbageCheckBox.BackColor = System.Drawing.Color.Transparent
        Me.uxGarbageCheckBox.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxGarbageCheckBox.Location = New System.Drawing.Point(185, 265)
        Me.uxGarbageCheckBox.Name = "uxGarbageCheckBox"
        Me.uxGarbageCheckBox.Size = New System.Drawing.Size(71, 21)
        Me.uxGarbageCheckBox.TabIndex = 20
        Me.uxGarbageCheckBox.TabStop = False
        Me.uxGarbageCheckBox.Text = "Garbage"
        '
        'uxCodeCheckBox
        '
        Me.uxCodeCheckBox.BackColor = System.Drawing.Color.Transparent
        Me.uxCodeCheckBox.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxCodeCheckBox.Location = New System.Drawing.Point(448, 265)
        Me.uxCodeCheckBox.Name = "uxCodeCheckBox"
        Me.uxCodeCheckBox.Size = New System.Drawing.Size(130, 21)
        Me.uxCodeCheckBox.TabIndex = 23
        Me.uxCodeCheckBox.TabStop = False
        Me.uxCodeCheckBox.Text = "Code Enforcement"
        '
        'uxPermitsCheckBox
        '
        Me.uxPermitsCheckBox.BackColor = System.Drawing.Color.Transparent
        Me.uxPermitsCheckBox.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxPermitsCheckBox.Location = New System.Drawing.Point(580, 265)
        Me.uxPermitsCheckBox.Name = "uxPermitsCheckBox"
        Me.uxPermitsCheckBox.Size = New System.Drawing.Size(150, 21)
        Me.uxPermitsCheckBox.TabIndex = 24
        Me.uxPermitsCheckBox.TabStop = False
        Me.uxPermitsCheckBox.Text = "Open/Expired Permits"
        '
        'RadGroupBox3
        '
        Me.RadGroupBox3.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RadGroupBox3.Controls.Add(Me.uxClosingDate)
        Me.RadGroupBox3.Controls.Add(Me.uxBuyers)
        Me.RadGroupBox3.Controls.Add(Me.RadLabel9)
        Me.RadGroupBox3.Controls.Add(Me.uxFileNumberTextBox)
        Me.RadGroupBox3.Controls.Add(Me.RadLabel5)
        Me.RadGroupBox3.Controls.Add(Me.RadLabel8)
        Me.RadGroupBox3.Controls.Add(Me.uxSellers)
        Me.RadGroupBox3.Controls.Add(Me.RadLabel17)
        Me.RadGroupBox3.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.RadGroupBox3.HeaderText = "File Information:"
        Me.RadGroupBox3.Location = New System.Drawing.Point(-1, 117)
        Me.RadGroupBox3.Name = "RadGroupBox3"
        Me.RadGroupBox3.Size = New System.Drawing.Size(326, 145)
        Me.RadGroupBox3.TabIndex = 48
        Me.RadGroupBox3.Text = "File Information:"
        '
        'RadGroupBox6
        '
        Me.RadGroupBox6.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RadGroupBox6.Controls.Add(Me.uxLienSearchDocumentsGridView)
        Me.RadGroupBox6.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.RadGroupBox6.HeaderText = "Current Orders"
        Me.RadGroupBox6.Location = New System.Drawing.Point(-1, 307)
        Me.RadGroupBox6.Name = "RadGroupBox6"
        Me.RadGroupBox6.Size = New System.Drawing.Size(737, 201)
        Me.RadGroupBox6.TabIndex = 49
        Me.RadGroupBox6.Text = "Current Orders"
        '
        'uxLienSearchDocumentsGridView
        '
        Me.uxLienSearchDocumentsGridView.AutoSizeRows = True
        Me.uxLienSearchDocumentsGridView.Controls.Add(Me.uxFilesWaitingBar)
        Me.uxLienSearchDocumentsGridView.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxLienSearchDocumentsGridView.Location = New System.Drawing.Point(9, 21)
        '
        'uxLienSearchDocumentsGridView
        '
        Me.uxLienSearchDocumentsGridView.MasterTemplate.AllowAddNewRow = False
        Me.uxLienSearchDocumentsGridView.MasterTemplate.AllowColumnChooser = False
        Me.uxLienSearchDocumentsGridView.MasterTemplate.AllowColumnReorder = False
        Me.uxLienSearchDocumentsGridView.MasterTemplate.AllowDeleteRow = False
        Me.uxLienSearchDocumentsGridView.MasterTemplate.AllowDragToGroup = False
        Me.uxLienSearchDocumentsGridView.MasterTemplate.AllowEditRow = False
        Me.uxLienSearchDocumentsGridView.MasterTemplate.AutoGenerateColumns = False
        GridViewTextBoxColumn1.FieldName = "OrderID"
        GridViewTextBoxColumn1.HeaderText = "Order ID"
        GridViewTextBoxColumn1.Name = "OrderID"
        GridViewTextBoxColumn1.Width = 120
        GridViewDateTimeColumn1.FieldName = "CreateDatetime"
        GridViewDateTimeColumn1.HeaderText = "Created Date"
        GridViewDateTimeColumn1.Name = "CreateDatetime"
        GridViewDateTimeColumn1.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewDateTimeColumn1.Width = 200
        GridViewTextBoxColumn2.FieldName = "OrderStatus"
        GridViewTextBoxColumn2.HeaderText = "Package Status"
        GridViewTextBoxColumn2.Name = "OrderStatus"
        GridViewTextBoxColumn2.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewTextBoxColumn2.Width = 120
        GridViewCommandColumn1.HeaderText = String.Empty
        GridViewCommandColumn1.Image = My.Resources.Resources.DownloadIcon32
        GridViewCommandColumn1.Name = "View"
        GridViewCommandColumn1.StretchVertically = False
        GridViewCommandColumn1.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewCommandColumn1.Width = 40
        GridViewTextBoxColumn3.FieldName = "Documentname"
        GridViewTextBoxColumn3.HeaderText = "Document Name"
        GridViewTextBoxColumn3.IsVisible = False
        GridViewTextBoxColumn3.MinWidth = 0
        GridViewTextBoxColumn3.Name = "Documentname"
        GridViewTextBoxColumn3.VisibleInColumnChooser = False
        GridViewTextBoxColumn4.FieldName = "CloudStorageId"
        GridViewTextBoxColumn4.HeaderText = "Document Id"
        GridViewTextBoxColumn4.IsVisible = False
        GridViewTextBoxColumn4.Name = "DocumentId"
        Me.uxLienSearchDocumentsGridView.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewTextBoxColumn1, GridViewDateTimeColumn1, GridViewTextBoxColumn2, GridViewCommandColumn1, GridViewTextBoxColumn3, GridViewTextBoxColumn4})
        Me.uxLienSearchDocumentsGridView.MasterTemplate.ShowRowHeaderColumn = False
        Me.uxLienSearchDocumentsGridView.MasterTemplate.ViewDefinition = TableViewDefinition1
        Me.uxLienSearchDocumentsGridView.Name = "uxLienSearchDocumentsGridView"
        Me.uxLienSearchDocumentsGridView.ReadOnly = True
        Me.uxLienSearchDocumentsGridView.ShowGroupPanel = False
        Me.uxLienSearchDocumentsGridView.ShowGroupPanelScrollbars = False
        Me.uxLienSearchDocumentsGridView.Size = New System.Drawing.Size(720, 175)
        Me.uxLienSearchDocumentsGridView.TabIndex = 26
        Me.uxLienSearchDocumentsGridView.TabStop = False
        '
        'uxFilesWaitingBar
        '
        Me.uxFilesWaitingBar.BackColor = System.Drawing.Color.White
        Me.uxFilesWaitingBar.Location = New System.Drawing.Point(335, 62)
        Me.uxFilesWaitingBar.Name = "uxFilesWaitingBar"
        Me.uxFilesWaitingBar.ShowText = True
        Me.uxFilesWaitingBar.Size = New System.Drawing.Size(51, 51)
        Me.uxFilesWaitingBar.TabIndex = 57
        Me.uxFilesWaitingBar.Visible = False
        Me.uxFilesWaitingBar.WaitingIndicators.Add(Me.DotsRingWaitingBarIndicatorElement3)
        Me.uxFilesWaitingBar.WaitingSpeed = 50
        Me.uxFilesWaitingBar.WaitingStyle = Telerik.WinControls.Enumerations.WaitingBarStyles.DotsRing
        CType(Me.uxFilesWaitingBar.GetChildAt(0), Telerik.WinControls.UI.RadWaitingBarElement).WaitingSpeed = 50
        CType(Me.uxFilesWaitingBar.GetChildAt(0).GetChildAt(0), Telerik.WinControls.UI.WaitingBarContentElement).WaitingStyle = Telerik.WinControls.Enumerations.WaitingBarStyles.DotsRing
        CType(Me.uxFilesWaitingBar.GetChildAt(0).GetChildAt(0).GetChildAt(0), Telerik.WinControls.UI.WaitingBarSeparatorElement).Dash = False
        Me.DotsRingWaitingBarIndicatorElement3.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.DotsRingWaitingBarIndicatorElement3.Name = "DotsRingWaitingBarIndicatorElement3"
        Me.DotsRingWaitingBarIndicatorElement3.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.DotsRingWaitingBarIndicatorElement3.UseCompatibleTextRendering = False
        '
        'uxSubmitLienSearchButton
        '
        Me.uxSubmitLienSearchButton.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxSubmitLienSearchButton.Location = New System.Drawing.Point(609, 514)
        Me.uxSubmitLienSearchButton.Name = "uxSubmitLienSearchButton"
        Me.uxSubmitLienSearchButton.Size = New System.Drawing.Size(126, 34)
        Me.uxSubmitLienSearchButton.TabIndex = 28
        Me.uxSubmitLienSearchButton.Text = "Submit Order"
        '
        'uxEstoppelButton
        '
        Me.uxEstoppelButton.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxEstoppelButton.Location = New System.Drawing.Point(1, 514)
        Me.uxEstoppelButton.Name = "uxEstoppelButton"
        Me.uxEstoppelButton.Size = New System.Drawing.Size(160, 34)
        Me.uxEstoppelButton.TabIndex = 27
        Me.uxEstoppelButton.TabStop = False
        Me.uxEstoppelButton.Text = "Estoppel Order Form"
        '
        'LienSearchNTS
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(736, 548)
        Me.Controls.Add(Me.uxEstoppelButton)
        Me.Controls.Add(Me.uxSubmitLienSearchButton)
        Me.Controls.Add(Me.RadGroupBox6)
        Me.Controls.Add(Me.uxRuchCheckBox)
        Me.Controls.Add(Me.uxTaxesCheckBox)
        Me.Controls.Add(Me.RadGroupBox3)
        Me.Controls.Add(Me.uxCodeCheckBox)
        Me.Controls.Add(Me.uxPermitsCheckBox)
        Me.Controls.Add(Me.uxWaterCheckBox)
        Me.Controls.Add(Me.RadLabel10)
        Me.Controls.Add(Me.uxGarbageCheckBox)
        Me.Controls.Add(Me.RadGroupBox2)
        Me.Controls.Add(Me.uxLetterCheckBox)
        Me.Controls.Add(Me.RadLabel6)
        Me.Controls.Add(Me.RadGroupBox1)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "LienSearchNTS"
        Me.RootElement.ApplyShapeToControl = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Lien Search (Network Transaction Solutions)"
        CType(Me.RadGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadGroupBox1.ResumeLayout(False)
        Me.RadGroupBox1.PerformLayout()
        CType(Me.uxPhoneNumberTextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxEmailTextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxContactTextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxNameTextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxFileNumberTextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxRuchCheckBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxBuyers, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxForeclosureCheckBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxRefinanceCheckBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxTraditionalCheckBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxShortSaleCheckBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxClosingDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxVantLandCheckbox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxSellers, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGroupBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadGroupBox2.ResumeLayout(False)
        Me.RadGroupBox2.PerformLayout()
        CType(Me.uxNotes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxLegal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxPropertyZip, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxPropertyState, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxParcel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxCounty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxPropertyCity, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxLot, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxBlock, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxPropertyStreet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxWaterCheckBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxTaxesCheckBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxLetterCheckBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxGarbageCheckBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxCodeCheckBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxPermitsCheckBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGroupBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadGroupBox3.ResumeLayout(False)
        Me.RadGroupBox3.PerformLayout()
        CType(Me.RadGroupBox6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadGroupBox6.ResumeLayout(False)
        CType(Me.uxLienSearchDocumentsGridView.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxLienSearchDocumentsGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxLienSearchDocumentsGridView.ResumeLayout(False)
        Me.uxLienSearchDocumentsGridView.PerformLayout()
        CType(Me.uxFilesWaitingBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxSubmitLienSearchButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxEstoppelButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents RadGroupBox1 As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents uxPhoneNumberTextBox As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uxFileNumberTextBox As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uxEmailTextBox As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uxContactTextBox As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel5 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel4 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel3 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel2 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxNameTextBox As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel1 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxRuchCheckBox As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents RadLabel6 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxBuyers As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel8 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel7 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxForeclosureCheckBox As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents uxRefinanceCheckBox As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents uxTraditionalCheckBox As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents uxShortSaleCheckBox As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents uxClosingDate As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel9 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxVantLandCheckbox As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents RadLabel17 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxSellers As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadGroupBox2 As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents uxLegal As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel15 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxPropertyZip As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel12 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxPropertyState As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel11 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxParcel As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uxCounty As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uxPropertyCity As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uxLot As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uxBlock As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel19 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel20 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel21 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel22 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxPropertyStreet As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel23 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel24 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel10 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxWaterCheckBox As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents uxTaxesCheckBox As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents uxLetterCheckBox As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents uxGarbageCheckBox As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents uxCodeCheckBox As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents uxPermitsCheckBox As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents RadGroupBox3 As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents RadGroupBox6 As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents uxLienSearchDocumentsGridView As Telerik.WinControls.UI.RadGridView
    Friend WithEvents uxSubmitLienSearchButton As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxNotes As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel13 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxFilesWaitingBar As Telerik.WinControls.UI.RadWaitingBar
    Friend WithEvents DotsRingWaitingBarIndicatorElement3 As Telerik.WinControls.UI.DotsRingWaitingBarIndicatorElement
    Friend WithEvents uxEstoppelButton As Telerik.WinControls.UI.RadButton


End Class
