<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AddDocuments
    Inherits Telerik.WinControls.UI.RadForm
#Region "Windows Form Designer generated code "
	'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
		Try
			If disposing Then
				If Not components Is Nothing Then
					components.Dispose()
				End If
			End If
		Finally
			MyBase.Dispose(disposing)
		End Try
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Friend WithEvents uxUploadDocumentsButton As Telerik.WinControls.UI.RadButton
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim GridViewCheckBoxColumn1 As Telerik.WinControls.UI.GridViewCheckBoxColumn = New Telerik.WinControls.UI.GridViewCheckBoxColumn()
        Dim GridViewTextBoxColumn1 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewCommandColumn1 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim TableViewDefinition1 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim GridViewCheckBoxColumn4 As Telerik.WinControls.UI.GridViewCheckBoxColumn = New Telerik.WinControls.UI.GridViewCheckBoxColumn()
        Dim GridViewTextBoxColumn2 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewCommandColumn2 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim TableViewDefinition2 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim GridViewCheckBoxColumn5 As Telerik.WinControls.UI.GridViewCheckBoxColumn = New Telerik.WinControls.UI.GridViewCheckBoxColumn()
        Dim GridViewTextBoxColumn3 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewCommandColumn3 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim TableViewDefinition3 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AddDocuments))
        Dim GridViewCommandColumn4 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim GridViewTextBoxColumn4 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim TableViewDefinition4 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim GridViewCommandColumn5 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim GridViewTextBoxColumn5 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim TableViewDefinition5 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Me.uxUploadDocumentsButton = New Telerik.WinControls.UI.RadButton()
        Me.btnSubmit = New Telerik.WinControls.UI.RadButton()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.uxAttachDocumentsGridView = New Telerik.WinControls.UI.RadGridView()
        Me.rgvPolicyDocs = New Telerik.WinControls.UI.RadGridView()
        Me.btnMerge = New Telerik.WinControls.UI.RadButton()
        Me.TextControl1 = New TXTextControl.TextControl()
        Me.uxPolicyDocs = New Telerik.WinControls.UI.RadGridView()
        Me.MergeWaitingBar = New Telerik.WinControls.UI.RadWaitingBar()
        Me.DotsRingWaitingBarIndicatorElement1 = New Telerik.WinControls.UI.DotsRingWaitingBarIndicatorElement()
        Me.RadLabel1 = New Telerik.WinControls.UI.RadLabel()
        Me.btnLoanDown = New Telerik.WinControls.UI.RadButton()
        Me.btnLoanUp = New Telerik.WinControls.UI.RadButton()
        Me.btnNoMergeDocs = New Telerik.WinControls.UI.RadButton()
        Me.rbPolicyDocument = New Telerik.WinControls.UI.RadRadioButton()
        Me.rbOtherDocuments = New Telerik.WinControls.UI.RadRadioButton()
        Me.uxOwnerDocs = New Telerik.WinControls.UI.RadGridView()
        Me.uxLoanDocs = New Telerik.WinControls.UI.RadGridView()
        Me.RadLabel2 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel3 = New Telerik.WinControls.UI.RadLabel()
        Me.btnLoan = New Telerik.WinControls.UI.RadButton()
        Me.btnOwner = New Telerik.WinControls.UI.RadButton()
        Me.btnOwnerDown = New Telerik.WinControls.UI.RadButton()
        Me.btnOwnerUp = New Telerik.WinControls.UI.RadButton()
        Me.uxSelectAll = New Telerik.WinControls.UI.RadButton()
        CType(Me.uxUploadDocumentsButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnSubmit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxAttachDocumentsGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxAttachDocumentsGridView.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rgvPolicyDocs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rgvPolicyDocs.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnMerge, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxPolicyDocs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxPolicyDocs.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxPolicyDocs.SuspendLayout()
        CType(Me.MergeWaitingBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnLoanDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnLoanUp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnNoMergeDocs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rbPolicyDocument, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rbOtherDocuments, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxOwnerDocs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxOwnerDocs.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxLoanDocs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxLoanDocs.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnLoan, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnOwner, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnOwnerDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnOwnerUp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxSelectAll, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'uxUploadDocumentsButton
        '
        Me.uxUploadDocumentsButton.AutoSize = True
        Me.uxUploadDocumentsButton.Image = My.Resources.Resources.attachment_icon
        Me.uxUploadDocumentsButton.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.uxUploadDocumentsButton.Location = New System.Drawing.Point(674, 34)
        Me.uxUploadDocumentsButton.Name = "uxUploadDocumentsButton"
        Me.uxUploadDocumentsButton.Size = New System.Drawing.Size(34, 34)
        Me.uxUploadDocumentsButton.TabIndex = 35
        Me.uxUploadDocumentsButton.TabStop = False
        '
        'btnSubmit
        '
        Me.btnSubmit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSubmit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnSubmit.Font = New System.Drawing.Font("Segoe UI", 10.25!)
        Me.btnSubmit.Location = New System.Drawing.Point(1051, 740)
        Me.btnSubmit.Name = "btnSubmit"
        Me.btnSubmit.Size = New System.Drawing.Size(111, 31)
        Me.btnSubmit.TabIndex = 37
        Me.btnSubmit.Text = "Close"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'uxAttachDocumentsGridView
        '
        Me.uxAttachDocumentsGridView.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.uxAttachDocumentsGridView.AutoScroll = True
        Me.uxAttachDocumentsGridView.Font = New System.Drawing.Font("Segoe UI", 10.25!)
        Me.uxAttachDocumentsGridView.Location = New System.Drawing.Point(10, 34)
        '
        'uxAttachDocumentsGridView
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
        GridViewTextBoxColumn1.FieldName = "DocName"
        GridViewTextBoxColumn1.HeaderText = "Document Name"
        GridViewTextBoxColumn1.Name = "DocName"
        GridViewTextBoxColumn1.ReadOnly = True
        GridViewTextBoxColumn1.Width = 590
        GridViewCommandColumn1.DefaultText = "View"
        GridViewCommandColumn1.FieldName = "View"
        GridViewCommandColumn1.HeaderText = ""
        GridViewCommandColumn1.Name = "View"
        GridViewCommandColumn1.UseDefaultText = True
        GridViewCommandColumn1.Width = 48
        Me.uxAttachDocumentsGridView.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewCheckBoxColumn1, GridViewTextBoxColumn1, GridViewCommandColumn1})
        Me.uxAttachDocumentsGridView.MasterTemplate.EnableGrouping = False
        Me.uxAttachDocumentsGridView.MasterTemplate.MultiSelect = True
        Me.uxAttachDocumentsGridView.MasterTemplate.ViewDefinition = TableViewDefinition1
        Me.uxAttachDocumentsGridView.Name = "uxAttachDocumentsGridView"
        Me.uxAttachDocumentsGridView.Size = New System.Drawing.Size(658, 394)
        Me.uxAttachDocumentsGridView.TabIndex = 38
        Me.uxAttachDocumentsGridView.Visible = False
        '
        'rgvPolicyDocs
        '
        Me.rgvPolicyDocs.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.rgvPolicyDocs.AutoScroll = True
        Me.rgvPolicyDocs.Font = New System.Drawing.Font("Segoe UI", 10.25!)
        Me.rgvPolicyDocs.Location = New System.Drawing.Point(14, 41)
        '
        'rgvPolicyDocs
        '
        Me.rgvPolicyDocs.MasterTemplate.AllowAddNewRow = False
        Me.rgvPolicyDocs.MasterTemplate.AllowDeleteRow = False
        Me.rgvPolicyDocs.MasterTemplate.AllowDragToGroup = False
        Me.rgvPolicyDocs.MasterTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        GridViewCheckBoxColumn4.FieldName = "Selected"
        GridViewCheckBoxColumn4.HeaderText = ""
        GridViewCheckBoxColumn4.IsVisible = False
        GridViewCheckBoxColumn4.Name = "Selected"
        GridViewCheckBoxColumn4.Width = 28
        GridViewTextBoxColumn2.FieldName = "DocName"
        GridViewTextBoxColumn2.HeaderText = "Document Name"
        GridViewTextBoxColumn2.Name = "DocName"
        GridViewTextBoxColumn2.ReadOnly = True
        GridViewTextBoxColumn2.Width = 585
        GridViewCommandColumn2.DefaultText = "View"
        GridViewCommandColumn2.FieldName = "View"
        GridViewCommandColumn2.HeaderText = ""
        GridViewCommandColumn2.Name = "View"
        GridViewCommandColumn2.UseDefaultText = True
        GridViewCommandColumn2.Width = 48
        Me.rgvPolicyDocs.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewCheckBoxColumn4, GridViewTextBoxColumn2, GridViewCommandColumn2})
        Me.rgvPolicyDocs.MasterTemplate.EnableGrouping = False
        Me.rgvPolicyDocs.MasterTemplate.MultiSelect = True
        Me.rgvPolicyDocs.MasterTemplate.ViewDefinition = TableViewDefinition2
        Me.rgvPolicyDocs.Name = "rgvPolicyDocs"
        Me.rgvPolicyDocs.Size = New System.Drawing.Size(653, 384)
        Me.rgvPolicyDocs.TabIndex = 39
        '
        'btnMerge
        '
        Me.btnMerge.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnMerge.Font = New System.Drawing.Font("Segoe UI", 10.25!)
        Me.btnMerge.Location = New System.Drawing.Point(891, 443)
        Me.btnMerge.Name = "btnMerge"
        Me.btnMerge.Size = New System.Drawing.Size(111, 31)
        Me.btnMerge.TabIndex = 39
        Me.btnMerge.Text = "Merge"
        '
        'TextControl1
        '
        Me.TextControl1.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.TextControl1.Location = New System.Drawing.Point(407, 79)
        Me.TextControl1.Name = "TextControl1"
        Me.TextControl1.Size = New System.Drawing.Size(236, 174)
        Me.TextControl1.TabIndex = 1
        Me.TextControl1.Text = "TextControl1"
        Me.TextControl1.UserNames = Nothing
        '
        'uxPolicyDocs
        '
        Me.uxPolicyDocs.Anchor = System.Windows.Forms.AnchorStyles.Top
        '
        'uxPolicyDocs
        '
        Me.uxPolicyDocs.AutoScroll = True
        Me.uxPolicyDocs.Controls.Add(Me.MergeWaitingBar)
        Me.uxPolicyDocs.Font = New System.Drawing.Font("Segoe UI", 10.25!)
        Me.uxPolicyDocs.Location = New System.Drawing.Point(13, 509)
        '
        'uxPolicyDocs
        '
        Me.uxPolicyDocs.MasterTemplate.AllowAddNewRow = False
        Me.uxPolicyDocs.MasterTemplate.AllowDeleteRow = False
        Me.uxPolicyDocs.MasterTemplate.AllowDragToGroup = False
        Me.uxPolicyDocs.MasterTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        GridViewCheckBoxColumn5.DataType = GetType(Short)
        GridViewCheckBoxColumn5.FieldName = "Selected"
        GridViewCheckBoxColumn5.HeaderText = ""
        GridViewCheckBoxColumn5.Name = "Selected"
        GridViewCheckBoxColumn5.Width = 48
        GridViewTextBoxColumn3.FieldName = "DocName"
        GridViewTextBoxColumn3.HeaderText = "Document Name"
        GridViewTextBoxColumn3.Name = "DocName"
        GridViewTextBoxColumn3.ReadOnly = True
        GridViewTextBoxColumn3.Width = 1054
        GridViewCommandColumn3.DefaultText = "View"
        GridViewCommandColumn3.HeaderText = ""
        GridViewCommandColumn3.Name = "View"
        GridViewCommandColumn3.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        GridViewCommandColumn3.UseDefaultText = True
        GridViewCommandColumn3.Width = 28
        Me.uxPolicyDocs.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewCheckBoxColumn5, GridViewTextBoxColumn3, GridViewCommandColumn3})
        Me.uxPolicyDocs.MasterTemplate.EnableGrouping = False
        Me.uxPolicyDocs.MasterTemplate.ViewDefinition = TableViewDefinition3
        Me.uxPolicyDocs.Name = "uxPolicyDocs"
        Me.uxPolicyDocs.Size = New System.Drawing.Size(1149, 225)
        Me.uxPolicyDocs.TabIndex = 40
        '
        'MergeWaitingBar
        '
        Me.MergeWaitingBar.BackColor = System.Drawing.Color.Transparent
        Me.MergeWaitingBar.Location = New System.Drawing.Point(569, 88)
        Me.MergeWaitingBar.Name = "MergeWaitingBar"
        Me.MergeWaitingBar.Size = New System.Drawing.Size(70, 70)
        Me.MergeWaitingBar.TabIndex = 1
        Me.MergeWaitingBar.Text = "RadWaitingBar1"
        Me.MergeWaitingBar.Visible = False
        Me.MergeWaitingBar.WaitingIndicators.Add(Me.DotsRingWaitingBarIndicatorElement1)
        Me.MergeWaitingBar.WaitingIndicatorSize = New System.Drawing.Size(100, 14)
        Me.MergeWaitingBar.WaitingSpeed = 50
        Me.MergeWaitingBar.WaitingStyle = Telerik.WinControls.Enumerations.WaitingBarStyles.DotsRing
        '
        'DotsRingWaitingBarIndicatorElement1
        '
        Me.DotsRingWaitingBarIndicatorElement1.Name = "DotsRingWaitingBarIndicatorElement1"
        '
        'RadLabel1
        '
        Me.RadLabel1.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel1.Location = New System.Drawing.Point(14, 484)
        Me.RadLabel1.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel1.Name = "RadLabel1"
        Me.RadLabel1.Size = New System.Drawing.Size(118, 21)
        Me.RadLabel1.TabIndex = 41
        Me.RadLabel1.Text = "Policy Documents:"
        '
        'btnLoanDown
        '
        Me.btnLoanDown.Image = My.Resources.Resources.down
        Me.btnLoanDown.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnLoanDown.Location = New System.Drawing.Point(1167, 141)
        Me.btnLoanDown.Name = "btnLoanDown"
        Me.btnLoanDown.Size = New System.Drawing.Size(35, 37)
        Me.btnLoanDown.TabIndex = 43
        Me.btnLoanDown.TabStop = False
        '
        'btnLoanUp
        '
        Me.btnLoanUp.Image = CType(resources.GetObject("btnLoanUp.Image"), System.Drawing.Image)
        Me.btnLoanUp.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnLoanUp.Location = New System.Drawing.Point(1167, 89)
        Me.btnLoanUp.Name = "btnLoanUp"
        Me.btnLoanUp.Size = New System.Drawing.Size(35, 37)
        Me.btnLoanUp.TabIndex = 42
        Me.btnLoanUp.TabStop = False
        '
        'btnNoMergeDocs
        '
        Me.btnNoMergeDocs.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.btnNoMergeDocs.Font = New System.Drawing.Font("Segoe UI", 10.25!)
        Me.btnNoMergeDocs.Location = New System.Drawing.Point(198, 438)
        Me.btnNoMergeDocs.Name = "btnNoMergeDocs"
        Me.btnNoMergeDocs.Size = New System.Drawing.Size(258, 31)
        Me.btnNoMergeDocs.TabIndex = 44
        Me.btnNoMergeDocs.Text = "Add Documents WithOut Merging"
        '
        'rbPolicyDocument
        '
        Me.rbPolicyDocument.CheckState = System.Windows.Forms.CheckState.Checked
        Me.rbPolicyDocument.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.rbPolicyDocument.Location = New System.Drawing.Point(198, 11)
        Me.rbPolicyDocument.Name = "rbPolicyDocument"
        Me.rbPolicyDocument.Size = New System.Drawing.Size(129, 21)
        Me.rbPolicyDocument.TabIndex = 45
        Me.rbPolicyDocument.Text = "Policy Documents"
        Me.rbPolicyDocument.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On
        '
        'rbOtherDocuments
        '
        Me.rbOtherDocuments.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.rbOtherDocuments.Location = New System.Drawing.Point(341, 11)
        Me.rbOtherDocuments.Name = "rbOtherDocuments"
        Me.rbOtherDocuments.Size = New System.Drawing.Size(128, 21)
        Me.rbOtherDocuments.TabIndex = 46
        Me.rbOtherDocuments.TabStop = False
        Me.rbOtherDocuments.Text = "Other Documents"
        '
        'uxOwnerDocs
        '
        Me.uxOwnerDocs.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.uxOwnerDocs.AutoScroll = True
        Me.uxOwnerDocs.Font = New System.Drawing.Font("Segoe UI", 10.25!)
        Me.uxOwnerDocs.Location = New System.Drawing.Point(720, 254)
        '
        'uxOwnerDocs
        '
        Me.uxOwnerDocs.MasterTemplate.AllowAddNewRow = False
        Me.uxOwnerDocs.MasterTemplate.AllowDeleteRow = False
        Me.uxOwnerDocs.MasterTemplate.AllowDragToGroup = False
        GridViewCommandColumn4.FieldName = "Remove"
        GridViewCommandColumn4.HeaderText = ""
        GridViewCommandColumn4.Image = My.Resources.Resources.delete
        GridViewCommandColumn4.Name = "Remove"
        GridViewCommandColumn4.Width = 30
        GridViewTextBoxColumn4.FieldName = "DocName"
        GridViewTextBoxColumn4.HeaderText = "Document Name"
        GridViewTextBoxColumn4.Name = "DocName"
        GridViewTextBoxColumn4.ReadOnly = True
        GridViewTextBoxColumn4.Width = 500
        Me.uxOwnerDocs.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewCommandColumn4, GridViewTextBoxColumn4})
        Me.uxOwnerDocs.MasterTemplate.EnableGrouping = False
        Me.uxOwnerDocs.MasterTemplate.ViewDefinition = TableViewDefinition4
        Me.uxOwnerDocs.Name = "uxOwnerDocs"
        Me.uxOwnerDocs.Size = New System.Drawing.Size(442, 174)
        Me.uxOwnerDocs.TabIndex = 47
        '
        'uxLoanDocs
        '
        Me.uxLoanDocs.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.uxLoanDocs.AutoScroll = True
        Me.uxLoanDocs.Font = New System.Drawing.Font("Segoe UI", 10.25!)
        Me.uxLoanDocs.Location = New System.Drawing.Point(720, 40)
        '
        'uxLoanDocs
        '
        Me.uxLoanDocs.MasterTemplate.AllowAddNewRow = False
        Me.uxLoanDocs.MasterTemplate.AllowDeleteRow = False
        Me.uxLoanDocs.MasterTemplate.AllowDragToGroup = False
        GridViewCommandColumn5.HeaderText = ""
        GridViewCommandColumn5.Image = My.Resources.Resources.delete
        GridViewCommandColumn5.Name = "Remove"
        GridViewCommandColumn5.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        GridViewCommandColumn5.Width = 30
        GridViewTextBoxColumn5.FieldName = "DocName"
        GridViewTextBoxColumn5.HeaderText = "Document Name"
        GridViewTextBoxColumn5.Name = "DocName"
        GridViewTextBoxColumn5.ReadOnly = True
        GridViewTextBoxColumn5.Width = 500
        Me.uxLoanDocs.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewCommandColumn5, GridViewTextBoxColumn5})
        Me.uxLoanDocs.MasterTemplate.EnableGrouping = False
        Me.uxLoanDocs.MasterTemplate.ViewDefinition = TableViewDefinition5
        Me.uxLoanDocs.Name = "uxLoanDocs"
        Me.uxLoanDocs.Size = New System.Drawing.Size(442, 174)
        Me.uxLoanDocs.TabIndex = 48
        '
        'RadLabel2
        '
        Me.RadLabel2.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel2.Location = New System.Drawing.Point(721, 14)
        Me.RadLabel2.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel2.Name = "RadLabel2"
        Me.RadLabel2.Size = New System.Drawing.Size(112, 21)
        Me.RadLabel2.TabIndex = 49
        Me.RadLabel2.Text = "Loan Documents:"
        '
        'RadLabel3
        '
        Me.RadLabel3.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel3.Location = New System.Drawing.Point(721, 230)
        Me.RadLabel3.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel3.Name = "RadLabel3"
        Me.RadLabel3.Size = New System.Drawing.Size(123, 21)
        Me.RadLabel3.TabIndex = 50
        Me.RadLabel3.Text = "Owner Documents:"
        '
        'btnLoan
        '
        Me.btnLoan.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnLoan.Image = My.Resources.Resources.right_Arrow
        Me.btnLoan.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnLoan.Location = New System.Drawing.Point(674, 117)
        Me.btnLoan.Name = "btnLoan"
        Me.btnLoan.Size = New System.Drawing.Size(35, 37)
        Me.btnLoan.TabIndex = 51
        Me.btnLoan.TabStop = False
        '
        'btnOwner
        '
        Me.btnOwner.Image = My.Resources.Resources.right_Arrow
        Me.btnOwner.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnOwner.Location = New System.Drawing.Point(679, 317)
        Me.btnOwner.Name = "btnOwner"
        Me.btnOwner.Size = New System.Drawing.Size(35, 37)
        Me.btnOwner.TabIndex = 52
        Me.btnOwner.TabStop = False
        '
        'btnOwnerDown
        '
        Me.btnOwnerDown.Image = My.Resources.Resources.down
        Me.btnOwnerDown.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnOwnerDown.Location = New System.Drawing.Point(1168, 344)
        Me.btnOwnerDown.Name = "btnOwnerDown"
        Me.btnOwnerDown.Size = New System.Drawing.Size(35, 37)
        Me.btnOwnerDown.TabIndex = 54
        Me.btnOwnerDown.TabStop = False
        '
        'btnOwnerUp
        '
        Me.btnOwnerUp.Image = My.Resources.Resources.up
        Me.btnOwnerUp.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnOwnerUp.Location = New System.Drawing.Point(1168, 292)
        Me.btnOwnerUp.Name = "btnOwnerUp"
        Me.btnOwnerUp.Size = New System.Drawing.Size(35, 37)
        Me.btnOwnerUp.TabIndex = 53
        Me.btnOwnerUp.TabStop = False
        '
        'uxSelectAll
        '
        Me.uxSelectAll.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.uxSelectAll.Font = New System.Drawing.Font("Segoe UI", 10.25!)
        Me.uxSelectAll.Location = New System.Drawing.Point(14, 740)
        Me.uxSelectAll.Name = "uxSelectAll"
        Me.uxSelectAll.Size = New System.Drawing.Size(118, 31)
        Me.uxSelectAll.TabIndex = 55
        Me.uxSelectAll.Text = "Select All"
        '
        'AddDocuments
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CancelButton = Me.btnSubmit
        Me.ClientSize = New System.Drawing.Size(1206, 779)
        Me.Controls.Add(Me.uxSelectAll)
        Me.Controls.Add(Me.btnOwnerDown)
        Me.Controls.Add(Me.btnOwnerUp)
        Me.Controls.Add(Me.btnOwner)
        Me.Controls.Add(Me.btnLoan)
        Me.Controls.Add(Me.RadLabel3)
        Me.Controls.Add(Me.RadLabel2)
        Me.Controls.Add(Me.uxLoanDocs)
        Me.Controls.Add(Me.uxOwnerDocs)
        Me.Controls.Add(Me.rbOtherDocuments)
        Me.Controls.Add(Me.rgvPolicyDocs)
        Me.Controls.Add(Me.rbPolicyDocument)
        Me.Controls.Add(Me.btnNoMergeDocs)
        Me.Controls.Add(Me.btnLoanDown)
        Me.Controls.Add(Me.btnLoanUp)
        Me.Controls.Add(Me.RadLabel1)
        Me.Controls.Add(Me.uxPolicyDocs)
        Me.Controls.Add(Me.uxAttachDocumentsGridView)
        Me.Controls.Add(Me.TextControl1)
        Me.Controls.Add(Me.btnMerge)
        Me.Controls.Add(Me.btnSubmit)
        Me.Controls.Add(Me.uxUploadDocumentsButton)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "AddDocuments"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "AddDocuments"
        CType(Me.uxUploadDocumentsButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnSubmit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxAttachDocumentsGridView.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxAttachDocumentsGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rgvPolicyDocs.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rgvPolicyDocs, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnMerge, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxPolicyDocs.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxPolicyDocs, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxPolicyDocs.ResumeLayout(False)
        CType(Me.MergeWaitingBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnLoanDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnLoanUp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnNoMergeDocs, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rbPolicyDocument, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rbOtherDocuments, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxOwnerDocs.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxOwnerDocs, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxLoanDocs.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxLoanDocs, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnLoan, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnOwner, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnOwnerDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnOwnerUp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxSelectAll, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region
    Friend WithEvents btnSubmit As Telerik.WinControls.UI.RadButton
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents uxAttachDocumentsGridView As Telerik.WinControls.UI.RadGridView
    Friend WithEvents btnMerge As Telerik.WinControls.UI.RadButton
    Friend WithEvents TextControl1 As TXTextControl.TextControl
    Friend WithEvents uxPolicyDocs As Telerik.WinControls.UI.RadGridView
    Friend WithEvents RadLabel1 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents btnLoanDown As Telerik.WinControls.UI.RadButton
    Friend WithEvents btnLoanUp As Telerik.WinControls.UI.RadButton
    Friend WithEvents btnNoMergeDocs As Telerik.WinControls.UI.RadButton
    Friend WithEvents rgvPolicyDocs As Telerik.WinControls.UI.RadGridView
    Friend WithEvents rbPolicyDocument As Telerik.WinControls.UI.RadRadioButton
    Friend WithEvents rbOtherDocuments As Telerik.WinControls.UI.RadRadioButton
    Friend WithEvents MergeWaitingBar As Telerik.WinControls.UI.RadWaitingBar
    Friend WithEvents DotsRingWaitingBarIndicatorElement1 As Telerik.WinControls.UI.DotsRingWaitingBarIndicatorElement
    Friend WithEvents uxOwnerDocs As Telerik.WinControls.UI.RadGridView
    Friend WithEvents uxLoanDocs As Telerik.WinControls.UI.RadGridView
    Friend WithEvents RadLabel2 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel3 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents btnLoan As Telerik.WinControls.UI.RadButton
    Friend WithEvents btnOwner As Telerik.WinControls.UI.RadButton
    Friend WithEvents btnOwnerDown As Telerik.WinControls.UI.RadButton
    Friend WithEvents btnOwnerUp As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxSelectAll As Telerik.WinControls.UI.RadButton
End Class
