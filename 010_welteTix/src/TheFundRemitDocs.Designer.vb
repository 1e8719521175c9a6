<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TheFundRemitDocs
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
        Dim GridViewCommandColumn2 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim GridViewTextBoxColumn2 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim TableViewDefinition2 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim GridViewCommandColumn1 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim GridViewTextBoxColumn1 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim TableViewDefinition1 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim GridViewCheckBoxColumn1 As Telerik.WinControls.UI.GridViewCheckBoxColumn = New Telerik.WinControls.UI.GridViewCheckBoxColumn()
        Dim GridViewTextBoxColumn3 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewCommandColumn3 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim TableViewDefinition5 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim GridViewCommandColumn5 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim GridViewTextBoxColumn6 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim TableViewDefinition6 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim GridViewTextBoxColumn7 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewCommandColumn4 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim TableViewDefinition7 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim GridViewTextBoxColumn8 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn9 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn10 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn11 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn12 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn13 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn14 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim TableViewDefinition8 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim GridViewTextBoxColumn15 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn16 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewDecimalColumn1 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewDecimalColumn2 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewTextBoxColumn24 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewCommandColumn6 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim TableViewDefinition9 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim documents As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim mortgagee As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim RadListDataItem2 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Me.btnOwner = New Telerik.WinControls.UI.RadButton()
        Me.btnLoan = New Telerik.WinControls.UI.RadButton()
        Me.RadLabel3 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel2 = New Telerik.WinControls.UI.RadLabel()
        Me.uxLoanDocs = New Telerik.WinControls.UI.RadGridView()
        Me.uxOwnerDocs = New Telerik.WinControls.UI.RadGridView()
        Me.rbOtherDocuments = New Telerik.WinControls.UI.RadRadioButton()
        Me.rbPolicyDocument = New Telerik.WinControls.UI.RadRadioButton()
        Me.uxAttachDocumentsGridView = New Telerik.WinControls.UI.RadGridView()
        Me.btnRemit = New Telerik.WinControls.UI.RadButton()
        Me.uxUploadDocumentsButton = New Telerik.WinControls.UI.RadButton()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.btnRatingDoc = New Telerik.WinControls.UI.RadButton()
        Me.RadLabel1 = New Telerik.WinControls.UI.RadLabel()
        Me.rgPolicyRating = New Telerik.WinControls.UI.RadGridView()
        Me.pnlDocuments = New Telerik.WinControls.UI.RadPanel()
        Me.rgvDocuments = New Telerik.WinControls.UI.RadGridView()
        Me.btnNext = New Telerik.WinControls.UI.RadButton()
        Me.pnlInfo = New Telerik.WinControls.UI.RadPanel()
        Me.RadPanel1 = New Telerik.WinControls.UI.RadPanel()
        Me.rgPremiumData = New Telerik.WinControls.UI.RadGridView()
        Me.RadGroupBox2 = New Telerik.WinControls.UI.RadGroupBox()
        Me.rgEndorsements = New Telerik.WinControls.UI.RadGridView()
        Me.RadLabel7 = New Telerik.WinControls.UI.RadLabel()
        Me.RadGroupBox1 = New Telerik.WinControls.UI.RadGroupBox()
        Me.RadLabel14 = New Telerik.WinControls.UI.RadLabel()
        Me.uxOrigEffDate = New Telerik.WinControls.UI.RadDateTimePicker()
        Me.uxMortgModification = New Telerik.WinControls.UI.RadCheckBox()
        Me.uxOrigUnderwriter = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel9 = New Telerik.WinControls.UI.RadLabel()
        Me.uxOrigPolNumber = New Telerik.WinControls.UI.RadTextBox()
        Me.uxOrigPolicyType = New Telerik.WinControls.UI.RadDropDownList()
        Me.uxUnpaidBalance = New Telerik.WinControls.UI.RadSpinEditor()
        Me.RadLabel13 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel16 = New Telerik.WinControls.UI.RadLabel()
        Me.labelpolNum = New Telerik.WinControls.UI.RadLabel()
        Me.pnlPriorPolicy = New Telerik.WinControls.UI.RadGroupBox()
        Me.uxDocSelect = New Telerik.WinControls.UI.RadButton()
        Me.uxPriorDocname = New Telerik.WinControls.UI.RadTextBox()
        Me.uxPriorPolicyDocument = New Telerik.WinControls.UI.RadLabel()
        Me.uxPriorUnderwriter = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel6 = New Telerik.WinControls.UI.RadLabel()
        Me.uxPriorPolicyNumber = New Telerik.WinControls.UI.RadTextBox()
        Me.uxPriorPolicyType = New Telerik.WinControls.UI.RadDropDownList()
        Me.uxPriorUsedAmount = New Telerik.WinControls.UI.RadSpinEditor()
        Me.RadLabel5 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel4 = New Telerik.WinControls.UI.RadLabel()
        Me.uxPriorExposureAmount = New Telerik.WinControls.UI.RadSpinEditor()
        Me.RadLabel8 = New Telerik.WinControls.UI.RadLabel()
        Me.uxEffectiveDate = New Telerik.WinControls.UI.RadDateTimePicker()
        Me.RadLabel10 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel11 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel12 = New Telerik.WinControls.UI.RadLabel()
        CType(Me.btnOwner, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnLoan, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxLoanDocs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxLoanDocs.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxOwnerDocs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxOwnerDocs.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rbOtherDocuments, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rbPolicyDocument, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxAttachDocumentsGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxAttachDocumentsGridView.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnRemit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxUploadDocumentsButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnRatingDoc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rgPolicyRating, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rgPolicyRating.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlDocuments, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlDocuments.SuspendLayout()
        CType(Me.rgvDocuments, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rgvDocuments.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnNext, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlInfo.SuspendLayout()
        CType(Me.RadPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadPanel1.SuspendLayout()
        CType(Me.rgPremiumData, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rgPremiumData.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGroupBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadGroupBox2.SuspendLayout()
        CType(Me.rgEndorsements, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rgEndorsements.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadGroupBox1.SuspendLayout()
        CType(Me.RadLabel14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxOrigEffDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxMortgModification, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxOrigUnderwriter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxOrigPolNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxOrigPolicyType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxUnpaidBalance, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.labelpolNum, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlPriorPolicy, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlPriorPolicy.SuspendLayout()
        CType(Me.uxDocSelect, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxPriorDocname, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxPriorPolicyDocument, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxPriorUnderwriter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxPriorPolicyNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxPriorPolicyType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxPriorUsedAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxPriorExposureAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxEffectiveDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnOwner
        '
        Me.btnOwner.Image = My.Resources.Resources.right_Arrow
        Me.btnOwner.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnOwner.Location = New System.Drawing.Point(680, 321)
        Me.btnOwner.Name = "btnOwner"
        Me.btnOwner.Size = New System.Drawing.Size(35, 37)
        Me.btnOwner.TabIndex = 70
        Me.btnOwner.TabStop = False
        CType(Me.btnOwner.GetChildAt(0), Telerik.WinControls.UI.RadButtonElement).Image = My.Resources.Resources.right_Arrow
        CType(Me.btnOwner.GetChildAt(0), Telerik.WinControls.UI.RadButtonElement).ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        CType(Me.btnOwner.GetChildAt(0).GetChildAt(0), Telerik.WinControls.Primitives.FillPrimitive).Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        '
        'btnLoan
        '
        Me.btnLoan.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnLoan.Image = My.Resources.Resources.right_Arrow
        Me.btnLoan.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnLoan.Location = New System.Drawing.Point(675, 121)
        Me.btnLoan.Name = "btnLoan"
        Me.btnLoan.Size = New System.Drawing.Size(35, 37)
        Me.btnLoan.TabIndex = 69
        Me.btnLoan.TabStop = False
        CType(Me.btnLoan.GetChildAt(0), Telerik.WinControls.UI.RadButtonElement).Image = My.Resources.Resources.right_Arrow
        CType(Me.btnLoan.GetChildAt(0), Telerik.WinControls.UI.RadButtonElement).ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        CType(Me.btnLoan.GetChildAt(0).GetChildAt(0), Telerik.WinControls.Primitives.FillPrimitive).Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        '
        'RadLabel3
        '
        Me.RadLabel3.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel3.Location = New System.Drawing.Point(722, 234)
        Me.RadLabel3.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel3.Name = "RadLabel3"
        Me.RadLabel3.Size = New System.Drawing.Size(123, 21)
        Me.RadLabel3.TabIndex = 68
        Me.RadLabel3.Text = "Owner Documents:"
        '
        'RadLabel2
        '
        Me.RadLabel2.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel2.Location = New System.Drawing.Point(722, 18)
        Me.RadLabel2.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel2.Name = "RadLabel2"
        Me.RadLabel2.Size = New System.Drawing.Size(112, 21)
        Me.RadLabel2.TabIndex = 67
        Me.RadLabel2.Text = "Loan Documents:"
        '
        'uxLoanDocs
        '
        Me.uxLoanDocs.AutoScroll = True
        Me.uxLoanDocs.Font = New System.Drawing.Font("Segoe UI", 10.25!)
        Me.uxLoanDocs.Location = New System.Drawing.Point(721, 44)
        '
        '
        '
        Me.uxLoanDocs.MasterTemplate.AllowAddNewRow = False
        Me.uxLoanDocs.MasterTemplate.AllowDeleteRow = False
        Me.uxLoanDocs.MasterTemplate.AllowDragToGroup = False
        GridViewCommandColumn2.HeaderText = ""
        GridViewCommandColumn2.Image = My.Resources.Resources.delete
        GridViewCommandColumn2.Name = "Remove"
        GridViewCommandColumn2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        GridViewCommandColumn2.Width = 30
        GridViewTextBoxColumn2.FieldName = "DocName"
        GridViewTextBoxColumn2.HeaderText = "Document Name"
        GridViewTextBoxColumn2.Name = "DocName"
        GridViewTextBoxColumn2.ReadOnly = True
        GridViewTextBoxColumn2.Width = 500
        Me.uxLoanDocs.MasterTemplate.Columns.Add(GridViewCommandColumn2)
        Me.uxLoanDocs.MasterTemplate.Columns.Add(GridViewTextBoxColumn2)
        Me.uxLoanDocs.MasterTemplate.EnableGrouping = False
        Me.uxLoanDocs.MasterTemplate.ViewDefinition = TableViewDefinition2
        Me.uxLoanDocs.Name = "uxLoanDocs"
        Me.uxLoanDocs.Size = New System.Drawing.Size(442, 174)
        Me.uxLoanDocs.TabIndex = 66
        '
        'uxOwnerDocs
        '
        Me.uxOwnerDocs.AutoScroll = True
        Me.uxOwnerDocs.Font = New System.Drawing.Font("Segoe UI", 10.25!)
        Me.uxOwnerDocs.Location = New System.Drawing.Point(721, 258)
        '
        '
        '
        Me.uxOwnerDocs.MasterTemplate.AllowAddNewRow = False
        Me.uxOwnerDocs.MasterTemplate.AllowDeleteRow = False
        Me.uxOwnerDocs.MasterTemplate.AllowDragToGroup = False
        GridViewCommandColumn1.FieldName = "Remove"
        GridViewCommandColumn1.HeaderText = ""
        GridViewCommandColumn1.Image = My.Resources.Resources.delete
        GridViewCommandColumn1.Name = "Remove"
        GridViewCommandColumn1.Width = 30
        GridViewTextBoxColumn1.FieldName = "DocName"
        GridViewTextBoxColumn1.HeaderText = "Document Name"
        GridViewTextBoxColumn1.Name = "DocName"
        GridViewTextBoxColumn1.ReadOnly = True
        GridViewTextBoxColumn1.Width = 500
        Me.uxOwnerDocs.MasterTemplate.Columns.Add(GridViewCommandColumn1)
        Me.uxOwnerDocs.MasterTemplate.Columns.Add(GridViewTextBoxColumn1)
        Me.uxOwnerDocs.MasterTemplate.EnableGrouping = False
        Me.uxOwnerDocs.MasterTemplate.ViewDefinition = TableViewDefinition1
        Me.uxOwnerDocs.Name = "uxOwnerDocs"
        Me.uxOwnerDocs.Size = New System.Drawing.Size(442, 174)
        Me.uxOwnerDocs.TabIndex = 65
        '
        'rbOtherDocuments
        '
        Me.rbOtherDocuments.BackColor = System.Drawing.Color.Transparent
        Me.rbOtherDocuments.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.rbOtherDocuments.Location = New System.Drawing.Point(348, 15)
        Me.rbOtherDocuments.Name = "rbOtherDocuments"
        Me.rbOtherDocuments.Size = New System.Drawing.Size(128, 21)
        Me.rbOtherDocuments.TabIndex = 64
        Me.rbOtherDocuments.TabStop = False
        Me.rbOtherDocuments.Text = "Other Documents"
        '
        'rbPolicyDocument
        '
        Me.rbPolicyDocument.BackColor = System.Drawing.Color.Transparent
        Me.rbPolicyDocument.CheckState = System.Windows.Forms.CheckState.Checked
        Me.rbPolicyDocument.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.rbPolicyDocument.Location = New System.Drawing.Point(217, 15)
        Me.rbPolicyDocument.Name = "rbPolicyDocument"
        Me.rbPolicyDocument.Size = New System.Drawing.Size(129, 21)
        Me.rbPolicyDocument.TabIndex = 63
        Me.rbPolicyDocument.Text = "Policy Documents"
        Me.rbPolicyDocument.ToggleState = Telerik.WinControls.Enumerations.ToggleState.[On]
        '
        'uxAttachDocumentsGridView
        '
        Me.uxAttachDocumentsGridView.AutoScroll = True
        Me.uxAttachDocumentsGridView.Font = New System.Drawing.Font("Segoe UI", 10.25!)
        Me.uxAttachDocumentsGridView.Location = New System.Drawing.Point(11, 38)
        '
        '
        '
        Me.uxAttachDocumentsGridView.MasterTemplate.AllowAddNewRow = False
        Me.uxAttachDocumentsGridView.MasterTemplate.AllowDeleteRow = False
        Me.uxAttachDocumentsGridView.MasterTemplate.AllowDragToGroup = False
        Me.uxAttachDocumentsGridView.MasterTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        GridViewCheckBoxColumn1.FieldName = "Selected"
        GridViewCheckBoxColumn1.HeaderText = ""
        GridViewCheckBoxColumn1.IsVisible = False
        GridViewCheckBoxColumn1.Name = "Selected"
        GridViewCheckBoxColumn1.Width = 29
        GridViewTextBoxColumn3.FieldName = "DocName"
        GridViewTextBoxColumn3.HeaderText = "Document Name"
        GridViewTextBoxColumn3.Name = "DocName"
        GridViewTextBoxColumn3.ReadOnly = True
        GridViewTextBoxColumn3.Width = 590
        GridViewCommandColumn3.DefaultText = "View"
        GridViewCommandColumn3.FieldName = "View"
        GridViewCommandColumn3.HeaderText = ""
        GridViewCommandColumn3.Name = "View"
        GridViewCommandColumn3.UseDefaultText = True
        GridViewCommandColumn3.Width = 48
        Me.uxAttachDocumentsGridView.MasterTemplate.Columns.Add(GridViewCheckBoxColumn1)
        Me.uxAttachDocumentsGridView.MasterTemplate.Columns.Add(GridViewTextBoxColumn3)
        Me.uxAttachDocumentsGridView.MasterTemplate.Columns.Add(GridViewCommandColumn3)
        Me.uxAttachDocumentsGridView.MasterTemplate.EnableGrouping = False
        Me.uxAttachDocumentsGridView.MasterTemplate.MultiSelect = True
        Me.uxAttachDocumentsGridView.MasterTemplate.ViewDefinition = TableViewDefinition5
        Me.uxAttachDocumentsGridView.Name = "uxAttachDocumentsGridView"
        Me.uxAttachDocumentsGridView.Size = New System.Drawing.Size(658, 489)
        Me.uxAttachDocumentsGridView.TabIndex = 57
        Me.uxAttachDocumentsGridView.Visible = False
        '
        'btnRemit
        '
        Me.btnRemit.Font = New System.Drawing.Font("Segoe UI", 10.25!)
        Me.btnRemit.Location = New System.Drawing.Point(922, 588)
        Me.btnRemit.Name = "btnRemit"
        Me.btnRemit.Size = New System.Drawing.Size(111, 31)
        Me.btnRemit.TabIndex = 59
        Me.btnRemit.Text = "Remit"
        '
        'uxUploadDocumentsButton
        '
        Me.uxUploadDocumentsButton.AutoSize = True
        Me.uxUploadDocumentsButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.uxUploadDocumentsButton.Location = New System.Drawing.Point(706, 45)
        Me.uxUploadDocumentsButton.Margin = New System.Windows.Forms.Padding(1)
        Me.uxUploadDocumentsButton.Name = "uxUploadDocumentsButton"
        Me.uxUploadDocumentsButton.Size = New System.Drawing.Size(2, 2)
        Me.uxUploadDocumentsButton.TabIndex = 56
        Me.uxUploadDocumentsButton.TabStop = False
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'btnRatingDoc
        '
        Me.btnRatingDoc.Image = My.Resources.Resources.right_Arrow
        Me.btnRatingDoc.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnRatingDoc.Location = New System.Drawing.Point(680, 478)
        Me.btnRatingDoc.Name = "btnRatingDoc"
        Me.btnRatingDoc.Size = New System.Drawing.Size(35, 37)
        Me.btnRatingDoc.TabIndex = 75
        Me.btnRatingDoc.TabStop = False
        CType(Me.btnRatingDoc.GetChildAt(0), Telerik.WinControls.UI.RadButtonElement).Image = My.Resources.Resources.right_Arrow
        CType(Me.btnRatingDoc.GetChildAt(0), Telerik.WinControls.UI.RadButtonElement).ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        CType(Me.btnRatingDoc.GetChildAt(0).GetChildAt(0), Telerik.WinControls.Primitives.FillPrimitive).Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        '
        'RadLabel1
        '
        Me.RadLabel1.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel1.Location = New System.Drawing.Point(721, 436)
        Me.RadLabel1.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel1.Name = "RadLabel1"
        Me.RadLabel1.Size = New System.Drawing.Size(155, 21)
        Me.RadLabel1.TabIndex = 74
        Me.RadLabel1.Text = "Policy Rating Document:"
        '
        'rgPolicyRating
        '
        Me.rgPolicyRating.AutoScroll = True
        Me.rgPolicyRating.Font = New System.Drawing.Font("Segoe UI", 10.25!)
        Me.rgPolicyRating.Location = New System.Drawing.Point(722, 458)
        '
        '
        '
        Me.rgPolicyRating.MasterTemplate.AllowAddNewRow = False
        Me.rgPolicyRating.MasterTemplate.AllowDeleteRow = False
        Me.rgPolicyRating.MasterTemplate.AllowDragToGroup = False
        GridViewCommandColumn5.FieldName = "Remove"
        GridViewCommandColumn5.HeaderText = ""
        GridViewCommandColumn5.Image = My.Resources.Resources.delete
        GridViewCommandColumn5.Name = "Remove"
        GridViewCommandColumn5.Width = 30
        GridViewTextBoxColumn6.FieldName = "DocName"
        GridViewTextBoxColumn6.HeaderText = "Document Name"
        GridViewTextBoxColumn6.Name = "DocName"
        GridViewTextBoxColumn6.ReadOnly = True
        GridViewTextBoxColumn6.Width = 500
        Me.rgPolicyRating.MasterTemplate.Columns.Add(GridViewCommandColumn5)
        Me.rgPolicyRating.MasterTemplate.Columns.Add(GridViewTextBoxColumn6)
        Me.rgPolicyRating.MasterTemplate.EnableGrouping = False
        Me.rgPolicyRating.MasterTemplate.ShowColumnHeaders = False
        Me.rgPolicyRating.MasterTemplate.ShowRowHeaderColumn = False
        Me.rgPolicyRating.MasterTemplate.ViewDefinition = TableViewDefinition6
        Me.rgPolicyRating.Name = "rgPolicyRating"
        Me.rgPolicyRating.Size = New System.Drawing.Size(442, 67)
        Me.rgPolicyRating.TabIndex = 73
        '
        'pnlDocuments
        '
        Me.pnlDocuments.Controls.Add(Me.rgvDocuments)
        Me.pnlDocuments.Controls.Add(Me.btnRatingDoc)
        Me.pnlDocuments.Controls.Add(Me.rgPolicyRating)
        Me.pnlDocuments.Controls.Add(Me.uxUploadDocumentsButton)
        Me.pnlDocuments.Controls.Add(Me.RadLabel1)
        Me.pnlDocuments.Controls.Add(Me.uxAttachDocumentsGridView)
        Me.pnlDocuments.Controls.Add(Me.btnOwner)
        Me.pnlDocuments.Controls.Add(Me.rbPolicyDocument)
        Me.pnlDocuments.Controls.Add(Me.btnLoan)
        Me.pnlDocuments.Controls.Add(Me.rbOtherDocuments)
        Me.pnlDocuments.Controls.Add(Me.RadLabel3)
        Me.pnlDocuments.Controls.Add(Me.uxOwnerDocs)
        Me.pnlDocuments.Controls.Add(Me.RadLabel2)
        Me.pnlDocuments.Controls.Add(Me.uxLoanDocs)
        Me.pnlDocuments.Location = New System.Drawing.Point(12, 12)
        Me.pnlDocuments.Name = "pnlDocuments"
        Me.pnlDocuments.Size = New System.Drawing.Size(1189, 570)
        Me.pnlDocuments.TabIndex = 76
        '
        'rgvDocuments
        '
        Me.rgvDocuments.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.rgvDocuments.Location = New System.Drawing.Point(10, 41)
        '
        '
        '
        Me.rgvDocuments.MasterTemplate.AllowAddNewRow = False
        Me.rgvDocuments.MasterTemplate.AllowDeleteRow = False
        Me.rgvDocuments.MasterTemplate.AllowEditRow = False
        Me.rgvDocuments.MasterTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        GridViewTextBoxColumn7.FieldName = "DocName"
        GridViewTextBoxColumn7.HeaderText = "Document Name"
        GridViewTextBoxColumn7.Name = "DocName"
        GridViewTextBoxColumn7.Width = 551
        GridViewCommandColumn4.DefaultText = "View"
        GridViewCommandColumn4.FieldName = "View"
        GridViewCommandColumn4.HeaderText = ""
        GridViewCommandColumn4.Name = "View"
        GridViewCommandColumn4.UseDefaultText = True
        GridViewCommandColumn4.Width = 87
        Me.rgvDocuments.MasterTemplate.Columns.Add(GridViewTextBoxColumn7)
        Me.rgvDocuments.MasterTemplate.Columns.Add(GridViewCommandColumn4)
        Me.rgvDocuments.MasterTemplate.EnableGrouping = False
        Me.rgvDocuments.MasterTemplate.MultiSelect = True
        Me.rgvDocuments.MasterTemplate.ViewDefinition = TableViewDefinition7
        Me.rgvDocuments.Name = "rgvDocuments"
        Me.rgvDocuments.Size = New System.Drawing.Size(658, 489)
        Me.rgvDocuments.TabIndex = 76
        '
        'btnNext
        '
        Me.btnNext.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.btnNext.Location = New System.Drawing.Point(1039, 588)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Size = New System.Drawing.Size(110, 31)
        Me.btnNext.TabIndex = 43
        Me.btnNext.Text = "Next"
        '
        'pnlInfo
        '
        Me.pnlInfo.Controls.Add(Me.RadPanel1)
        Me.pnlInfo.Controls.Add(Me.RadGroupBox2)
        Me.pnlInfo.Controls.Add(Me.RadGroupBox1)
        Me.pnlInfo.Controls.Add(Me.pnlPriorPolicy)
        Me.pnlInfo.Location = New System.Drawing.Point(11, 5)
        Me.pnlInfo.Name = "pnlInfo"
        Me.pnlInfo.Size = New System.Drawing.Size(1188, 577)
        Me.pnlInfo.TabIndex = 77
        '
        'RadPanel1
        '
        Me.RadPanel1.Controls.Add(Me.rgPremiumData)
        Me.RadPanel1.Location = New System.Drawing.Point(15, 270)
        Me.RadPanel1.Name = "RadPanel1"
        Me.RadPanel1.Size = New System.Drawing.Size(1161, 75)
        Me.RadPanel1.TabIndex = 78
        '
        'rgPremiumData
        '
        Me.rgPremiumData.Font = New System.Drawing.Font("Segoe UI", 10.25!)
        Me.rgPremiumData.Location = New System.Drawing.Point(0, 0)
        '
        '
        '
        Me.rgPremiumData.MasterTemplate.AllowAddNewRow = False
        Me.rgPremiumData.MasterTemplate.AllowDeleteRow = False
        Me.rgPremiumData.MasterTemplate.AllowEditRow = False
        Me.rgPremiumData.MasterTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        GridViewTextBoxColumn8.FieldName = "policyEffDate"
        GridViewTextBoxColumn8.FormatString = "{0:MM/dd/yyyy}"
        GridViewTextBoxColumn8.HeaderText = "Policy Date"
        GridViewTextBoxColumn8.Name = "policyEffDate"
        GridViewTextBoxColumn8.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewTextBoxColumn8.Width = 166
        GridViewTextBoxColumn9.FieldName = "loanPremium"
        GridViewTextBoxColumn9.HeaderText = "Loan Premium"
        GridViewTextBoxColumn9.Name = "loanPremium"
        GridViewTextBoxColumn9.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewTextBoxColumn9.Width = 166
        GridViewTextBoxColumn10.FieldName = "loanRemitAmount"
        GridViewTextBoxColumn10.HeaderText = "Loan Remit Amount"
        GridViewTextBoxColumn10.Name = "loanRemitAmount"
        GridViewTextBoxColumn10.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewTextBoxColumn10.Width = 166
        GridViewTextBoxColumn11.FieldName = "ownerPremium"
        GridViewTextBoxColumn11.HeaderText = "Owner Premium"
        GridViewTextBoxColumn11.Name = "ownerPremium"
        GridViewTextBoxColumn11.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewTextBoxColumn11.Width = 166
        GridViewTextBoxColumn12.FieldName = "ownerRemitAmount"
        GridViewTextBoxColumn12.HeaderText = "Owner Remit Amount"
        GridViewTextBoxColumn12.Name = "ownerRemitAmount"
        GridViewTextBoxColumn12.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewTextBoxColumn12.Width = 147
        GridViewTextBoxColumn13.FieldName = "totalPremium"
        GridViewTextBoxColumn13.HeaderText = "Total Premium"
        GridViewTextBoxColumn13.Name = "totalPremium "
        GridViewTextBoxColumn13.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewTextBoxColumn13.Width = 148
        GridViewTextBoxColumn14.FieldName = "TotalRemitAmount"
        GridViewTextBoxColumn14.HeaderText = "Total Remit Amount"
        GridViewTextBoxColumn14.Name = "TotalRemitAmount"
        GridViewTextBoxColumn14.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewTextBoxColumn14.Width = 184
        Me.rgPremiumData.MasterTemplate.Columns.Add(GridViewTextBoxColumn8)
        Me.rgPremiumData.MasterTemplate.Columns.Add(GridViewTextBoxColumn9)
        Me.rgPremiumData.MasterTemplate.Columns.Add(GridViewTextBoxColumn10)
        Me.rgPremiumData.MasterTemplate.Columns.Add(GridViewTextBoxColumn11)
        Me.rgPremiumData.MasterTemplate.Columns.Add(GridViewTextBoxColumn12)
        Me.rgPremiumData.MasterTemplate.Columns.Add(GridViewTextBoxColumn13)
        Me.rgPremiumData.MasterTemplate.Columns.Add(GridViewTextBoxColumn14)
        Me.rgPremiumData.MasterTemplate.EnableGrouping = False
        Me.rgPremiumData.MasterTemplate.ViewDefinition = TableViewDefinition8
        Me.rgPremiumData.Name = "rgPremiumData"
        Me.rgPremiumData.Size = New System.Drawing.Size(1158, 72)
        Me.rgPremiumData.TabIndex = 0
        '
        'RadGroupBox2
        '
        Me.RadGroupBox2.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RadGroupBox2.Controls.Add(Me.rgEndorsements)
        Me.RadGroupBox2.Controls.Add(Me.RadLabel7)
        Me.RadGroupBox2.HeaderText = ""
        Me.RadGroupBox2.Location = New System.Drawing.Point(17, 361)
        Me.RadGroupBox2.Name = "RadGroupBox2"
        Me.RadGroupBox2.Size = New System.Drawing.Size(1164, 213)
        Me.RadGroupBox2.TabIndex = 60
        '
        'rgEndorsements
        '
        Me.rgEndorsements.Font = New System.Drawing.Font("Segoe UI", 10.25!)
        Me.rgEndorsements.Location = New System.Drawing.Point(8, 30)
        '
        '
        '
        Me.rgEndorsements.MasterTemplate.AllowAddNewRow = False
        Me.rgEndorsements.MasterTemplate.AllowDeleteRow = False
        Me.rgEndorsements.MasterTemplate.AllowEditRow = False
        Me.rgEndorsements.MasterTemplate.AutoGenerateColumns = False
        Me.rgEndorsements.MasterTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        GridViewTextBoxColumn15.FieldName = "Form_Desc"
        GridViewTextBoxColumn15.HeaderText = "Endorsement"
        GridViewTextBoxColumn15.Name = "Form_Desc"
        GridViewTextBoxColumn15.Width = 456
        GridViewTextBoxColumn16.FieldName = "policyCD"
        GridViewTextBoxColumn16.HeaderText = "Type"
        GridViewTextBoxColumn16.Name = "Type"
        GridViewTextBoxColumn16.Width = 49
        GridViewDecimalColumn1.FieldName = "Premium"
        GridViewDecimalColumn1.HeaderText = "Premium"
        GridViewDecimalColumn1.Name = "Premium"
        GridViewDecimalColumn1.Width = 88
        GridViewDecimalColumn2.FieldName = "Remittance"
        GridViewDecimalColumn2.HeaderText = "Remittance"
        GridViewDecimalColumn2.Name = "Remittance"
        GridViewDecimalColumn2.Width = 85
        GridViewTextBoxColumn24.HeaderText = "Document Name"
        GridViewTextBoxColumn24.Name = "DocName"
        GridViewTextBoxColumn24.Width = 354
        GridViewCommandColumn6.DefaultText = "Add Document"
        GridViewCommandColumn6.HeaderText = ""
        GridViewCommandColumn6.Name = "Document"
        GridViewCommandColumn6.UseDefaultText = True
        GridViewCommandColumn6.Width = 106
        Me.rgEndorsements.MasterTemplate.Columns.Add(GridViewTextBoxColumn15)
        Me.rgEndorsements.MasterTemplate.Columns.Add(GridViewTextBoxColumn16)
        Me.rgEndorsements.MasterTemplate.Columns.Add(GridViewDecimalColumn1)
        Me.rgEndorsements.MasterTemplate.Columns.Add(GridViewDecimalColumn2)
        Me.rgEndorsements.MasterTemplate.Columns.Add(GridViewTextBoxColumn24)
        Me.rgEndorsements.MasterTemplate.Columns.Add(GridViewCommandColumn6)
        Me.rgEndorsements.MasterTemplate.EnableGrouping = False
        Me.rgEndorsements.MasterTemplate.ViewDefinition = TableViewDefinition9
        Me.rgEndorsements.Name = "rgEndorsements"
        Me.rgEndorsements.Size = New System.Drawing.Size(1154, 173)
        Me.rgEndorsements.TabIndex = 0
        '
        'RadLabel7
        '
        Me.RadLabel7.Font = New System.Drawing.Font("Segoe UI", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel7.Location = New System.Drawing.Point(8, 7)
        Me.RadLabel7.Name = "RadLabel7"
        Me.RadLabel7.Size = New System.Drawing.Size(104, 22)
        Me.RadLabel7.TabIndex = 54
        Me.RadLabel7.Text = "Endorsements:"
        '
        'RadGroupBox1
        '
        Me.RadGroupBox1.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RadGroupBox1.Controls.Add(Me.RadLabel14)
        Me.RadGroupBox1.Controls.Add(Me.uxOrigEffDate)
        Me.RadGroupBox1.Controls.Add(Me.uxMortgModification)
        Me.RadGroupBox1.Controls.Add(Me.uxOrigUnderwriter)
        Me.RadGroupBox1.Controls.Add(Me.RadLabel9)
        Me.RadGroupBox1.Controls.Add(Me.uxOrigPolNumber)
        Me.RadGroupBox1.Controls.Add(Me.uxOrigPolicyType)
        Me.RadGroupBox1.Controls.Add(Me.uxUnpaidBalance)
        Me.RadGroupBox1.Controls.Add(Me.RadLabel13)
        Me.RadGroupBox1.Controls.Add(Me.RadLabel16)
        Me.RadGroupBox1.Controls.Add(Me.labelpolNum)
        Me.RadGroupBox1.HeaderText = ""
        Me.RadGroupBox1.Location = New System.Drawing.Point(649, 10)
        Me.RadGroupBox1.Name = "RadGroupBox1"
        Me.RadGroupBox1.Size = New System.Drawing.Size(455, 249)
        Me.RadGroupBox1.TabIndex = 55
        '
        'RadLabel14
        '
        Me.RadLabel14.Font = New System.Drawing.Font("Segoe UI", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel14.Location = New System.Drawing.Point(10, 36)
        Me.RadLabel14.Name = "RadLabel14"
        Me.RadLabel14.Size = New System.Drawing.Size(188, 22)
        Me.RadLabel14.TabIndex = 64
        Me.RadLabel14.Text = "Original policy Effective Date:"
        '
        'uxOrigEffDate
        '
        Me.uxOrigEffDate.Enabled = False
        Me.uxOrigEffDate.Font = New System.Drawing.Font("Segoe UI", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxOrigEffDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.uxOrigEffDate.Location = New System.Drawing.Point(201, 34)
        Me.uxOrigEffDate.Name = "uxOrigEffDate"
        Me.uxOrigEffDate.Size = New System.Drawing.Size(163, 24)
        Me.uxOrigEffDate.TabIndex = 38
        Me.uxOrigEffDate.TabStop = False
        Me.uxOrigEffDate.Text = "8/9/2019"
        Me.uxOrigEffDate.Value = New Date(2019, 8, 9, 23, 4, 20, 77)
        '
        'uxMortgModification
        '
        Me.uxMortgModification.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.uxMortgModification.Location = New System.Drawing.Point(35, 12)
        Me.uxMortgModification.Name = "uxMortgModification"
        Me.uxMortgModification.Size = New System.Drawing.Size(178, 21)
        Me.uxMortgModification.TabIndex = 37
        Me.uxMortgModification.Text = "Mortgage Modification?"
        '
        'uxOrigUnderwriter
        '
        Me.uxOrigUnderwriter.Enabled = False
        Me.uxOrigUnderwriter.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxOrigUnderwriter.Location = New System.Drawing.Point(202, 152)
        Me.uxOrigUnderwriter.Name = "uxOrigUnderwriter"
        Me.uxOrigUnderwriter.Size = New System.Drawing.Size(161, 23)
        Me.uxOrigUnderwriter.TabIndex = 42
        '
        'RadLabel9
        '
        Me.RadLabel9.Font = New System.Drawing.Font("Segoe UI", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel9.Location = New System.Drawing.Point(21, 152)
        Me.RadLabel9.Name = "RadLabel9"
        Me.RadLabel9.Size = New System.Drawing.Size(180, 22)
        Me.RadLabel9.TabIndex = 58
        Me.RadLabel9.Text = "Original policy Underwriter :"
        '
        'uxOrigPolNumber
        '
        Me.uxOrigPolNumber.Enabled = False
        Me.uxOrigPolNumber.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxOrigPolNumber.Location = New System.Drawing.Point(201, 93)
        Me.uxOrigPolNumber.Name = "uxOrigPolNumber"
        Me.uxOrigPolNumber.Size = New System.Drawing.Size(161, 23)
        Me.uxOrigPolNumber.TabIndex = 40
        '
        'uxOrigPolicyType
        '
        Me.uxOrigPolicyType.Enabled = False
        Me.uxOrigPolicyType.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        documents.Text = "Owners"
        mortgagee.Text = "Mortgagee"
        Me.uxOrigPolicyType.Items.Add(documents)
        Me.uxOrigPolicyType.Items.Add(mortgagee)
        Me.uxOrigPolicyType.Location = New System.Drawing.Point(201, 65)
        Me.uxOrigPolicyType.Name = "uxOrigPolicyType"
        Me.uxOrigPolicyType.Size = New System.Drawing.Size(161, 23)
        Me.uxOrigPolicyType.TabIndex = 39
        '
        'uxUnpaidBalance
        '
        Me.uxUnpaidBalance.DecimalPlaces = 2
        Me.uxUnpaidBalance.Enabled = False
        Me.uxUnpaidBalance.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxUnpaidBalance.Location = New System.Drawing.Point(202, 121)
        Me.uxUnpaidBalance.Maximum = New Decimal(New Integer() {276447231, 23283, 0, 0})
        Me.uxUnpaidBalance.Name = "uxUnpaidBalance"
        Me.uxUnpaidBalance.Size = New System.Drawing.Size(161, 23)
        Me.uxUnpaidBalance.TabIndex = 41
        Me.uxUnpaidBalance.ThousandsSeparator = True
        '
        'RadLabel13
        '
        Me.RadLabel13.Font = New System.Drawing.Font("Segoe UI", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel13.Location = New System.Drawing.Point(35, 121)
        Me.RadLabel13.Name = "RadLabel13"
        Me.RadLabel13.Size = New System.Drawing.Size(163, 22)
        Me.RadLabel13.TabIndex = 54
        Me.RadLabel13.Text = "Unpaid Principal balance:"
        '
        'RadLabel16
        '
        Me.RadLabel16.Font = New System.Drawing.Font("Segoe UI", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel16.Location = New System.Drawing.Point(65, 64)
        Me.RadLabel16.Name = "RadLabel16"
        Me.RadLabel16.Size = New System.Drawing.Size(132, 22)
        Me.RadLabel16.TabIndex = 33
        Me.RadLabel16.Text = "Original Policy Type:"
        '
        'labelpolNum
        '
        Me.labelpolNum.Font = New System.Drawing.Font("Segoe UI", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelpolNum.Location = New System.Drawing.Point(49, 93)
        Me.labelpolNum.Name = "labelpolNum"
        Me.labelpolNum.Size = New System.Drawing.Size(151, 22)
        Me.labelpolNum.TabIndex = 35
        Me.labelpolNum.Text = "Original policy number:"
        '
        'pnlPriorPolicy
        '
        Me.pnlPriorPolicy.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.pnlPriorPolicy.Controls.Add(Me.uxDocSelect)
        Me.pnlPriorPolicy.Controls.Add(Me.uxPriorDocname)
        Me.pnlPriorPolicy.Controls.Add(Me.uxPriorPolicyDocument)
        Me.pnlPriorPolicy.Controls.Add(Me.uxPriorUnderwriter)
        Me.pnlPriorPolicy.Controls.Add(Me.RadLabel6)
        Me.pnlPriorPolicy.Controls.Add(Me.uxPriorPolicyNumber)
        Me.pnlPriorPolicy.Controls.Add(Me.uxPriorPolicyType)
        Me.pnlPriorPolicy.Controls.Add(Me.uxPriorUsedAmount)
        Me.pnlPriorPolicy.Controls.Add(Me.RadLabel5)
        Me.pnlPriorPolicy.Controls.Add(Me.RadLabel4)
        Me.pnlPriorPolicy.Controls.Add(Me.uxPriorExposureAmount)
        Me.pnlPriorPolicy.Controls.Add(Me.RadLabel8)
        Me.pnlPriorPolicy.Controls.Add(Me.uxEffectiveDate)
        Me.pnlPriorPolicy.Controls.Add(Me.RadLabel10)
        Me.pnlPriorPolicy.Controls.Add(Me.RadLabel11)
        Me.pnlPriorPolicy.Controls.Add(Me.RadLabel12)
        Me.pnlPriorPolicy.HeaderText = ""
        Me.pnlPriorPolicy.Location = New System.Drawing.Point(17, 9)
        Me.pnlPriorPolicy.Name = "pnlPriorPolicy"
        Me.pnlPriorPolicy.Size = New System.Drawing.Size(452, 249)
        Me.pnlPriorPolicy.TabIndex = 54
        '
        'uxDocSelect
        '
        Me.uxDocSelect.Location = New System.Drawing.Point(369, 206)
        Me.uxDocSelect.Name = "uxDocSelect"
        Me.uxDocSelect.Size = New System.Drawing.Size(54, 24)
        Me.uxDocSelect.TabIndex = 36
        Me.uxDocSelect.Text = "Select"
        '
        'uxPriorDocname
        '
        Me.uxPriorDocname.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxPriorDocname.Location = New System.Drawing.Point(201, 208)
        Me.uxPriorDocname.Name = "uxPriorDocname"
        Me.uxPriorDocname.ReadOnly = True
        Me.uxPriorDocname.Size = New System.Drawing.Size(161, 23)
        Me.uxPriorDocname.TabIndex = 61
        '
        'uxPriorPolicyDocument
        '
        Me.uxPriorPolicyDocument.Font = New System.Drawing.Font("Segoe UI", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxPriorPolicyDocument.Location = New System.Drawing.Point(46, 207)
        Me.uxPriorPolicyDocument.Name = "uxPriorPolicyDocument"
        Me.uxPriorPolicyDocument.Size = New System.Drawing.Size(152, 22)
        Me.uxPriorPolicyDocument.TabIndex = 60
        Me.uxPriorPolicyDocument.Text = "Prior policy Document :"
        '
        'uxPriorUnderwriter
        '
        Me.uxPriorUnderwriter.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxPriorUnderwriter.Location = New System.Drawing.Point(202, 179)
        Me.uxPriorUnderwriter.Name = "uxPriorUnderwriter"
        Me.uxPriorUnderwriter.Size = New System.Drawing.Size(161, 23)
        Me.uxPriorUnderwriter.TabIndex = 35
        '
        'RadLabel6
        '
        Me.RadLabel6.Font = New System.Drawing.Font("Segoe UI", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel6.Location = New System.Drawing.Point(37, 179)
        Me.RadLabel6.Name = "RadLabel6"
        Me.RadLabel6.Size = New System.Drawing.Size(161, 22)
        Me.RadLabel6.TabIndex = 58
        Me.RadLabel6.Text = "Prior policy Underwriter :"
        '
        'uxPriorPolicyNumber
        '
        Me.uxPriorPolicyNumber.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxPriorPolicyNumber.Location = New System.Drawing.Point(202, 93)
        Me.uxPriorPolicyNumber.Name = "uxPriorPolicyNumber"
        Me.uxPriorPolicyNumber.Size = New System.Drawing.Size(161, 23)
        Me.uxPriorPolicyNumber.TabIndex = 32
        '
        'uxPriorPolicyType
        '
        Me.uxPriorPolicyType.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        RadListDataItem2.Text = "Owner"
        Me.uxPriorPolicyType.Items.Add(RadListDataItem2)
        Me.uxPriorPolicyType.Location = New System.Drawing.Point(201, 65)
        Me.uxPriorPolicyType.Name = "uxPriorPolicyType"
        Me.uxPriorPolicyType.Size = New System.Drawing.Size(161, 23)
        Me.uxPriorPolicyType.TabIndex = 31
        '
        'uxPriorUsedAmount
        '
        Me.uxPriorUsedAmount.DecimalPlaces = 2
        Me.uxPriorUsedAmount.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxPriorUsedAmount.Location = New System.Drawing.Point(202, 121)
        Me.uxPriorUsedAmount.Maximum = New Decimal(New Integer() {276447231, 23283, 0, 0})
        Me.uxPriorUsedAmount.Name = "uxPriorUsedAmount"
        Me.uxPriorUsedAmount.Size = New System.Drawing.Size(161, 23)
        Me.uxPriorUsedAmount.TabIndex = 33
        Me.uxPriorUsedAmount.ThousandsSeparator = True
        '
        'RadLabel5
        '
        Me.RadLabel5.Font = New System.Drawing.Font("Segoe UI", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel5.Location = New System.Drawing.Point(35, 121)
        Me.RadLabel5.Name = "RadLabel5"
        Me.RadLabel5.Size = New System.Drawing.Size(165, 22)
        Me.RadLabel5.TabIndex = 54
        Me.RadLabel5.Text = "Prior policy used amount:"
        '
        'RadLabel4
        '
        Me.RadLabel4.Font = New System.Drawing.Font("Segoe UI", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel4.Location = New System.Drawing.Point(15, 12)
        Me.RadLabel4.Name = "RadLabel4"
        Me.RadLabel4.Size = New System.Drawing.Size(169, 22)
        Me.RadLabel4.TabIndex = 53
        Me.RadLabel4.Text = "Prior Policy Information:"
        '
        'uxPriorExposureAmount
        '
        Me.uxPriorExposureAmount.DecimalPlaces = 2
        Me.uxPriorExposureAmount.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxPriorExposureAmount.Location = New System.Drawing.Point(203, 149)
        Me.uxPriorExposureAmount.Maximum = New Decimal(New Integer() {276447231, 23283, 0, 0})
        Me.uxPriorExposureAmount.Name = "uxPriorExposureAmount"
        Me.uxPriorExposureAmount.Size = New System.Drawing.Size(161, 23)
        Me.uxPriorExposureAmount.TabIndex = 34
        Me.uxPriorExposureAmount.ThousandsSeparator = True
        '
        'RadLabel8
        '
        Me.RadLabel8.Font = New System.Drawing.Font("Segoe UI", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel8.Location = New System.Drawing.Point(30, 36)
        Me.RadLabel8.Name = "RadLabel8"
        Me.RadLabel8.Size = New System.Drawing.Size(168, 22)
        Me.RadLabel8.TabIndex = 29
        Me.RadLabel8.Text = "Prior policy Effective Date:"
        '
        'uxEffectiveDate
        '
        Me.uxEffectiveDate.Font = New System.Drawing.Font("Segoe UI", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxEffectiveDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.uxEffectiveDate.Location = New System.Drawing.Point(199, 34)
        Me.uxEffectiveDate.Name = "uxEffectiveDate"
        Me.uxEffectiveDate.Size = New System.Drawing.Size(163, 24)
        Me.uxEffectiveDate.TabIndex = 30
        Me.uxEffectiveDate.TabStop = False
        Me.uxEffectiveDate.Text = "8/9/2019"
        Me.uxEffectiveDate.Value = New Date(2019, 8, 9, 23, 4, 20, 77)
        '
        'RadLabel10
        '
        Me.RadLabel10.Font = New System.Drawing.Font("Segoe UI", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel10.Location = New System.Drawing.Point(86, 64)
        Me.RadLabel10.Name = "RadLabel10"
        Me.RadLabel10.Size = New System.Drawing.Size(113, 22)
        Me.RadLabel10.TabIndex = 33
        Me.RadLabel10.Text = "Prior Policy Type:"
        '
        'RadLabel11
        '
        Me.RadLabel11.Font = New System.Drawing.Font("Segoe UI", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel11.Location = New System.Drawing.Point(67, 93)
        Me.RadLabel11.Name = "RadLabel11"
        Me.RadLabel11.Size = New System.Drawing.Size(132, 22)
        Me.RadLabel11.TabIndex = 35
        Me.RadLabel11.Text = "Prior policy number:"
        '
        'RadLabel12
        '
        Me.RadLabel12.Font = New System.Drawing.Font("Segoe UI", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel12.Location = New System.Drawing.Point(5, 151)
        Me.RadLabel12.Name = "RadLabel12"
        Me.RadLabel12.Size = New System.Drawing.Size(193, 22)
        Me.RadLabel12.TabIndex = 37
        Me.RadLabel12.Text = "Prior policy exposure Amount:"
        '
        'TheFundRemitDocs
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1206, 625)
        Me.Controls.Add(Me.btnNext)
        Me.Controls.Add(Me.btnRemit)
        Me.Controls.Add(Me.pnlInfo)
        Me.Controls.Add(Me.pnlDocuments)
        Me.Name = "TheFundRemitDocs"
        Me.RootElement.ApplyShapeToControl = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Remittance Documents"
        CType(Me.btnOwner, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnLoan, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxLoanDocs.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxLoanDocs, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxOwnerDocs.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxOwnerDocs, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rbOtherDocuments, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rbPolicyDocument, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxAttachDocumentsGridView.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxAttachDocumentsGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnRemit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxUploadDocumentsButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnRatingDoc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rgPolicyRating.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rgPolicyRating, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlDocuments, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlDocuments.ResumeLayout(False)
        Me.pnlDocuments.PerformLayout()
        CType(Me.rgvDocuments.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rgvDocuments, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnNext, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlInfo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlInfo.ResumeLayout(False)
        CType(Me.RadPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadPanel1.ResumeLayout(False)
        CType(Me.rgPremiumData.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rgPremiumData, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGroupBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadGroupBox2.ResumeLayout(False)
        Me.RadGroupBox2.PerformLayout()
        CType(Me.rgEndorsements.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rgEndorsements, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadGroupBox1.ResumeLayout(False)
        Me.RadGroupBox1.PerformLayout()
        CType(Me.RadLabel14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxOrigEffDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxMortgModification, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxOrigUnderwriter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxOrigPolNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxOrigPolicyType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxUnpaidBalance, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.labelpolNum, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlPriorPolicy, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlPriorPolicy.ResumeLayout(False)
        Me.pnlPriorPolicy.PerformLayout()
        CType(Me.uxDocSelect, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxPriorDocname, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxPriorPolicyDocument, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxPriorUnderwriter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxPriorPolicyNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxPriorPolicyType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxPriorUsedAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxPriorExposureAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxEffectiveDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents btnOwner As Telerik.WinControls.UI.RadButton
    Friend WithEvents btnLoan As Telerik.WinControls.UI.RadButton
    Friend WithEvents RadLabel3 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel2 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxLoanDocs As Telerik.WinControls.UI.RadGridView
    Friend WithEvents uxOwnerDocs As Telerik.WinControls.UI.RadGridView
    Friend WithEvents rbOtherDocuments As Telerik.WinControls.UI.RadRadioButton
    Friend WithEvents rbPolicyDocument As Telerik.WinControls.UI.RadRadioButton
    Friend WithEvents uxAttachDocumentsGridView As Telerik.WinControls.UI.RadGridView
    Friend WithEvents btnRemit As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxUploadDocumentsButton As Telerik.WinControls.UI.RadButton
    Friend WithEvents OpenFileDialog1 As OpenFileDialog
    Friend WithEvents btnRatingDoc As Telerik.WinControls.UI.RadButton
    Friend WithEvents RadLabel1 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents rgPolicyRating As Telerik.WinControls.UI.RadGridView
    Friend WithEvents pnlDocuments As Telerik.WinControls.UI.RadPanel
    Friend WithEvents pnlInfo As Telerik.WinControls.UI.RadPanel
    Friend WithEvents pnlPriorPolicy As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents uxPriorDocname As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uxPriorPolicyDocument As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxPriorUnderwriter As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel6 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxPriorPolicyNumber As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uxPriorPolicyType As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents uxPriorUsedAmount As Telerik.WinControls.UI.RadSpinEditor
    Friend WithEvents RadLabel5 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel4 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxPriorExposureAmount As Telerik.WinControls.UI.RadSpinEditor
    Friend WithEvents RadLabel8 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxEffectiveDate As Telerik.WinControls.UI.RadDateTimePicker
    Friend WithEvents RadLabel10 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel11 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel12 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxDocSelect As Telerik.WinControls.UI.RadButton
    Friend WithEvents RadGroupBox1 As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents RadLabel14 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxOrigEffDate As Telerik.WinControls.UI.RadDateTimePicker
    Friend WithEvents uxMortgModification As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents uxOrigUnderwriter As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel9 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxOrigPolNumber As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uxOrigPolicyType As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents uxUnpaidBalance As Telerik.WinControls.UI.RadSpinEditor
    Friend WithEvents RadLabel13 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel16 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents labelpolNum As Telerik.WinControls.UI.RadLabel
    Friend WithEvents btnNext As Telerik.WinControls.UI.RadButton
    Friend WithEvents RadGroupBox2 As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents RadLabel7 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents rgEndorsements As Telerik.WinControls.UI.RadGridView
    Friend WithEvents RadPanel1 As Telerik.WinControls.UI.RadPanel
    Friend WithEvents rgPremiumData As Telerik.WinControls.UI.RadGridView
    Friend WithEvents rgvDocuments As Telerik.WinControls.UI.RadGridView
End Class
