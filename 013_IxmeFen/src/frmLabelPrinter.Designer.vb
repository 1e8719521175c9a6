<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLabelPrinter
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
        Me.RadGroupBox1 = New Telerik.WinControls.UI.RadGroupBox()
        Me.chkFillSheet = New Telerik.WinControls.UI.RadCheckBox()
        Me.RadGroupBox2 = New Telerik.WinControls.UI.RadGroupBox()
        Me.optAlignment_8 = New Telerik.WinControls.UI.RadRadioButton()
        Me.optAlignment_0 = New Telerik.WinControls.UI.RadRadioButton()
        Me.optAlignment_7 = New Telerik.WinControls.UI.RadRadioButton()
        Me.optAlignment_1 = New Telerik.WinControls.UI.RadRadioButton()
        Me.optAlignment_6 = New Telerik.WinControls.UI.RadRadioButton()
        Me.optAlignment_2 = New Telerik.WinControls.UI.RadRadioButton()
        Me.optAlignment_5 = New Telerik.WinControls.UI.RadRadioButton()
        Me.optAlignment_3 = New Telerik.WinControls.UI.RadRadioButton()
        Me.optAlignment_4 = New Telerik.WinControls.UI.RadRadioButton()
        Me.txtLabelText = New Telerik.WinControls.UI.RadTextBox()
        Me.RadGroupBox3 = New Telerik.WinControls.UI.RadGroupBox()
        Me.uxLabelType = New Telerik.WinControls.UI.RadDropDownList()
        Me.uxPaperSource = New Telerik.WinControls.UI.RadDropDownList()
        Me.uxPaperSize = New Telerik.WinControls.UI.RadDropDownList()
        Me.uxPrinters = New Telerik.WinControls.UI.RadDropDownList()
        Me.RadGroupBox4 = New Telerik.WinControls.UI.RadGroupBox()
        Me.txtStartingColumnNumber = New Telerik.WinControls.UI.RadSpinEditor()
        Me.txtStartingLineNumber = New Telerik.WinControls.UI.RadSpinEditor()
        Me.RadRadioButton11 = New Telerik.WinControls.UI.RadRadioButton()
        Me.RadRadioButton10 = New Telerik.WinControls.UI.RadRadioButton()
        Me.RadLabel2 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel1 = New Telerik.WinControls.UI.RadLabel()
        Me.RadGroupBox5 = New Telerik.WinControls.UI.RadGroupBox()
        Me.txtPictureWidth = New Telerik.WinControls.UI.RadSpinEditor()
        Me.txtPictureHeight = New Telerik.WinControls.UI.RadSpinEditor()
        Me.RadLabel4 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel3 = New Telerik.WinControls.UI.RadLabel()
        Me.uxPicturePositionRight = New Telerik.WinControls.UI.RadRadioButton()
        Me.uxPicturePositionLeft = New Telerik.WinControls.UI.RadRadioButton()
        Me.chkPrintIcon = New Telerik.WinControls.UI.RadCheckBox()
        Me.RadButton1 = New Telerik.WinControls.UI.RadButton()
        Me.txtImageIcon = New Telerik.WinControls.UI.RadTextBox()
        Me.RadPanel1 = New Telerik.WinControls.UI.RadPanel()
        Me.TextControl1 = New TXTextControl.TextControl()
        Me.ButtonBar1 = New TXTextControl.ButtonBar()
        Me.RadMenu1 = New Telerik.WinControls.UI.RadMenu()
        Me.RadMenuButtonItem1 = New Telerik.WinControls.UI.RadMenuButtonItem()
        CType(Me.RadGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadGroupBox1.SuspendLayout()
        CType(Me.chkFillSheet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGroupBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadGroupBox2.SuspendLayout()
        CType(Me.optAlignment_8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optAlignment_0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optAlignment_7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optAlignment_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optAlignment_6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optAlignment_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optAlignment_5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optAlignment_3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optAlignment_4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLabelText, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGroupBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadGroupBox3.SuspendLayout()
        CType(Me.uxLabelType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxPaperSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxPaperSize, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxPrinters, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGroupBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadGroupBox4.SuspendLayout()
        CType(Me.txtStartingColumnNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtStartingLineNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadRadioButton11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadRadioButton10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGroupBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadGroupBox5.SuspendLayout()
        CType(Me.txtPictureWidth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPictureHeight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxPicturePositionRight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxPicturePositionLeft, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkPrintIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadButton1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtImageIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadPanel1.SuspendLayout()
        CType(Me.RadMenu1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RadGroupBox1
        '
        Me.RadGroupBox1.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RadGroupBox1.Controls.Add(Me.chkFillSheet)
        Me.RadGroupBox1.Controls.Add(Me.RadGroupBox2)
        Me.RadGroupBox1.Controls.Add(Me.txtLabelText)
        Me.RadGroupBox1.HeaderText = "Text"
        Me.RadGroupBox1.Location = New System.Drawing.Point(2, 22)
        Me.RadGroupBox1.Name = "RadGroupBox1"
        Me.RadGroupBox1.Size = New System.Drawing.Size(286, 122)
        Me.RadGroupBox1.TabIndex = 0
        Me.RadGroupBox1.Text = "Text"
        '
        'chkFillSheet
        '
        Me.chkFillSheet.Location = New System.Drawing.Point(214, 98)
        Me.chkFillSheet.Name = "chkFillSheet"
        Me.chkFillSheet.Size = New System.Drawing.Size(65, 18)
        Me.chkFillSheet.TabIndex = 2
        Me.chkFillSheet.Text = "Fill Sheet"
        '
        'RadGroupBox2
        '
        Me.RadGroupBox2.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RadGroupBox2.Controls.Add(Me.optAlignment_8)
        Me.RadGroupBox2.Controls.Add(Me.optAlignment_0)
        Me.RadGroupBox2.Controls.Add(Me.optAlignment_7)
        Me.RadGroupBox2.Controls.Add(Me.optAlignment_1)
        Me.RadGroupBox2.Controls.Add(Me.optAlignment_6)
        Me.RadGroupBox2.Controls.Add(Me.optAlignment_2)
        Me.RadGroupBox2.Controls.Add(Me.optAlignment_5)
        Me.RadGroupBox2.Controls.Add(Me.optAlignment_3)
        Me.RadGroupBox2.Controls.Add(Me.optAlignment_4)
        Me.RadGroupBox2.HeaderText = "Align"
        Me.RadGroupBox2.Location = New System.Drawing.Point(214, 12)
        Me.RadGroupBox2.Name = "RadGroupBox2"
        Me.RadGroupBox2.Size = New System.Drawing.Size(66, 84)
        Me.RadGroupBox2.TabIndex = 1
        Me.RadGroupBox2.Text = "Align"
        '
        'optAlignment_8
        '
        Me.optAlignment_8.Location = New System.Drawing.Point(47, 61)
        Me.optAlignment_8.Name = "optAlignment_8"
        Me.optAlignment_8.Size = New System.Drawing.Size(15, 15)
        Me.optAlignment_8.TabIndex = 9
        Me.optAlignment_8.TabStop = False
        Me.optAlignment_8.Tag = "8"
        '
        'optAlignment_0
        '
        Me.optAlignment_0.Location = New System.Drawing.Point(5, 19)
        Me.optAlignment_0.Name = "optAlignment_0"
        Me.optAlignment_0.Size = New System.Drawing.Size(15, 15)
        Me.optAlignment_0.TabIndex = 1
        Me.optAlignment_0.TabStop = False
        Me.optAlignment_0.Tag = "0"
        '
        'optAlignment_7
        '
        Me.optAlignment_7.Location = New System.Drawing.Point(26, 61)
        Me.optAlignment_7.Name = "optAlignment_7"
        Me.optAlignment_7.Size = New System.Drawing.Size(15, 15)
        Me.optAlignment_7.TabIndex = 8
        Me.optAlignment_7.TabStop = False
        Me.optAlignment_7.Tag = "7"
        '
        'optAlignment_1
        '
        Me.optAlignment_1.Location = New System.Drawing.Point(26, 19)
        Me.optAlignment_1.Name = "optAlignment_1"
        Me.optAlignment_1.Size = New System.Drawing.Size(15, 15)
        Me.optAlignment_1.TabIndex = 2
        Me.optAlignment_1.TabStop = False
        Me.optAlignment_1.Tag = "1"
        '
        'optAlignment_6
        '
        Me.optAlignment_6.Location = New System.Drawing.Point(5, 61)
        Me.optAlignment_6.Name = "optAlignment_6"
        Me.optAlignment_6.Size = New System.Drawing.Size(15, 15)
        Me.optAlignment_6.TabIndex = 7
        Me.optAlignment_6.TabStop = False
        Me.optAlignment_6.Tag = "6"
        '
        'optAlignment_2
        '
        Me.optAlignment_2.Location = New System.Drawing.Point(47, 19)
        Me.optAlignment_2.Name = "optAlignment_2"
        Me.optAlignment_2.Size = New System.Drawing.Size(15, 15)
        Me.optAlignment_2.TabIndex = 3
        Me.optAlignment_2.TabStop = False
        Me.optAlignment_2.Tag = "2"
        '
        'optAlignment_5
        '
        Me.optAlignment_5.Location = New System.Drawing.Point(47, 40)
        Me.optAlignment_5.Name = "optAlignment_5"
        Me.optAlignment_5.Size = New System.Drawing.Size(15, 15)
        Me.optAlignment_5.TabIndex = 6
        Me.optAlignment_5.TabStop = False
        Me.optAlignment_5.Tag = "5"
        '
        'optAlignment_3
        '
        Me.optAlignment_3.Location = New System.Drawing.Point(5, 40)
        Me.optAlignment_3.Name = "optAlignment_3"
        Me.optAlignment_3.Size = New System.Drawing.Size(15, 15)
        Me.optAlignment_3.TabIndex = 4
        Me.optAlignment_3.TabStop = False
        Me.optAlignment_3.Tag = "3"
        '
        'optAlignment_4
        '
        Me.optAlignment_4.Location = New System.Drawing.Point(26, 40)
        Me.optAlignment_4.Name = "optAlignment_4"
        Me.optAlignment_4.Size = New System.Drawing.Size(15, 15)
        Me.optAlignment_4.TabIndex = 5
        Me.optAlignment_4.TabStop = False
        Me.optAlignment_4.Tag = "4"
        '
        'txtLabelText
        '
        Me.txtLabelText.Location = New System.Drawing.Point(6, 22)
        Me.txtLabelText.Multiline = True
        Me.txtLabelText.Name = "txtLabelText"
        Me.txtLabelText.RootElement.StretchVertically = True
        Me.txtLabelText.Size = New System.Drawing.Size(202, 95)
        Me.txtLabelText.TabIndex = 0
        '
        'RadGroupBox3
        '
        Me.RadGroupBox3.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RadGroupBox3.Controls.Add(Me.uxLabelType)
        Me.RadGroupBox3.Controls.Add(Me.uxPaperSource)
        Me.RadGroupBox3.Controls.Add(Me.uxPaperSize)
        Me.RadGroupBox3.Controls.Add(Me.uxPrinters)
        Me.RadGroupBox3.HeaderText = "Label Printer Settings/Label Type"
        Me.RadGroupBox3.Location = New System.Drawing.Point(2, 151)
        Me.RadGroupBox3.Name = "RadGroupBox3"
        Me.RadGroupBox3.Size = New System.Drawing.Size(286, 102)
        Me.RadGroupBox3.TabIndex = 1
        Me.RadGroupBox3.Text = "Label Printer Settings/Label Type"
        '
        'uxLabelType
        '
        Me.uxLabelType.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxLabelType.Location = New System.Drawing.Point(12, 74)
        Me.uxLabelType.Name = "uxLabelType"
        Me.uxLabelType.Size = New System.Drawing.Size(269, 20)
        Me.uxLabelType.TabIndex = 3
        '
        'uxPaperSource
        '
        Me.uxPaperSource.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxPaperSource.Location = New System.Drawing.Point(193, 48)
        Me.uxPaperSource.Name = "uxPaperSource"
        Me.uxPaperSource.Size = New System.Drawing.Size(87, 20)
        Me.uxPaperSource.TabIndex = 2
        '
        'uxPaperSize
        '
        Me.uxPaperSize.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxPaperSize.Location = New System.Drawing.Point(10, 48)
        Me.uxPaperSize.Name = "uxPaperSize"
        Me.uxPaperSize.Size = New System.Drawing.Size(177, 20)
        Me.uxPaperSize.TabIndex = 1
        '
        'uxPrinters
        '
        Me.uxPrinters.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxPrinters.Location = New System.Drawing.Point(11, 22)
        Me.uxPrinters.Name = "uxPrinters"
        Me.uxPrinters.Size = New System.Drawing.Size(269, 20)
        Me.uxPrinters.TabIndex = 0
        '
        'RadGroupBox4
        '
        Me.RadGroupBox4.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RadGroupBox4.Controls.Add(Me.txtStartingColumnNumber)
        Me.RadGroupBox4.Controls.Add(Me.txtStartingLineNumber)
        Me.RadGroupBox4.Controls.Add(Me.RadRadioButton11)
        Me.RadGroupBox4.Controls.Add(Me.RadRadioButton10)
        Me.RadGroupBox4.Controls.Add(Me.RadLabel2)
        Me.RadGroupBox4.Controls.Add(Me.RadLabel1)
        Me.RadGroupBox4.HeaderText = "Start At"
        Me.RadGroupBox4.Location = New System.Drawing.Point(2, 260)
        Me.RadGroupBox4.Name = "RadGroupBox4"
        Me.RadGroupBox4.Size = New System.Drawing.Size(286, 61)
        Me.RadGroupBox4.TabIndex = 2
        Me.RadGroupBox4.Text = "Start At"
        '
        'txtStartingColumnNumber
        '
        Me.txtStartingColumnNumber.Location = New System.Drawing.Point(78, 34)
        Me.txtStartingColumnNumber.Name = "txtStartingColumnNumber"
        Me.txtStartingColumnNumber.Size = New System.Drawing.Size(54, 20)
        Me.txtStartingColumnNumber.TabIndex = 7
        '
        'txtStartingLineNumber
        '
        Me.txtStartingLineNumber.Location = New System.Drawing.Point(12, 34)
        Me.txtStartingLineNumber.Name = "txtStartingLineNumber"
        Me.txtStartingLineNumber.Size = New System.Drawing.Size(54, 20)
        Me.txtStartingLineNumber.TabIndex = 6
        '
        'RadRadioButton11
        '
        Me.RadRadioButton11.Location = New System.Drawing.Point(155, 36)
        Me.RadRadioButton11.Name = "RadRadioButton11"
        Me.RadRadioButton11.Size = New System.Drawing.Size(93, 18)
        Me.RadRadioButton11.TabIndex = 5
        Me.RadRadioButton11.Text = "Top to Bottom"
        '
        'RadRadioButton10
        '
        Me.RadRadioButton10.Location = New System.Drawing.Point(155, 15)
        Me.RadRadioButton10.Name = "RadRadioButton10"
        Me.RadRadioButton10.Size = New System.Drawing.Size(108, 18)
        Me.RadRadioButton10.TabIndex = 4
        Me.RadRadioButton10.Text = "Print Left to Right"
        '
        'RadLabel2
        '
        Me.RadLabel2.Location = New System.Drawing.Point(78, 17)
        Me.RadLabel2.Name = "RadLabel2"
        Me.RadLabel2.Size = New System.Drawing.Size(48, 18)
        Me.RadLabel2.TabIndex = 2
        Me.RadLabel2.Text = "Column:"
        '
        'RadLabel1
        '
        Me.RadLabel1.Location = New System.Drawing.Point(16, 16)
        Me.RadLabel1.Name = "RadLabel1"
        Me.RadLabel1.Size = New System.Drawing.Size(30, 18)
        Me.RadLabel1.TabIndex = 0
        Me.RadLabel1.Text = "Row:"
        '
        'RadGroupBox5
        '
        Me.RadGroupBox5.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RadGroupBox5.Controls.Add(Me.txtPictureWidth)
        Me.RadGroupBox5.Controls.Add(Me.txtPictureHeight)
        Me.RadGroupBox5.Controls.Add(Me.RadLabel4)
        Me.RadGroupBox5.Controls.Add(Me.RadLabel3)
        Me.RadGroupBox5.Controls.Add(Me.uxPicturePositionRight)
        Me.RadGroupBox5.Controls.Add(Me.uxPicturePositionLeft)
        Me.RadGroupBox5.Controls.Add(Me.chkPrintIcon)
        Me.RadGroupBox5.Controls.Add(Me.RadButton1)
        Me.RadGroupBox5.Controls.Add(Me.txtImageIcon)
        Me.RadGroupBox5.HeaderText = "Icon"
        Me.RadGroupBox5.Location = New System.Drawing.Point(2, 328)
        Me.RadGroupBox5.Name = "RadGroupBox5"
        Me.RadGroupBox5.Size = New System.Drawing.Size(286, 100)
        Me.RadGroupBox5.TabIndex = 3
        Me.RadGroupBox5.Text = "Icon"
        '
        'txtPictureWidth
        '
        Me.txtPictureWidth.DecimalPlaces = 2
        Me.txtPictureWidth.Font = New System.Drawing.Font("Segoe UI", 9.25!)
        Me.txtPictureWidth.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.txtPictureWidth.Location = New System.Drawing.Point(177, 73)
        Me.txtPictureWidth.Name = "txtPictureWidth"
        Me.txtPictureWidth.NullableValue = New Decimal(New Integer() {100, 0, 0, 131072})
        Me.txtPictureWidth.Size = New System.Drawing.Size(42, 22)
        Me.txtPictureWidth.TabIndex = 10
        Me.txtPictureWidth.Value = New Decimal(New Integer() {100, 0, 0, 131072})
        '
        'txtPictureHeight
        '
        Me.txtPictureHeight.DecimalPlaces = 2
        Me.txtPictureHeight.Font = New System.Drawing.Font("Segoe UI", 9.25!)
        Me.txtPictureHeight.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.txtPictureHeight.Location = New System.Drawing.Point(120, 74)
        Me.txtPictureHeight.Name = "txtPictureHeight"
        Me.txtPictureHeight.NullableValue = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.txtPictureHeight.Size = New System.Drawing.Size(42, 22)
        Me.txtPictureHeight.TabIndex = 9
        Me.txtPictureHeight.Value = New Decimal(New Integer() {1, 0, 0, 65536})
        '
        'RadLabel4
        '
        Me.RadLabel4.Location = New System.Drawing.Point(177, 51)
        Me.RadLabel4.Name = "RadLabel4"
        Me.RadLabel4.Size = New System.Drawing.Size(39, 18)
        Me.RadLabel4.TabIndex = 8
        Me.RadLabel4.Text = "Width:"
        '
        'RadLabel3
        '
        Me.RadLabel3.Location = New System.Drawing.Point(119, 51)
        Me.RadLabel3.Name = "RadLabel3"
        Me.RadLabel3.Size = New System.Drawing.Size(42, 18)
        Me.RadLabel3.TabIndex = 7
        Me.RadLabel3.Text = "Height:"
        '
        'uxPicturePositionRight
        '
        Me.uxPicturePositionRight.Location = New System.Drawing.Point(51, 74)
        Me.uxPicturePositionRight.Name = "uxPicturePositionRight"
        Me.uxPicturePositionRight.Size = New System.Drawing.Size(47, 18)
        Me.uxPicturePositionRight.TabIndex = 6
        Me.uxPicturePositionRight.Text = "Right"
        '
        'uxPicturePositionLeft
        '
        Me.uxPicturePositionLeft.Location = New System.Drawing.Point(6, 74)
        Me.uxPicturePositionLeft.Name = "uxPicturePositionLeft"
        Me.uxPicturePositionLeft.Size = New System.Drawing.Size(39, 18)
        Me.uxPicturePositionLeft.TabIndex = 5
        Me.uxPicturePositionLeft.Text = "Left"
        '
        'chkPrintIcon
        '
        Me.chkPrintIcon.Location = New System.Drawing.Point(6, 51)
        Me.chkPrintIcon.Name = "chkPrintIcon"
        Me.chkPrintIcon.Size = New System.Drawing.Size(68, 18)
        Me.chkPrintIcon.TabIndex = 2
        Me.chkPrintIcon.Text = "Print Icon"
        '
        'RadButton1
        '
        Me.RadButton1.Font = New System.Drawing.Font("Segoe UI", 9.25!)
        Me.RadButton1.Location = New System.Drawing.Point(257, 20)
        Me.RadButton1.Name = "RadButton1"
        Me.RadButton1.Size = New System.Drawing.Size(22, 24)
        Me.RadButton1.TabIndex = 1
        Me.RadButton1.Text = "..."
        CType(Me.RadButton1.GetChildAt(0).GetChildAt(0), Telerik.WinControls.Primitives.FillPrimitive).Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        '
        'txtImageIcon
        '
        Me.txtImageIcon.Font = New System.Drawing.Font("Segoe UI", 9.25!)
        Me.txtImageIcon.Location = New System.Drawing.Point(6, 22)
        Me.txtImageIcon.Name = "txtImageIcon"
        Me.txtImageIcon.ReadOnly = True
        Me.txtImageIcon.Size = New System.Drawing.Size(249, 22)
        Me.txtImageIcon.TabIndex = 0
        '
        'RadPanel1
        '
        Me.RadPanel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RadPanel1.Controls.Add(Me.TextControl1)
        Me.RadPanel1.Controls.Add(Me.ButtonBar1)
        Me.RadPanel1.Location = New System.Drawing.Point(295, 13)
        Me.RadPanel1.Name = "RadPanel1"
        Me.RadPanel1.Size = New System.Drawing.Size(855, 804)
        Me.RadPanel1.TabIndex = 4
        '
        'TextControl1
        '
        Me.TextControl1.ButtonBar = Me.ButtonBar1
        Me.TextControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextControl1.EditMode = TXTextControl.EditMode.ReadAndSelect
        Me.TextControl1.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.TextControl1.Location = New System.Drawing.Point(0, 29)
        Me.TextControl1.Name = "TextControl1"
        Me.TextControl1.Size = New System.Drawing.Size(855, 775)
        Me.TextControl1.TabIndex = 0
        Me.TextControl1.Text = "TextControl1"
        Me.TextControl1.UserNames = Nothing
        '
        'ButtonBar1
        '
        Me.ButtonBar1.BackColor = System.Drawing.SystemColors.Control
        Me.ButtonBar1.Dock = System.Windows.Forms.DockStyle.Top
        Me.ButtonBar1.Location = New System.Drawing.Point(0, 0)
        Me.ButtonBar1.Name = "ButtonBar1"
        Me.ButtonBar1.Size = New System.Drawing.Size(855, 29)
        Me.ButtonBar1.TabIndex = 3
        Me.ButtonBar1.Text = "ButtonBar1"
        '
        'RadMenu1
        '
        Me.RadMenu1.Items.AddRange(New Telerik.WinControls.RadItem() {Me.RadMenuButtonItem1})
        Me.RadMenu1.Location = New System.Drawing.Point(0, 0)
        Me.RadMenu1.Name = "RadMenu1"
        Me.RadMenu1.Size = New System.Drawing.Size(1162, 26)
        Me.RadMenu1.TabIndex = 5
        '
        'RadMenuButtonItem1
        '
        Me.RadMenuButtonItem1.Name = "RadMenuButtonItem1"
        Me.RadMenuButtonItem1.Text = "Print"
        '
        'frmLabelPrinter
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1162, 829)
        Me.Controls.Add(Me.RadMenu1)
        Me.Controls.Add(Me.RadPanel1)
        Me.Controls.Add(Me.RadGroupBox5)
        Me.Controls.Add(Me.RadGroupBox4)
        Me.Controls.Add(Me.RadGroupBox3)
        Me.Controls.Add(Me.RadGroupBox1)
        Me.Name = "frmLabelPrinter"
        Me.RootElement.ApplyShapeToControl = True
        Me.Text = "frmLabelPrinter"
        CType(Me.RadGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadGroupBox1.ResumeLayout(False)
        Me.RadGroupBox1.PerformLayout()
        CType(Me.chkFillSheet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGroupBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadGroupBox2.ResumeLayout(False)
        Me.RadGroupBox2.PerformLayout()
        CType(Me.optAlignment_8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optAlignment_0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optAlignment_7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optAlignment_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optAlignment_6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optAlignment_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optAlignment_5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optAlignment_3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optAlignment_4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLabelText, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGroupBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadGroupBox3.ResumeLayout(False)
        Me.RadGroupBox3.PerformLayout()
        CType(Me.uxLabelType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxPaperSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxPaperSize, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxPrinters, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGroupBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadGroupBox4.ResumeLayout(False)
        Me.RadGroupBox4.PerformLayout()
        CType(Me.txtStartingColumnNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtStartingLineNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadRadioButton11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadRadioButton10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGroupBox5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadGroupBox5.ResumeLayout(False)
        Me.RadGroupBox5.PerformLayout()
        CType(Me.txtPictureWidth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPictureHeight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxPicturePositionRight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxPicturePositionLeft, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkPrintIcon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadButton1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtImageIcon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadPanel1.ResumeLayout(False)
        CType(Me.RadMenu1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents RadGroupBox1 As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents txtLabelText As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents chkFillSheet As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents RadGroupBox2 As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents optAlignment_8 As Telerik.WinControls.UI.RadRadioButton
    Friend WithEvents optAlignment_0 As Telerik.WinControls.UI.RadRadioButton
    Friend WithEvents optAlignment_7 As Telerik.WinControls.UI.RadRadioButton
    Friend WithEvents optAlignment_1 As Telerik.WinControls.UI.RadRadioButton
    Friend WithEvents optAlignment_6 As Telerik.WinControls.UI.RadRadioButton
    Friend WithEvents optAlignment_2 As Telerik.WinControls.UI.RadRadioButton
    Friend WithEvents optAlignment_5 As Telerik.WinControls.UI.RadRadioButton
    Friend WithEvents optAlignment_3 As Telerik.WinControls.UI.RadRadioButton
    Friend WithEvents optAlignment_4 As Telerik.WinControls.UI.RadRadioButton
    Friend WithEvents RadGroupBox3 As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents uxLabelType As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents uxPaperSource As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents uxPaperSize As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents uxPrinters As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents RadGroupBox4 As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents RadRadioButton11 As Telerik.WinControls.UI.RadRadioButton
    Friend WithEvents RadRadioButton10 As Telerik.WinControls.UI.RadRadioButton
    Friend WithEvents RadLabel2 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel1 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadGroupBox5 As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents txtPictureWidth As Telerik.WinControls.UI.RadSpinEditor
    Friend WithEvents txtPictureHeight As Telerik.WinControls.UI.RadSpinEditor
    Friend WithEvents RadLabel4 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel3 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxPicturePositionRight As Telerik.WinControls.UI.RadRadioButton
    Friend WithEvents uxPicturePositionLeft As Telerik.WinControls.UI.RadRadioButton
    Friend WithEvents chkPrintIcon As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents RadButton1 As Telerik.WinControls.UI.RadButton
    Friend WithEvents txtImageIcon As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadPanel1 As Telerik.WinControls.UI.RadPanel
    Friend WithEvents txtStartingColumnNumber As Telerik.WinControls.UI.RadSpinEditor
    Friend WithEvents txtStartingLineNumber As Telerik.WinControls.UI.RadSpinEditor
    Friend WithEvents TextControl1 As TXTextControl.TextControl
    Friend WithEvents ButtonBar1 As TXTextControl.ButtonBar
    Friend WithEvents RadMenu1 As Telerik.WinControls.UI.RadMenu
    Friend WithEvents RadMenuButtonItem1 As Telerik.WinControls.UI.RadMenuButtonItem
End Class
