Imports System.Drawing.Printing
Imports System.ComponentModel


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEnvelopePrinter
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents cmdOkPrint As Telerik.WinControls.UI.RadButton
	Public WithEvents cmdCancelPrint As Telerik.WinControls.UI.RadButton
	Public WithEvents _optPagesSelection_0 As Telerik.WinControls.UI.RadRadioButton
	Public WithEvents _optPagesSelection_1 As Telerik.WinControls.UI.RadRadioButton
	Public WithEvents _optPagesSelection_2 As Telerik.WinControls.UI.RadRadioButton
	Public WithEvents txtCopies As Telerik.WinControls.UI.RadSpinEditor
	Public WithEvents txtToPage As Telerik.WinControls.UI.RadSpinEditor
	Public WithEvents txtFromPage As Telerik.WinControls.UI.RadSpinEditor
	Public WithEvents fraPagesRangeCopies As Telerik.WinControls.UI.RadGroupBox
	Public WithEvents chkPrintReturnAddress As Telerik.WinControls.UI.RadCheckBox
	Public WithEvents txtAddressPositionLeft As Telerik.WinControls.UI.RadSpinEditor
	Public WithEvents txtAddressPositionTop As Telerik.WinControls.UI.RadSpinEditor
	Public WithEvents txtReturnAddressPositionLeft As Telerik.WinControls.UI.RadSpinEditor
	Public WithEvents txtReturnAddressPositionTop As Telerik.WinControls.UI.RadSpinEditor
	Public WithEvents fraAddressPosition As Telerik.WinControls.UI.RadGroupBox
	Public WithEvents lblProgress As System.Windows.Forms.Label
	Public WithEvents fraPreview As Telerik.WinControls.UI.RadGroupBox
	Public WithEvents txtEnvelopeText As Telerik.WinControls.UI.RadTextBox
	Public WithEvents fraText As Telerik.WinControls.UI.RadGroupBox
	Public WithEvents Orientation_landscape As Telerik.WinControls.UI.RadRadioButton
	Public WithEvents Orientation_Portrait As Telerik.WinControls.UI.RadRadioButton
	Public WithEvents txtPrinter As Telerik.WinControls.UI.RadDateTimeEditor
	Public WithEvents fraEnvelopeSizes As Telerik.WinControls.UI.RadGroupBox
    Public cdlFont As System.Windows.Forms.FontDialog
    Public cdlColor As System.Windows.Forms.ColorDialog
    Public WithEvents txtEnvelopeTextTemp As Telerik.WinControls.UI.RadTextBox
    Public WithEvents _statusBar_Panel1 As System.Windows.Forms.ToolStripStatusLabel
    Public WithEvents _statusBar_Panel2 As System.Windows.Forms.ToolStripStatusLabel
    Public WithEvents _statusBar_Panel3 As System.Windows.Forms.ToolStripStatusLabel
    Public WithEvents statusBar As System.Windows.Forms.StatusStrip
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim TelerikRadListDataItem1 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim TelerikRadListDataItem2 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim TelerikRadListDataItem3 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim TelerikRadListDataItem4 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim TelerikRadListDataItem5 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim TelerikRadListDataItem6 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim TelerikRadListDataItem7 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEnvelopePrinter))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.txtEnvelopeText = New Telerik.WinControls.UI.RadTextBox()
        Me.fraEnvelopeSizes = New Telerik.WinControls.UI.RadGroupBox()
        Me.cboBins = New Telerik.WinControls.UI.RadDropDownList()
        Me.cboEnvelopes = New Telerik.WinControls.UI.RadDropDownList()
        Me.uxPrinters = New Telerik.WinControls.UI.RadDropDownList()
        Me.Orientation_landscape = New Telerik.WinControls.UI.RadRadioButton()
        Me.Orientation_Portrait = New Telerik.WinControls.UI.RadRadioButton()
        Me.fraPagesRangeCopies = New Telerik.WinControls.UI.RadGroupBox()
        Me.cmdOkPrint = New Telerik.WinControls.UI.RadButton()
        Me.cmdCancelPrint = New Telerik.WinControls.UI.RadButton()
        Me._optPagesSelection_0 = New Telerik.WinControls.UI.RadRadioButton()
        Me._optPagesSelection_1 = New Telerik.WinControls.UI.RadRadioButton()
        Me._optPagesSelection_2 = New Telerik.WinControls.UI.RadRadioButton()
        Me.txtCopies = New Telerik.WinControls.UI.RadSpinEditor()
        Me.txtToPage = New Telerik.WinControls.UI.RadSpinEditor()
        Me.txtFromPage = New Telerik.WinControls.UI.RadSpinEditor()
        Me.fraAddressPosition = New Telerik.WinControls.UI.RadGroupBox()
        Me.RadLabel7 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel8 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel5 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel6 = New Telerik.WinControls.UI.RadLabel()
        Me.chkPrintReturnAddress = New Telerik.WinControls.UI.RadCheckBox()
        Me.txtAddressPositionLeft = New Telerik.WinControls.UI.RadSpinEditor()
        Me.txtAddressPositionTop = New Telerik.WinControls.UI.RadSpinEditor()
        Me.txtReturnAddressPositionLeft = New Telerik.WinControls.UI.RadSpinEditor()
        Me.txtReturnAddressPositionTop = New Telerik.WinControls.UI.RadSpinEditor()
        Me.fraPreview = New Telerik.WinControls.UI.RadGroupBox()
        Me.TextControl1 = New TXTextControl.TextControl()
        Me.lblProgress = New System.Windows.Forms.Label()
        Me.fraText = New Telerik.WinControls.UI.RadGroupBox()
        Me.cdlFont = New System.Windows.Forms.FontDialog()
        Me.cdlColor = New System.Windows.Forms.ColorDialog()
        Me.txtEnvelopeTextTemp = New Telerik.WinControls.UI.RadTextBox()
        Me.statusBar = New System.Windows.Forms.StatusStrip()
        Me._statusBar_Panel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me._statusBar_Panel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me._statusBar_Panel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.uxCommandBar = New Telerik.WinControls.UI.RadCommandBar()
        Me.CommandBarRowElement1 = New Telerik.WinControls.UI.CommandBarRowElement()
        Me.CommandBarStripElement1 = New Telerik.WinControls.UI.CommandBarStripElement()
        Me.uxDocPrint = New Telerik.WinControls.UI.CommandBarButton()
        Me.CommandBarSeparator5 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.uxDocZoomInPage = New Telerik.WinControls.UI.CommandBarButton()
        Me.uxDocZoomOutPage = New Telerik.WinControls.UI.CommandBarButton()
        Me.CommandBarSeparator6 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.uxDocZoomManualLabel = New Telerik.WinControls.UI.CommandBarLabel()
        Me.uxDocZoomManual = New Telerik.WinControls.UI.CommandBarDropDownList()
        Me.CommandBarSeparator7 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.TextControl2 = New TXTextControl.TextControl()
        CType(Me.txtEnvelopeText, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fraEnvelopeSizes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraEnvelopeSizes.SuspendLayout()
        CType(Me.cboBins, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboEnvelopes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxPrinters, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Orientation_landscape, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Orientation_Portrait, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fraPagesRangeCopies, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraPagesRangeCopies.SuspendLayout()
        CType(Me.cmdOkPrint, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdCancelPrint, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._optPagesSelection_0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._optPagesSelection_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._optPagesSelection_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCopies, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtToPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFromPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fraAddressPosition, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraAddressPosition.SuspendLayout()
        CType(Me.RadLabel7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkPrintReturnAddress, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAddressPositionLeft, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAddressPositionTop, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtReturnAddressPositionLeft, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtReturnAddressPositionTop, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fraPreview, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraPreview.SuspendLayout()
        CType(Me.fraText, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraText.SuspendLayout()
        CType(Me.txtEnvelopeTextTemp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.statusBar.SuspendLayout()
        CType(Me.uxCommandBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtEnvelopeText
        '
        Me.txtEnvelopeText.AcceptsReturn = True
        Me.txtEnvelopeText.AutoSize = False
        Me.txtEnvelopeText.BackColor = System.Drawing.SystemColors.Window
        Me.txtEnvelopeText.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtEnvelopeText.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEnvelopeText.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtEnvelopeText.Location = New System.Drawing.Point(5, 20)
        Me.txtEnvelopeText.MaxLength = 0
        Me.txtEnvelopeText.Multiline = True
        Me.txtEnvelopeText.Name = "txtEnvelopeText"
        Me.txtEnvelopeText.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtEnvelopeText.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtEnvelopeText.Size = New System.Drawing.Size(378, 149)
        Me.txtEnvelopeText.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.txtEnvelopeText, "Will not print if blank")
        '
        'fraEnvelopeSizes
        '
        Me.fraEnvelopeSizes.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.fraEnvelopeSizes.BackColor = System.Drawing.SystemColors.Control
        Me.fraEnvelopeSizes.Controls.Add(Me.cboBins)
        Me.fraEnvelopeSizes.Controls.Add(Me.cboEnvelopes)
        Me.fraEnvelopeSizes.Controls.Add(Me.uxPrinters)
        Me.fraEnvelopeSizes.Controls.Add(Me.Orientation_landscape)
        Me.fraEnvelopeSizes.Controls.Add(Me.Orientation_Portrait)
        Me.fraEnvelopeSizes.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraEnvelopeSizes.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraEnvelopeSizes.HeaderText = "Envelope Printer Settings:"
        Me.fraEnvelopeSizes.Location = New System.Drawing.Point(390, 0)
        Me.fraEnvelopeSizes.Name = "fraEnvelopeSizes"
        Me.fraEnvelopeSizes.Padding = New System.Windows.Forms.Padding(0)
        Me.fraEnvelopeSizes.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraEnvelopeSizes.Size = New System.Drawing.Size(525, 87)
        Me.fraEnvelopeSizes.TabIndex = 2
        Me.fraEnvelopeSizes.Text = "Envelope Printer Settings:"
        Me.ToolTip1.SetToolTip(Me.fraEnvelopeSizes, "Sizes reported available by your printer")
        '
        'cboBins
        '
        Me.cboBins.Location = New System.Drawing.Point(257, 53)
        Me.cboBins.Name = "cboBins"
        Me.cboBins.Size = New System.Drawing.Size(172, 20)
        Me.cboBins.TabIndex = 10
        Me.cboBins.Text = "RadDropDownList1"
        '
        'cboEnvelopes
        '
        Me.cboEnvelopes.Location = New System.Drawing.Point(5, 53)
        Me.cboEnvelopes.Name = "cboEnvelopes"
        Me.cboEnvelopes.Size = New System.Drawing.Size(245, 20)
        Me.cboEnvelopes.TabIndex = 9
        Me.cboEnvelopes.Text = "RadDropDownList1"
        '
        'uxPrinters
        '
        Me.uxPrinters.BackColor = System.Drawing.SystemColors.Window
        Me.uxPrinters.Cursor = System.Windows.Forms.Cursors.Default
        Me.uxPrinters.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxPrinters.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxPrinters.ForeColor = System.Drawing.SystemColors.WindowText
        Me.uxPrinters.Location = New System.Drawing.Point(5, 23)
        Me.uxPrinters.Name = "uxPrinters"
        Me.uxPrinters.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.uxPrinters.Size = New System.Drawing.Size(372, 18)
        Me.uxPrinters.TabIndex = 8
        '
        'Orientation_landscape
        '
        Me.Orientation_landscape.BackColor = System.Drawing.SystemColors.Control
        Me.Orientation_landscape.Cursor = System.Windows.Forms.Cursors.Default
        Me.Orientation_landscape.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Orientation_landscape.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Orientation_landscape.Location = New System.Drawing.Point(383, 15)
        Me.Orientation_landscape.Name = "Orientation_landscape"
        Me.Orientation_landscape.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Orientation_landscape.Size = New System.Drawing.Size(74, 15)
        Me.Orientation_landscape.TabIndex = 6
        Me.Orientation_landscape.Text = "Landscape"
        '
        'Orientation_Portrait
        '
        Me.Orientation_Portrait.BackColor = System.Drawing.SystemColors.Control
        Me.Orientation_Portrait.Cursor = System.Windows.Forms.Cursors.Default
        Me.Orientation_Portrait.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Orientation_Portrait.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Orientation_Portrait.Location = New System.Drawing.Point(383, 33)
        Me.Orientation_Portrait.Name = "Orientation_Portrait"
        Me.Orientation_Portrait.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Orientation_Portrait.Size = New System.Drawing.Size(55, 15)
        Me.Orientation_Portrait.TabIndex = 7
        Me.Orientation_Portrait.Text = "Portrait"
        '
        'fraPagesRangeCopies
        '
        Me.fraPagesRangeCopies.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.fraPagesRangeCopies.BackColor = System.Drawing.SystemColors.Control
        Me.fraPagesRangeCopies.Controls.Add(Me.cmdOkPrint)
        Me.fraPagesRangeCopies.Controls.Add(Me.cmdCancelPrint)
        Me.fraPagesRangeCopies.Controls.Add(Me._optPagesSelection_0)
        Me.fraPagesRangeCopies.Controls.Add(Me._optPagesSelection_1)
        Me.fraPagesRangeCopies.Controls.Add(Me._optPagesSelection_2)
        Me.fraPagesRangeCopies.Controls.Add(Me.txtCopies)
        Me.fraPagesRangeCopies.Controls.Add(Me.txtToPage)
        Me.fraPagesRangeCopies.Controls.Add(Me.txtFromPage)
        Me.fraPagesRangeCopies.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraPagesRangeCopies.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraPagesRangeCopies.HeaderText = ""
        Me.fraPagesRangeCopies.Location = New System.Drawing.Point(0, 248)
        Me.fraPagesRangeCopies.Name = "fraPagesRangeCopies"
        Me.fraPagesRangeCopies.Padding = New System.Windows.Forms.Padding(0)
        Me.fraPagesRangeCopies.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraPagesRangeCopies.Size = New System.Drawing.Size(234, 162)
        Me.fraPagesRangeCopies.TabIndex = 32
        Me.fraPagesRangeCopies.Visible = False
        '
        'cmdOkPrint
        '
        Me.cmdOkPrint.BackColor = System.Drawing.SystemColors.Control
        Me.cmdOkPrint.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOkPrint.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOkPrint.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOkPrint.Location = New System.Drawing.Point(3, 120)
        Me.cmdOkPrint.Name = "cmdOkPrint"
        Me.cmdOkPrint.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOkPrint.Size = New System.Drawing.Size(112, 37)
        Me.cmdOkPrint.TabIndex = 29
        Me.cmdOkPrint.Text = "&Ok"
        '
        'cmdCancelPrint
        '
        Me.cmdCancelPrint.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancelPrint.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancelPrint.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancelPrint.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancelPrint.Location = New System.Drawing.Point(120, 120)
        Me.cmdCancelPrint.Name = "cmdCancelPrint"
        Me.cmdCancelPrint.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCancelPrint.Size = New System.Drawing.Size(112, 37)
        Me.cmdCancelPrint.TabIndex = 30
        Me.cmdCancelPrint.Text = "&Cancel"
        '
        '_optPagesSelection_0
        '
        Me._optPagesSelection_0.BackColor = System.Drawing.SystemColors.Control
        Me._optPagesSelection_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._optPagesSelection_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optPagesSelection_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optPagesSelection_0.Location = New System.Drawing.Point(5, 15)
        Me._optPagesSelection_0.Name = "_optPagesSelection_0"
        Me._optPagesSelection_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optPagesSelection_0.Size = New System.Drawing.Size(66, 15)
        Me._optPagesSelection_0.TabIndex = 23
        Me._optPagesSelection_0.Tag = "0"
        Me._optPagesSelection_0.Text = "&All Pages"
        '
        '_optPagesSelection_1
        '
        Me._optPagesSelection_1.BackColor = System.Drawing.SystemColors.Control
        Me._optPagesSelection_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._optPagesSelection_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optPagesSelection_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optPagesSelection_1.Location = New System.Drawing.Point(5, 65)
        Me._optPagesSelection_1.Name = "_optPagesSelection_1"
        Me._optPagesSelection_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optPagesSelection_1.Size = New System.Drawing.Size(51, 15)
        Me._optPagesSelection_1.TabIndex = 25
        Me._optPagesSelection_1.Tag = "2"
        Me._optPagesSelection_1.Text = "Page&s"
        '
        '_optPagesSelection_2
        '
        Me._optPagesSelection_2.BackColor = System.Drawing.SystemColors.Control
        Me._optPagesSelection_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._optPagesSelection_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optPagesSelection_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optPagesSelection_2.Location = New System.Drawing.Point(5, 40)
        Me._optPagesSelection_2.Name = "_optPagesSelection_2"
        Me._optPagesSelection_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optPagesSelection_2.Size = New System.Drawing.Size(85, 15)
        Me._optPagesSelection_2.TabIndex = 24
        Me._optPagesSelection_2.Tag = "1"
        Me._optPagesSelection_2.Text = "Current &Page"
        '
        'txtCopies
        '
        Me.txtCopies.Location = New System.Drawing.Point(45, 93)
        Me.txtCopies.Name = "txtCopies"
        Me.txtCopies.Size = New System.Drawing.Size(94, 20)
        Me.txtCopies.TabIndex = 28
        '
        'txtToPage
        '
        Me.txtToPage.Location = New System.Drawing.Point(143, 64)
        Me.txtToPage.Name = "txtToPage"
        Me.txtToPage.Size = New System.Drawing.Size(77, 20)
        Me.txtToPage.TabIndex = 27
        '
        'txtFromPage
        '
        Me.txtFromPage.Location = New System.Drawing.Point(65, 64)
        Me.txtFromPage.Name = "txtFromPage"
        Me.txtFromPage.Size = New System.Drawing.Size(77, 20)
        Me.txtFromPage.TabIndex = 26
        '
        'fraAddressPosition
        '
        Me.fraAddressPosition.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.fraAddressPosition.BackColor = System.Drawing.SystemColors.Control
        Me.fraAddressPosition.Controls.Add(Me.RadLabel7)
        Me.fraAddressPosition.Controls.Add(Me.RadLabel8)
        Me.fraAddressPosition.Controls.Add(Me.RadLabel5)
        Me.fraAddressPosition.Controls.Add(Me.RadLabel6)
        Me.fraAddressPosition.Controls.Add(Me.chkPrintReturnAddress)
        Me.fraAddressPosition.Controls.Add(Me.txtAddressPositionLeft)
        Me.fraAddressPosition.Controls.Add(Me.txtAddressPositionTop)
        Me.fraAddressPosition.Controls.Add(Me.txtReturnAddressPositionLeft)
        Me.fraAddressPosition.Controls.Add(Me.txtReturnAddressPositionTop)
        Me.fraAddressPosition.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraAddressPosition.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraAddressPosition.HeaderText = "Address Position:"
        Me.fraAddressPosition.Location = New System.Drawing.Point(390, 85)
        Me.fraAddressPosition.Name = "fraAddressPosition"
        Me.fraAddressPosition.Padding = New System.Windows.Forms.Padding(0)
        Me.fraAddressPosition.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraAddressPosition.Size = New System.Drawing.Size(522, 132)
        Me.fraAddressPosition.TabIndex = 8
        Me.fraAddressPosition.Text = "Address Position:"
        '
        'RadLabel7
        '
        Me.RadLabel7.Location = New System.Drawing.Point(92, 80)
        Me.RadLabel7.Name = "RadLabel7"
        Me.RadLabel7.Size = New System.Drawing.Size(47, 18)
        Me.RadLabel7.TabIndex = 26
        Me.RadLabel7.Text = "Top (in):"
        '
        'RadLabel8
        '
        Me.RadLabel8.Location = New System.Drawing.Point(16, 80)
        Me.RadLabel8.Name = "RadLabel8"
        Me.RadLabel8.Size = New System.Drawing.Size(46, 18)
        Me.RadLabel8.TabIndex = 25
        Me.RadLabel8.Text = "Left (in):"
        '
        'RadLabel5
        '
        Me.RadLabel5.Location = New System.Drawing.Point(87, 22)
        Me.RadLabel5.Name = "RadLabel5"
        Me.RadLabel5.Size = New System.Drawing.Size(47, 18)
        Me.RadLabel5.TabIndex = 24
        Me.RadLabel5.Text = "Top (in):"
        '
        'RadLabel6
        '
        Me.RadLabel6.Location = New System.Drawing.Point(15, 21)
        Me.RadLabel6.Name = "RadLabel6"
        Me.RadLabel6.Size = New System.Drawing.Size(46, 18)
        Me.RadLabel6.TabIndex = 23
        Me.RadLabel6.Text = "Left (in):"
        '
        'chkPrintReturnAddress
        '
        Me.chkPrintReturnAddress.BackColor = System.Drawing.SystemColors.Control
        Me.chkPrintReturnAddress.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkPrintReturnAddress.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPrintReturnAddress.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPrintReturnAddress.Location = New System.Drawing.Point(13, 65)
        Me.chkPrintReturnAddress.Name = "chkPrintReturnAddress"
        Me.chkPrintReturnAddress.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkPrintReturnAddress.Size = New System.Drawing.Size(122, 15)
        Me.chkPrintReturnAddress.TabIndex = 11
        Me.chkPrintReturnAddress.Text = "Print Return Address"
        '
        'txtAddressPositionLeft
        '
        Me.txtAddressPositionLeft.DecimalPlaces = 2
        Me.txtAddressPositionLeft.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.txtAddressPositionLeft.Location = New System.Drawing.Point(13, 42)
        Me.txtAddressPositionLeft.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.txtAddressPositionLeft.Name = "txtAddressPositionLeft"
        Me.txtAddressPositionLeft.NullableValue = New Decimal(New Integer() {50, 0, 0, 131072})
        Me.txtAddressPositionLeft.Size = New System.Drawing.Size(69, 20)
        Me.txtAddressPositionLeft.TabIndex = 9
        Me.txtAddressPositionLeft.Value = New Decimal(New Integer() {50, 0, 0, 131072})
        '
        'txtAddressPositionTop
        '
        Me.txtAddressPositionTop.DecimalPlaces = 2
        Me.txtAddressPositionTop.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.txtAddressPositionTop.Location = New System.Drawing.Point(90, 42)
        Me.txtAddressPositionTop.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.txtAddressPositionTop.Name = "txtAddressPositionTop"
        Me.txtAddressPositionTop.NullableValue = New Decimal(New Integer() {50, 0, 0, 131072})
        Me.txtAddressPositionTop.Size = New System.Drawing.Size(69, 20)
        Me.txtAddressPositionTop.TabIndex = 10
        Me.txtAddressPositionTop.Value = New Decimal(New Integer() {50, 0, 0, 131072})
        '
        'txtReturnAddressPositionLeft
        '
        Me.txtReturnAddressPositionLeft.DecimalPlaces = 2
        Me.txtReturnAddressPositionLeft.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.txtReturnAddressPositionLeft.Location = New System.Drawing.Point(13, 102)
        Me.txtReturnAddressPositionLeft.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.txtReturnAddressPositionLeft.Name = "txtReturnAddressPositionLeft"
        Me.txtReturnAddressPositionLeft.NullableValue = New Decimal(New Integer() {50, 0, 0, 131072})
        Me.txtReturnAddressPositionLeft.Size = New System.Drawing.Size(69, 20)
        Me.txtReturnAddressPositionLeft.TabIndex = 12
        Me.txtReturnAddressPositionLeft.Value = New Decimal(New Integer() {50, 0, 0, 131072})
        '
        'txtReturnAddressPositionTop
        '
        Me.txtReturnAddressPositionTop.DecimalPlaces = 2
        Me.txtReturnAddressPositionTop.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.txtReturnAddressPositionTop.Location = New System.Drawing.Point(90, 102)
        Me.txtReturnAddressPositionTop.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.txtReturnAddressPositionTop.Name = "txtReturnAddressPositionTop"
        Me.txtReturnAddressPositionTop.NullableValue = New Decimal(New Integer() {50, 0, 0, 131072})
        Me.txtReturnAddressPositionTop.Size = New System.Drawing.Size(69, 20)
        Me.txtReturnAddressPositionTop.TabIndex = 13
        Me.txtReturnAddressPositionTop.Value = New Decimal(New Integer() {50, 0, 0, 131072})
        '
        'fraPreview
        '
        Me.fraPreview.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.fraPreview.BackColor = System.Drawing.SystemColors.Control
        Me.fraPreview.Controls.Add(Me.TextControl1)
        Me.fraPreview.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraPreview.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraPreview.HeaderText = "Preview Envelopes:"
        Me.fraPreview.Location = New System.Drawing.Point(1, 252)
        Me.fraPreview.Name = "fraPreview"
        Me.fraPreview.Padding = New System.Windows.Forms.Padding(0)
        Me.fraPreview.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraPreview.Size = New System.Drawing.Size(914, 339)
        Me.fraPreview.TabIndex = 22
        Me.fraPreview.Text = "Preview Envelopes:"
        '
        'TextControl1
        '
        Me.TextControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextControl1.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.TextControl1.Location = New System.Drawing.Point(0, 0)
        Me.TextControl1.Name = "TextControl1"
        Me.TextControl1.Size = New System.Drawing.Size(914, 339)
        Me.TextControl1.TabIndex = 37
        Me.TextControl1.Text = "TextControl1"
        Me.TextControl1.UserNames = Nothing
        '
        'lblProgress
        '
        Me.lblProgress.BackColor = System.Drawing.SystemColors.Control
        Me.lblProgress.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblProgress.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProgress.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblProgress.Location = New System.Drawing.Point(188, 0)
        Me.lblProgress.Name = "lblProgress"
        Me.lblProgress.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblProgress.Size = New System.Drawing.Size(377, 17)
        Me.lblProgress.TabIndex = 36
        Me.lblProgress.Visible = False
        '
        'fraText
        '
        Me.fraText.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.fraText.BackColor = System.Drawing.SystemColors.Control
        Me.fraText.Controls.Add(Me.lblProgress)
        Me.fraText.Controls.Add(Me.txtEnvelopeText)
        Me.fraText.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraText.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraText.HeaderText = "Text:"
        Me.fraText.Location = New System.Drawing.Point(0, 0)
        Me.fraText.Name = "fraText"
        Me.fraText.Padding = New System.Windows.Forms.Padding(0)
        Me.fraText.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraText.Size = New System.Drawing.Size(388, 217)
        Me.fraText.TabIndex = 0
        Me.fraText.Text = "Text:"
        '
        'txtEnvelopeTextTemp
        '
        Me.txtEnvelopeTextTemp.AcceptsReturn = True
        Me.txtEnvelopeTextTemp.AutoSize = False
        Me.txtEnvelopeTextTemp.BackColor = System.Drawing.SystemColors.Window
        Me.txtEnvelopeTextTemp.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtEnvelopeTextTemp.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEnvelopeTextTemp.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtEnvelopeTextTemp.Location = New System.Drawing.Point(55, 778)
        Me.txtEnvelopeTextTemp.MaxLength = 0
        Me.txtEnvelopeTextTemp.Multiline = True
        Me.txtEnvelopeTextTemp.Name = "txtEnvelopeTextTemp"
        Me.txtEnvelopeTextTemp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtEnvelopeTextTemp.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtEnvelopeTextTemp.Size = New System.Drawing.Size(423, 149)
        Me.txtEnvelopeTextTemp.TabIndex = 33
        Me.txtEnvelopeTextTemp.Visible = False
        '
        'statusBar
        '
        Me.statusBar.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.statusBar.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._statusBar_Panel1, Me._statusBar_Panel2, Me._statusBar_Panel3})
        Me.statusBar.Location = New System.Drawing.Point(0, 592)
        Me.statusBar.Name = "statusBar"
        Me.statusBar.Size = New System.Drawing.Size(914, 30)
        Me.statusBar.TabIndex = 34
        '
        '_statusBar_Panel1
        '
        Me._statusBar_Panel1.AutoSize = False
        Me._statusBar_Panel1.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me._statusBar_Panel1.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me._statusBar_Panel1.Margin = New System.Windows.Forms.Padding(0)
        Me._statusBar_Panel1.Name = "_statusBar_Panel1"
        Me._statusBar_Panel1.Size = New System.Drawing.Size(565, 30)
        Me._statusBar_Panel1.Spring = True
        Me._statusBar_Panel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        '_statusBar_Panel2
        '
        Me._statusBar_Panel2.AutoSize = False
        Me._statusBar_Panel2.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me._statusBar_Panel2.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me._statusBar_Panel2.Margin = New System.Windows.Forms.Padding(0)
        Me._statusBar_Panel2.Name = "_statusBar_Panel2"
        Me._statusBar_Panel2.Size = New System.Drawing.Size(167, 30)
        '
        '_statusBar_Panel3
        '
        Me._statusBar_Panel3.AutoSize = False
        Me._statusBar_Panel3.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me._statusBar_Panel3.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me._statusBar_Panel3.Margin = New System.Windows.Forms.Padding(0)
        Me._statusBar_Panel3.Name = "_statusBar_Panel3"
        Me._statusBar_Panel3.Size = New System.Drawing.Size(167, 30)
        '
        'uxCommandBar
        '
        Me.uxCommandBar.Location = New System.Drawing.Point(0, 220)
        Me.uxCommandBar.Name = "uxCommandBar"
        Me.uxCommandBar.Rows.AddRange(New Telerik.WinControls.UI.CommandBarRowElement() {Me.CommandBarRowElement1})
        Me.uxCommandBar.Size = New System.Drawing.Size(914, 30)
        Me.uxCommandBar.TabIndex = 35
        '
        'CommandBarRowElement1
        '
        Me.CommandBarRowElement1.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.CommandBarRowElement1.MinSize = New System.Drawing.Size(25, 25)
        Me.CommandBarRowElement1.Name = "CommandBarRowElement1"
        Me.CommandBarRowElement1.Strips.AddRange(New Telerik.WinControls.UI.CommandBarStripElement() {Me.CommandBarStripElement1})
        Me.CommandBarRowElement1.Text = ""
        Me.CommandBarRowElement1.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.CommandBarRowElement1.UseCompatibleTextRendering = False
        '
        'CommandBarStripElement1
        '
        Me.CommandBarStripElement1.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.CommandBarStripElement1.DisplayName = "CommandBarStripElement1"
        Me.CommandBarStripElement1.Grip.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        Me.CommandBarStripElement1.Items.AddRange(New Telerik.WinControls.UI.RadCommandBarBaseItem() {Me.uxDocPrint, Me.CommandBarSeparator5, Me.uxDocZoomInPage, Me.uxDocZoomOutPage, Me.CommandBarSeparator6, Me.uxDocZoomManualLabel, Me.uxDocZoomManual, Me.CommandBarSeparator7})
        Me.CommandBarStripElement1.Name = "CommandBarStripElement1"
        Me.CommandBarStripElement1.OverflowButton.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        Me.CommandBarStripElement1.StretchHorizontally = True
        Me.CommandBarStripElement1.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.CommandBarStripElement1.UseCompatibleTextRendering = False
        CType(Me.CommandBarStripElement1.GetChildAt(0), Telerik.WinControls.UI.RadCommandBarGrip).Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        CType(Me.CommandBarStripElement1.GetChildAt(2), Telerik.WinControls.UI.RadCommandBarOverflowButton).Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        '
        'uxDocPrint
        '
        Me.uxDocPrint.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.uxDocPrint.DisplayName = "uxDocPrint1"
        Me.uxDocPrint.Image = My.Resources.Resources.print_button
        Me.uxDocPrint.Name = "uxDocPrint"
        Me.uxDocPrint.Text = ""
        Me.uxDocPrint.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.uxDocPrint.UseCompatibleTextRendering = False
        '
        'CommandBarSeparator5
        '
        Me.CommandBarSeparator5.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.CommandBarSeparator5.DisplayName = "CommandBarSeparator5"
        Me.CommandBarSeparator5.Name = "CommandBarSeparator5"
        Me.CommandBarSeparator5.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.CommandBarSeparator5.UseCompatibleTextRendering = False
        Me.CommandBarSeparator5.VisibleInOverflowMenu = False
        '
        'uxDocZoomInPage
        '
        Me.uxDocZoomInPage.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.uxDocZoomInPage.DisplayName = "CommandBarButton1"
        Me.uxDocZoomInPage.Image = My.Resources.Resources.ZoomIn
        Me.uxDocZoomInPage.MaxSize = New System.Drawing.Size(20, 0)
        Me.uxDocZoomInPage.MinSize = New System.Drawing.Size(20, 0)
        Me.uxDocZoomInPage.Name = "uxDocZoomInPage"
        Me.uxDocZoomInPage.Text = "CommandBarButton1"
        Me.uxDocZoomInPage.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.uxDocZoomInPage.UseCompatibleTextRendering = False
        '
        'uxDocZoomOutPage
        '
        Me.uxDocZoomOutPage.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.uxDocZoomOutPage.DisplayName = "CommandBarButton2"
        Me.uxDocZoomOutPage.Image = My.Resources.Resources.ZoomOut
        Me.uxDocZoomOutPage.MaxSize = New System.Drawing.Size(20, 0)
        Me.uxDocZoomOutPage.MinSize = New System.Drawing.Size(20, 0)
        Me.uxDocZoomOutPage.Name = "uxDocZoomOutPage"
        Me.uxDocZoomOutPage.Text = "CommandBarButton2"
        Me.uxDocZoomOutPage.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.uxDocZoomOutPage.UseCompatibleTextRendering = False
        '
        'CommandBarSeparator6
        '
        Me.CommandBarSeparator6.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.CommandBarSeparator6.DisplayName = "CommandBarSeparator6"
        Me.CommandBarSeparator6.Name = "CommandBarSeparator6"
        Me.CommandBarSeparator6.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.CommandBarSeparator6.UseCompatibleTextRendering = False
        Me.CommandBarSeparator6.VisibleInOverflowMenu = False
        '
        'uxDocZoomManualLabel
        '
        Me.uxDocZoomManualLabel.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.uxDocZoomManualLabel.DisplayName = "CommandBarLabel1"
        Me.uxDocZoomManualLabel.Name = "uxDocZoomManualLabel"
        Me.uxDocZoomManualLabel.Text = "Zoom %:"
        Me.uxDocZoomManualLabel.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.uxDocZoomManualLabel.UseCompatibleTextRendering = False
        '
        'uxDocZoomManual
        '
        Me.uxDocZoomManual.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.uxDocZoomManual.DisplayName = "CommandBarDropDownList1"
        Me.uxDocZoomManual.DropDownAnimationEnabled = True
        TelerikRadListDataItem1.Text = "25"
        TelerikRadListDataItem2.Text = "50"
        TelerikRadListDataItem3.Text = "75"
        TelerikRadListDataItem4.Text = "100"
        TelerikRadListDataItem5.Text = "150"
        TelerikRadListDataItem6.Text = "200"
        TelerikRadListDataItem7.Text = "400"
        Me.uxDocZoomManual.Items.Add(TelerikRadListDataItem1)
        Me.uxDocZoomManual.Items.Add(TelerikRadListDataItem2)
        Me.uxDocZoomManual.Items.Add(TelerikRadListDataItem3)
        Me.uxDocZoomManual.Items.Add(TelerikRadListDataItem4)
        Me.uxDocZoomManual.Items.Add(TelerikRadListDataItem5)
        Me.uxDocZoomManual.Items.Add(TelerikRadListDataItem6)
        Me.uxDocZoomManual.Items.Add(TelerikRadListDataItem7)
        Me.uxDocZoomManual.MaxDropDownItems = 0
        Me.uxDocZoomManual.MaxSize = New System.Drawing.Size(50, 0)
        Me.uxDocZoomManual.MinSize = New System.Drawing.Size(50, 22)
        Me.uxDocZoomManual.Name = "uxDocZoomManual"
        Me.uxDocZoomManual.Text = "44"
        Me.uxDocZoomManual.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.uxDocZoomManual.UseCompatibleTextRendering = False
        '
        'CommandBarSeparator7
        '
        Me.CommandBarSeparator7.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.CommandBarSeparator7.DisplayName = "CommandBarSeparator7"
        Me.CommandBarSeparator7.Name = "CommandBarSeparator7"
        Me.CommandBarSeparator7.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.CommandBarSeparator7.UseCompatibleTextRendering = False
        Me.CommandBarSeparator7.VisibleInOverflowMenu = False
        '
        'TextControl2
        '
        Me.TextControl2.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.TextControl2.Location = New System.Drawing.Point(0, 0)
        Me.TextControl2.Name = "TextControl2"
        Me.TextControl2.Size = New System.Drawing.Size(600, 200)
        Me.TextControl2.TabIndex = 2
        Me.TextControl2.Text = "TextControl2"
        Me.TextControl2.UserNames = Nothing
        Me.TextControl2.ViewMode = CType(1024, TXTextControl.ViewMode)
        '
        'frmEnvelopePrinter
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(914, 622)
        Me.Controls.Add(Me.TextControl2)
        Me.Controls.Add(Me.uxCommandBar)
        Me.Controls.Add(Me.fraPagesRangeCopies)
        Me.Controls.Add(Me.fraAddressPosition)
        Me.Controls.Add(Me.fraPreview)
        Me.Controls.Add(Me.fraText)
        Me.Controls.Add(Me.fraEnvelopeSizes)
        Me.Controls.Add(Me.txtEnvelopeTextTemp)
        Me.Controls.Add(Me.statusBar)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(10, 40)
        Me.Name = "frmEnvelopePrinter"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RootElement.ApplyShapeToControl = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Print Envelopes"
        CType(Me.txtEnvelopeText, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fraEnvelopeSizes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraEnvelopeSizes.ResumeLayout(False)
        Me.fraEnvelopeSizes.PerformLayout()
        CType(Me.cboBins, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboEnvelopes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxPrinters, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Orientation_landscape, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Orientation_Portrait, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fraPagesRangeCopies, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraPagesRangeCopies.ResumeLayout(False)
        Me.fraPagesRangeCopies.PerformLayout()
        CType(Me.cmdOkPrint, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdCancelPrint, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._optPagesSelection_0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._optPagesSelection_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._optPagesSelection_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCopies, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtToPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFromPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fraAddressPosition, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraAddressPosition.ResumeLayout(False)
        Me.fraAddressPosition.PerformLayout()
        CType(Me.RadLabel7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkPrintReturnAddress, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAddressPositionLeft, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAddressPositionTop, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtReturnAddressPositionLeft, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtReturnAddressPositionTop, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fraPreview, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraPreview.ResumeLayout(False)
        CType(Me.fraText, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraText.ResumeLayout(False)
        CType(Me.txtEnvelopeTextTemp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.statusBar.ResumeLayout(False)
        Me.statusBar.PerformLayout()
        CType(Me.uxCommandBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TextControl1 As TXTextControl.TextControl
    Public WithEvents uxPrinters As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents uxCommandBar As Telerik.WinControls.UI.RadCommandBar
    Friend WithEvents CommandBarRowElement1 As Telerik.WinControls.UI.CommandBarRowElement
    Friend WithEvents CommandBarStripElement1 As Telerik.WinControls.UI.CommandBarStripElement
    Friend WithEvents uxDocPrint As Telerik.WinControls.UI.CommandBarButton
    Friend WithEvents CommandBarSeparator5 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents uxDocZoomInPage As Telerik.WinControls.UI.CommandBarButton
    Friend WithEvents uxDocZoomOutPage As Telerik.WinControls.UI.CommandBarButton
    Friend WithEvents CommandBarSeparator6 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents uxDocZoomManualLabel As Telerik.WinControls.UI.CommandBarLabel
    Friend WithEvents uxDocZoomManual As Telerik.WinControls.UI.CommandBarDropDownList
    Friend WithEvents CommandBarSeparator7 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents cboBins As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents cboEnvelopes As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents RadLabel7 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel8 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel5 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel6 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents TextControl2 As TXTextControl.TextControl
#End Region
End Class
