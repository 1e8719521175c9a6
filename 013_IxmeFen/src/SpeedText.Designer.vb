<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SpeedText
    Inherits FormBase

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SpeedText))
        Me.ErrMessage = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel1 = New Telerik.WinControls.UI.RadLabel()
        Me.txtMessage = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel2 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel3 = New Telerik.WinControls.UI.RadLabel()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.txtAttachFile = New Telerik.WinControls.UI.RadTextBox()
        Me.btnBrowse = New Telerik.WinControls.UI.RadButton()
        Me.btnCloudBrowse = New Telerik.WinControls.UI.RadButton()
        Me.RadLabel4 = New Telerik.WinControls.UI.RadLabel()
        Me.radPhoneList = New Telerik.WinControls.UI.RadCheckedListBox()
        Me.RadLabel6 = New Telerik.WinControls.UI.RadLabel()
        Me.txtOtherPhone = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel5 = New Telerik.WinControls.UI.RadLabel()
        Me.RadGroupBox1 = New Telerik.WinControls.UI.RadGroupBox()
        Me.lblPropertyAddress = New Telerik.WinControls.UI.RadLabel()
        Me.lblLoanAmount = New Telerik.WinControls.UI.RadLabel()
        Me.lblSalesPrice = New Telerik.WinControls.UI.RadLabel()
        Me.lblClosingDate = New Telerik.WinControls.UI.RadLabel()
        Me.lblFileNo = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel11 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel10 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel9 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel8 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel7 = New Telerik.WinControls.UI.RadLabel()
        Me.btnCancel = New Telerik.WinControls.UI.RadButton()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.btnSend = New Telerik.WinControls.UI.RadButton()
        Me.RadThemeManager1 = New Telerik.WinControls.RadThemeManager()
        Me.RadGroupBox2 = New Telerik.WinControls.UI.RadGroupBox()
        Me.chkSaveMsgTemplate = New Telerik.WinControls.UI.RadCheckBox()
        Me.btnSelTemplate = New Telerik.WinControls.UI.RadButton()
        Me.ServerTextControl1 = New TXTextControl.ServerTextControl()
        Me.RadDesktopAlert1 = New Telerik.WinControls.UI.RadDesktopAlert(Me.components)
        Me.RadPageView1 = New Telerik.WinControls.UI.RadPageView()
        Me.rpvpTextMessage = New Telerik.WinControls.UI.RadPageViewPage()
        Me.btnSendNoFileNotes = New Telerik.WinControls.UI.RadButton()
        Me._textControl = New TXTextControl.TextControl()
        CType(Me.ErrMessage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMessage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.txtMessage.SuspendLayout()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAttachFile, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnBrowse, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnCloudBrowse, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.radPhoneList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOtherPhone, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadGroupBox1.SuspendLayout()
        CType(Me.lblPropertyAddress, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblLoanAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSalesPrice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblClosingDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblFileNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnCancel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnSend, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGroupBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadGroupBox2.SuspendLayout()
        CType(Me.chkSaveMsgTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnSelTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadPageView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadPageView1.SuspendLayout()
        Me.rpvpTextMessage.SuspendLayout()
        CType(Me.btnSendNoFileNotes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ErrMessage
        '
        Me.ErrMessage.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ErrMessage.Font = New System.Drawing.Font("Segoe UI", 10.25!)
        Me.ErrMessage.Location = New System.Drawing.Point(13, 13)
        Me.ErrMessage.Name = "ErrMessage"
        Me.ErrMessage.Size = New System.Drawing.Size(71, 22)
        Me.ErrMessage.TabIndex = 0
        Me.ErrMessage.Text = "RadLabel1"
        '
        'RadLabel1
        '
        Me.RadLabel1.Font = New System.Drawing.Font("Segoe UI", 9.25!, System.Drawing.FontStyle.Bold)
        Me.RadLabel1.Location = New System.Drawing.Point(7, 3)
        Me.RadLabel1.Name = "RadLabel1"
        Me.RadLabel1.Size = New System.Drawing.Size(58, 20)
        Me.RadLabel1.TabIndex = 1
        Me.RadLabel1.Text = "Message"
        '
        'txtMessage
        '
        Me.txtMessage.AcceptsReturn = True
        Me.txtMessage.AutoSize = False
        Me.txtMessage.Controls.Add(Me._textControl)
        Me.txtMessage.Font = New System.Drawing.Font("Segoe UI", 10.25!)
        Me.txtMessage.Location = New System.Drawing.Point(8, 24)
        Me.txtMessage.Multiline = True
        Me.txtMessage.Name = "txtMessage"
        Me.txtMessage.Size = New System.Drawing.Size(396, 140)
        Me.txtMessage.TabIndex = 2
        '
        'RadLabel2
        '
        Me.RadLabel2.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.RadLabel2.ForeColor = System.Drawing.Color.Red
        Me.RadLabel2.Location = New System.Drawing.Point(8, 186)
        Me.RadLabel2.Name = "RadLabel2"
        Me.RadLabel2.Size = New System.Drawing.Size(326, 33)
        Me.RadLabel2.TabIndex = 3
        Me.RadLabel2.Text = "* Max characters allowed is 1500" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "* Text longer than 140 characters w" &
    "ill be sent as google short url"
        '
        'RadLabel3
        '
        Me.RadLabel3.Font = New System.Drawing.Font("Segoe UI", 10.25!)
        Me.RadLabel3.Location = New System.Drawing.Point(8, 225)
        Me.RadLabel3.Name = "RadLabel3"
        Me.RadLabel3.Size = New System.Drawing.Size(86, 22)
        Me.RadLabel3.TabIndex = 4
        Me.RadLabel3.Text = "Attach a File:"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'txtAttachFile
        '
        Me.txtAttachFile.Font = New System.Drawing.Font("Segoe UI", 10.25!)
        Me.txtAttachFile.Location = New System.Drawing.Point(8, 250)
        Me.txtAttachFile.Name = "txtAttachFile"
        Me.txtAttachFile.Size = New System.Drawing.Size(246, 24)
        Me.txtAttachFile.TabIndex = 5
        '
        'btnBrowse
        '
        Me.btnBrowse.Font = New System.Drawing.Font("Segoe UI", 10.25!)
        Me.btnBrowse.Location = New System.Drawing.Point(256, 248)
        Me.btnBrowse.Name = "btnBrowse"
        Me.btnBrowse.Size = New System.Drawing.Size(56, 24)
        Me.btnBrowse.TabIndex = 6
        Me.btnBrowse.Text = "Browse"
        '
        'btnCloudBrowse
        '
        Me.btnCloudBrowse.Font = New System.Drawing.Font("Segoe UI", 10.25!)
        Me.btnCloudBrowse.Location = New System.Drawing.Point(318, 248)
        Me.btnCloudBrowse.Name = "btnCloudBrowse"
        Me.btnCloudBrowse.Size = New System.Drawing.Size(81, 24)
        Me.btnCloudBrowse.TabIndex = 13
        Me.btnCloudBrowse.Text = "From Cloud"
        '
        'RadLabel4
        '
        Me.RadLabel4.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.RadLabel4.ForeColor = System.Drawing.Color.Red
        Me.RadLabel4.Location = New System.Drawing.Point(7, 273)
        Me.RadLabel4.Name = "RadLabel4"
        Me.RadLabel4.Size = New System.Drawing.Size(120, 18)
        Me.RadLabel4.TabIndex = 7
        Me.RadLabel4.Text = "*File size limit is 20 MB"
        '
        'radPhoneList
        '
        Me.radPhoneList.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.radPhoneList.CheckOnClickMode = Telerik.WinControls.UI.CheckOnClickMode.FirstClick
        Me.radPhoneList.Font = New System.Drawing.Font("Segoe UI", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radPhoneList.Location = New System.Drawing.Point(5, 21)
        Me.radPhoneList.Name = "radPhoneList"
        Me.radPhoneList.Size = New System.Drawing.Size(491, 186)
        Me.radPhoneList.TabIndex = 3
        CType(Me.radPhoneList.GetChildAt(0).GetChildAt(0).GetChildAt(1), Telerik.WinControls.UI.RadScrollBarElement).AutoSizeMode = Telerik.WinControls.RadAutoSizeMode.Default
        CType(Me.radPhoneList.GetChildAt(0).GetChildAt(0).GetChildAt(1), Telerik.WinControls.UI.RadScrollBarElement).Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        '
        'RadLabel6
        '
        Me.RadLabel6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RadLabel6.Font = New System.Drawing.Font("Segoe UI", 7.75!)
        Me.RadLabel6.ForeColor = System.Drawing.Color.Red
        Me.RadLabel6.Location = New System.Drawing.Point(3, 265)
        Me.RadLabel6.Name = "RadLabel6"
        Me.RadLabel6.Size = New System.Drawing.Size(287, 17)
        Me.RadLabel6.TabIndex = 2
        Me.RadLabel6.Text = "* Automatically adds separator (;) after every phone number"
        '
        'txtOtherPhone
        '
        Me.txtOtherPhone.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtOtherPhone.Font = New System.Drawing.Font("Segoe UI", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOtherPhone.Location = New System.Drawing.Point(3, 237)
        Me.txtOtherPhone.Name = "txtOtherPhone"
        Me.txtOtherPhone.Size = New System.Drawing.Size(352, 24)
        Me.txtOtherPhone.TabIndex = 1
        '
        'RadLabel5
        '
        Me.RadLabel5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RadLabel5.Font = New System.Drawing.Font("Segoe UI", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel5.Location = New System.Drawing.Point(5, 213)
        Me.RadLabel5.Name = "RadLabel5"
        Me.RadLabel5.Size = New System.Drawing.Size(162, 22)
        Me.RadLabel5.TabIndex = 0
        Me.RadLabel5.Text = "Or Enter Phone Numbers"
        '
        'RadGroupBox1
        '
        Me.RadGroupBox1.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RadGroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RadGroupBox1.Controls.Add(Me.lblPropertyAddress)
        Me.RadGroupBox1.Controls.Add(Me.lblLoanAmount)
        Me.RadGroupBox1.Controls.Add(Me.lblSalesPrice)
        Me.RadGroupBox1.Controls.Add(Me.lblClosingDate)
        Me.RadGroupBox1.Controls.Add(Me.lblFileNo)
        Me.RadGroupBox1.Controls.Add(Me.RadLabel11)
        Me.RadGroupBox1.Controls.Add(Me.RadLabel10)
        Me.RadGroupBox1.Controls.Add(Me.RadLabel9)
        Me.RadGroupBox1.Controls.Add(Me.RadLabel8)
        Me.RadGroupBox1.Controls.Add(Me.RadLabel7)
        Me.RadGroupBox1.Font = New System.Drawing.Font("Segoe UI", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadGroupBox1.HeaderText = "File Information"
        Me.RadGroupBox1.Location = New System.Drawing.Point(14, 393)
        Me.RadGroupBox1.Name = "RadGroupBox1"
        Me.RadGroupBox1.Size = New System.Drawing.Size(972, 142)
        Me.RadGroupBox1.TabIndex = 9
        Me.RadGroupBox1.Text = "File Information"
        '
        'lblPropertyAddress
        '
        Me.lblPropertyAddress.Font = New System.Drawing.Font("Segoe UI", 10.25!, System.Drawing.FontStyle.Bold)
        Me.lblPropertyAddress.Location = New System.Drawing.Point(370, 40)
        Me.lblPropertyAddress.Name = "lblPropertyAddress"
        Me.lblPropertyAddress.Size = New System.Drawing.Size(2, 2)
        Me.lblPropertyAddress.TabIndex = 10
        '
        'lblLoanAmount
        '
        Me.lblLoanAmount.Font = New System.Drawing.Font("Segoe UI", 10.25!, System.Drawing.FontStyle.Bold)
        Me.lblLoanAmount.Location = New System.Drawing.Point(370, 119)
        Me.lblLoanAmount.Name = "lblLoanAmount"
        Me.lblLoanAmount.Size = New System.Drawing.Size(2, 2)
        Me.lblLoanAmount.TabIndex = 9
        '
        'lblSalesPrice
        '
        Me.lblSalesPrice.Font = New System.Drawing.Font("Segoe UI", 10.25!, System.Drawing.FontStyle.Bold)
        Me.lblSalesPrice.Location = New System.Drawing.Point(27, 119)
        Me.lblSalesPrice.Name = "lblSalesPrice"
        Me.lblSalesPrice.Size = New System.Drawing.Size(2, 2)
        Me.lblSalesPrice.TabIndex = 8
        '
        'lblClosingDate
        '
        Me.lblClosingDate.Font = New System.Drawing.Font("Segoe UI", 10.25!, System.Drawing.FontStyle.Bold)
        Me.lblClosingDate.Location = New System.Drawing.Point(27, 80)
        Me.lblClosingDate.Name = "lblClosingDate"
        Me.lblClosingDate.Size = New System.Drawing.Size(2, 2)
        Me.lblClosingDate.TabIndex = 7
        '
        'lblFileNo
        '
        Me.lblFileNo.Font = New System.Drawing.Font("Segoe UI", 10.25!, System.Drawing.FontStyle.Bold)
        Me.lblFileNo.Location = New System.Drawing.Point(27, 40)
        Me.lblFileNo.Name = "lblFileNo"
        Me.lblFileNo.Size = New System.Drawing.Size(38, 22)
        Me.lblFileNo.TabIndex = 6
        Me.lblFileNo.Text = "test\"
        '
        'RadLabel11
        '
        Me.RadLabel11.Font = New System.Drawing.Font("Segoe UI", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel11.Location = New System.Drawing.Point(341, 101)
        Me.RadLabel11.Name = "RadLabel11"
        Me.RadLabel11.Size = New System.Drawing.Size(94, 22)
        Me.RadLabel11.TabIndex = 5
        Me.RadLabel11.Text = "Loan Amount:"
        '
        'RadLabel10
        '
        Me.RadLabel10.Font = New System.Drawing.Font("Segoe UI", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel10.Location = New System.Drawing.Point(341, 21)
        Me.RadLabel10.Name = "RadLabel10"
        Me.RadLabel10.Size = New System.Drawing.Size(116, 22)
        Me.RadLabel10.TabIndex = 4
        Me.RadLabel10.Text = "Property Address:"
        '
        'RadLabel9
        '
        Me.RadLabel9.Font = New System.Drawing.Font("Segoe UI", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel9.Location = New System.Drawing.Point(10, 101)
        Me.RadLabel9.Name = "RadLabel9"
        Me.RadLabel9.Size = New System.Drawing.Size(75, 22)
        Me.RadLabel9.TabIndex = 3
        Me.RadLabel9.Text = "Sales Price:"
        '
        'RadLabel8
        '
        Me.RadLabel8.Font = New System.Drawing.Font("Segoe UI", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel8.Location = New System.Drawing.Point(10, 61)
        Me.RadLabel8.Name = "RadLabel8"
        Me.RadLabel8.Size = New System.Drawing.Size(89, 22)
        Me.RadLabel8.TabIndex = 2
        Me.RadLabel8.Text = "Closing Date:"
        '
        'RadLabel7
        '
        Me.RadLabel7.Font = New System.Drawing.Font("Segoe UI", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel7.Location = New System.Drawing.Point(10, 21)
        Me.RadLabel7.Name = "RadLabel7"
        Me.RadLabel7.Size = New System.Drawing.Size(54, 22)
        Me.RadLabel7.TabIndex = 1
        Me.RadLabel7.Text = "File No:"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.Font = New System.Drawing.Font("Segoe UI", 10.25!, System.Drawing.FontStyle.Bold)
        Me.btnCancel.ImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCancel.ImageKey = "cancel.ico"
        Me.btnCancel.Location = New System.Drawing.Point(895, 541)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(89, 42)
        Me.btnCancel.TabIndex = 11
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "cancel.ico")
        Me.ImageList1.Images.SetKeyName(1, "next.ico")
        Me.ImageList1.Images.SetKeyName(2, "submit.png")
        '
        'btnSend
        '
        Me.btnSend.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSend.Font = New System.Drawing.Font("Segoe UI", 10.25!, System.Drawing.FontStyle.Bold)
        Me.btnSend.ImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSend.ImageKey = "submit.png"
        Me.btnSend.Location = New System.Drawing.Point(749, 541)
        Me.btnSend.Name = "btnSend"
        Me.btnSend.Size = New System.Drawing.Size(139, 42)
        Me.btnSend.TabIndex = 12
        Me.btnSend.Text = "Send" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(Save in File Notes)"
        Me.btnSend.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        '
        'RadGroupBox2
        '
        Me.RadGroupBox2.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RadGroupBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RadGroupBox2.Controls.Add(Me.radPhoneList)
        Me.RadGroupBox2.Controls.Add(Me.RadLabel6)
        Me.RadGroupBox2.Controls.Add(Me.RadLabel5)
        Me.RadGroupBox2.Controls.Add(Me.txtOtherPhone)
        Me.RadGroupBox2.Font = New System.Drawing.Font("Segoe UI", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadGroupBox2.HeaderText = "Send To"
        Me.RadGroupBox2.Location = New System.Drawing.Point(449, 3)
        Me.RadGroupBox2.Name = "RadGroupBox2"
        Me.RadGroupBox2.Size = New System.Drawing.Size(501, 288)
        Me.RadGroupBox2.TabIndex = 14
        Me.RadGroupBox2.Text = "Send To"
        '
        'chkSaveMsgTemplate
        '
        Me.chkSaveMsgTemplate.Location = New System.Drawing.Point(8, 167)
        Me.chkSaveMsgTemplate.Name = "chkSaveMsgTemplate"
        Me.chkSaveMsgTemplate.Size = New System.Drawing.Size(154, 18)
        Me.chkSaveMsgTemplate.TabIndex = 15
        Me.chkSaveMsgTemplate.Text = "Save Message as Template"
        '
        'btnSelTemplate
        '
        Me.btnSelTemplate.Font = New System.Drawing.Font("Segoe UI", 10.25!)
        Me.btnSelTemplate.Location = New System.Drawing.Point(195, 167)
        Me.btnSelTemplate.Name = "btnSelTemplate"
        Me.btnSelTemplate.Size = New System.Drawing.Size(209, 28)
        Me.btnSelTemplate.TabIndex = 16
        Me.btnSelTemplate.Text = "Select Message from Template"
        '
        'ServerTextControl1
        '
        Me.ServerTextControl1.SpellChecker = Nothing
        '
        'RadPageView1
        '
        Me.RadPageView1.Controls.Add(Me.rpvpTextMessage)
        Me.RadPageView1.Location = New System.Drawing.Point(13, 43)
        Me.RadPageView1.Name = "RadPageView1"
        Me.RadPageView1.SelectedPage = Me.rpvpTextMessage
        Me.RadPageView1.Size = New System.Drawing.Size(982, 342)
        Me.RadPageView1.TabIndex = 17
        '
        'rpvpTextMessage
        '
        Me.rpvpTextMessage.Controls.Add(Me.RadGroupBox2)
        Me.rpvpTextMessage.Controls.Add(Me.RadLabel1)
        Me.rpvpTextMessage.Controls.Add(Me.btnSelTemplate)
        Me.rpvpTextMessage.Controls.Add(Me.txtMessage)
        Me.rpvpTextMessage.Controls.Add(Me.chkSaveMsgTemplate)
        Me.rpvpTextMessage.Controls.Add(Me.RadLabel2)
        Me.rpvpTextMessage.Controls.Add(Me.RadLabel3)
        Me.rpvpTextMessage.Controls.Add(Me.btnCloudBrowse)
        Me.rpvpTextMessage.Controls.Add(Me.txtAttachFile)
        Me.rpvpTextMessage.Controls.Add(Me.btnBrowse)
        Me.rpvpTextMessage.Controls.Add(Me.RadLabel4)
        Me.rpvpTextMessage.ItemSize = New System.Drawing.SizeF(84.0!, 28.0!)
        Me.rpvpTextMessage.Location = New System.Drawing.Point(10, 37)
        Me.rpvpTextMessage.Name = "rpvpTextMessage"
        Me.rpvpTextMessage.Size = New System.Drawing.Size(961, 294)
        Me.rpvpTextMessage.Text = "Text Message"
        '
        'btnSendNoFileNotes
        '
        Me.btnSendNoFileNotes.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSendNoFileNotes.Font = New System.Drawing.Font("Segoe UI", 10.25!, System.Drawing.FontStyle.Bold)
        Me.btnSendNoFileNotes.ImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSendNoFileNotes.ImageKey = "submit.png"
        Me.btnSendNoFileNotes.Location = New System.Drawing.Point(12, 541)
        Me.btnSendNoFileNotes.Name = "btnSendNoFileNotes"
        Me.btnSendNoFileNotes.Size = New System.Drawing.Size(112, 42)
        Me.btnSendNoFileNotes.TabIndex = 18
        Me.btnSendNoFileNotes.Text = "Send " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(No File Notes)"
        Me.btnSendNoFileNotes.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        '
        '_textControl
        '
        Me._textControl.Font = New System.Drawing.Font("Arial", 10.0!)
        Me._textControl.Location = New System.Drawing.Point(169, 42)
        Me._textControl.Name = "_textControl"
        Me._textControl.Size = New System.Drawing.Size(171, 72)
        Me._textControl.TabIndex = 0
        Me._textControl.Text = "TextControl1"
        Me._textControl.UserNames = Nothing
        '
        'SpeedText
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(998, 583)
        Me.Controls.Add(Me.RadGroupBox1)
        Me.Controls.Add(Me.btnSendNoFileNotes)
        Me.Controls.Add(Me.RadPageView1)
        Me.Controls.Add(Me.btnSend)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.ErrMessage)
        Me.Name = "SpeedText"
        Me.RootElement.ApplyShapeToControl = True
        Me.Text = " Speed Text"
        CType(Me.ErrMessage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMessage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.txtMessage.ResumeLayout(False)
        Me.txtMessage.PerformLayout()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAttachFile, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnBrowse, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnCloudBrowse, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.radPhoneList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOtherPhone, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadGroupBox1.ResumeLayout(False)
        Me.RadGroupBox1.PerformLayout()
        CType(Me.lblPropertyAddress, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblLoanAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSalesPrice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblClosingDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblFileNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnCancel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnSend, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGroupBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadGroupBox2.ResumeLayout(False)
        Me.RadGroupBox2.PerformLayout()
        CType(Me.chkSaveMsgTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnSelTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadPageView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadPageView1.ResumeLayout(False)
        Me.rpvpTextMessage.ResumeLayout(False)
        Me.rpvpTextMessage.PerformLayout()
        CType(Me.btnSendNoFileNotes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ErrMessage As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel1 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents txtMessage As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel2 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel3 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents txtAttachFile As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents btnBrowse As Telerik.WinControls.UI.RadButton
    Friend WithEvents RadLabel4 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents radPhoneList As Telerik.WinControls.UI.RadCheckedListBox
    Friend WithEvents RadLabel6 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents txtOtherPhone As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel5 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadGroupBox1 As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents lblPropertyAddress As Telerik.WinControls.UI.RadLabel
    Friend WithEvents lblLoanAmount As Telerik.WinControls.UI.RadLabel
    Friend WithEvents lblSalesPrice As Telerik.WinControls.UI.RadLabel
    Friend WithEvents lblClosingDate As Telerik.WinControls.UI.RadLabel
    Friend WithEvents lblFileNo As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel11 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel10 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel9 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel8 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel7 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents btnCancel As Telerik.WinControls.UI.RadButton
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents btnSend As Telerik.WinControls.UI.RadButton
    Friend WithEvents btnCloudBrowse As Telerik.WinControls.UI.RadButton
    Friend WithEvents RadThemeManager1 As Telerik.WinControls.RadThemeManager
    Friend WithEvents RadGroupBox2 As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents chkSaveMsgTemplate As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents btnSelTemplate As Telerik.WinControls.UI.RadButton
    Friend WithEvents ServerTextControl1 As TXTextControl.ServerTextControl
    Friend WithEvents RadDesktopAlert1 As Telerik.WinControls.UI.RadDesktopAlert
    Friend WithEvents RadPageView1 As Telerik.WinControls.UI.RadPageView
    Friend WithEvents rpvpTextMessage As Telerik.WinControls.UI.RadPageViewPage
    Friend WithEvents btnSendNoFileNotes As Telerik.WinControls.UI.RadButton
    Friend WithEvents _textControl As TXTextControl.TextControl
End Class
