<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPrefixJoining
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
        Dim GridViewDefinition1 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Me.txtPrefixJoining = New Telerik.WinControls.UI.RadTextBox()
        Me.cmdOK = New Telerik.WinControls.UI.RadButton()
        Me.cmdDelete = New Telerik.WinControls.UI.RadButton()
        Me.cmdClose = New Telerik.WinControls.UI.RadButton()
        Me.lblExtendedTextCaption1 = New Telerik.WinControls.UI.RadLabel()
        Me.lblListBox = New Telerik.WinControls.UI.RadLabel()
        Me.lblExtendedTextCaption = New Telerik.WinControls.UI.RadLabel()
        Me.lblNumber = New Telerik.WinControls.UI.RadLabel()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.txtExtra1 = New Telerik.WinControls.UI.RadTextBox()
        Me.txtExtra = New Telerik.WinControls.UI.RadTextBox()
        Me.txtprefix = New Telerik.WinControls.UI.RadTextBox()
        Me.lblTextCaption = New Telerik.WinControls.UI.RadLabel()
        Me.mnuFile = New Telerik.WinControls.UI.RadMenuItem()
        Me.mnuFileExit = New Telerik.WinControls.UI.RadMenuItem()
        Me.mnuLists = New Telerik.WinControls.UI.RadMenuItem()
        Me.mnuListBatchIDs = New Telerik.WinControls.UI.RadMenuItem()
        Me.mnuListCalendarEvents = New Telerik.WinControls.UI.RadMenuItem()
        Me.mnuListsServiceGroups = New Telerik.WinControls.UI.RadMenuItem()
        Me.mnuListCustomerClass = New Telerik.WinControls.UI.RadMenuItem()
        Me.mnuListManners = New Telerik.WinControls.UI.RadMenuItem()
        Me.mnuListAccountRep = New Telerik.WinControls.UI.RadMenuItem()
        Me.mnuListMtgAttach = New Telerik.WinControls.UI.RadMenuItem()
        Me.mnuListJoiningPhrases = New Telerik.WinControls.UI.RadMenuItem()
        Me.mnuListOperators = New Telerik.WinControls.UI.RadMenuItem()
        Me.mnuListOrderClass = New Telerik.WinControls.UI.RadMenuItem()
        Me.mnuListOrderTypes = New Telerik.WinControls.UI.RadMenuItem()
        Me.mnuListsPayoffRequiredItems = New Telerik.WinControls.UI.RadMenuItem()
        Me.mnuListPhoneTypes = New Telerik.WinControls.UI.RadMenuItem()
        Me.mnuListPropertyTypes = New Telerik.WinControls.UI.RadMenuItem()
        Me.mnuListsRecordedInstruments = New Telerik.WinControls.UI.RadMenuItem()
        Me.mnuListPrefixes = New Telerik.WinControls.UI.RadMenuItem()
        Me.mnuListSearchTypes = New Telerik.WinControls.UI.RadMenuItem()
        Me.mnuListUserVariablePrompts = New Telerik.WinControls.UI.RadMenuItem()
        Me.RadMenu1 = New Telerik.WinControls.UI.RadMenu()
        Me.btnNew = New Telerik.WinControls.UI.RadButton()
        Me.pnlExtended = New Telerik.WinControls.UI.RadPanel()
        Me.pnlOne = New Telerik.WinControls.UI.RadPanel()
        Me.RadLabel1 = New Telerik.WinControls.UI.RadLabel()
        Me.lstPrefixJoining = New Telerik.WinControls.UI.RadGridView()
        CType(Me.txtPrefixJoining, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdOK, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdDelete, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdClose, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblExtendedTextCaption1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblListBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblExtendedTextCaption, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtExtra1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtExtra, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtprefix, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTextCaption, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadMenu1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnNew, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlExtended, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlExtended.SuspendLayout()
        CType(Me.pnlOne, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlOne.SuspendLayout()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lstPrefixJoining, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lstPrefixJoining.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtPrefixJoining
        '
        Me.txtPrefixJoining.AcceptsReturn = True
        Me.txtPrefixJoining.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPrefixJoining.Location = New System.Drawing.Point(3, 21)
        Me.txtPrefixJoining.MaxLength = 0
        Me.txtPrefixJoining.Multiline = True
        Me.txtPrefixJoining.Name = "txtPrefixJoining"
        Me.txtPrefixJoining.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPrefixJoining.RootElement.StretchVertically = True
        Me.txtPrefixJoining.Size = New System.Drawing.Size(615, 70)
        Me.txtPrefixJoining.TabIndex = 1
        '
        'cmdOK
        '
        Me.cmdOK.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOK.Location = New System.Drawing.Point(395, 347)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOK.Size = New System.Drawing.Size(118, 37)
        Me.cmdOK.TabIndex = 5
        Me.cmdOK.Text = "&Ok"
        '
        'cmdDelete
        '
        Me.cmdDelete.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDelete.Location = New System.Drawing.Point(7, 344)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdDelete.Size = New System.Drawing.Size(103, 37)
        Me.cmdDelete.TabIndex = 7
        Me.cmdDelete.TabStop = False
        Me.cmdDelete.Text = "&Delete"
        '
        'cmdClose
        '
        Me.cmdClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdClose.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdClose.Location = New System.Drawing.Point(515, 347)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdClose.Size = New System.Drawing.Size(118, 37)
        Me.cmdClose.TabIndex = 6
        Me.cmdClose.Text = "&Close"
        '
        'lblExtendedTextCaption1
        '
        Me.lblExtendedTextCaption1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblExtendedTextCaption1.Location = New System.Drawing.Point(431, 4)
        Me.lblExtendedTextCaption1.Name = "lblExtendedTextCaption1"
        Me.lblExtendedTextCaption1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblExtendedTextCaption1.Size = New System.Drawing.Size(156, 18)
        Me.lblExtendedTextCaption1.TabIndex = 26
        Me.lblExtendedTextCaption1.Text = "lblExtendedTextCaption1"
        Me.lblExtendedTextCaption1.Visible = False
        '
        'lblListBox
        '
        Me.lblListBox.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblListBox.Location = New System.Drawing.Point(10, 132)
        Me.lblListBox.Name = "lblListBox"
        Me.lblListBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblListBox.Size = New System.Drawing.Size(51, 18)
        Me.lblListBox.TabIndex = 19
        Me.lblListBox.Text = "&Values:"
        '
        'lblExtendedTextCaption
        '
        Me.lblExtendedTextCaption.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblExtendedTextCaption.Location = New System.Drawing.Point(221, 4)
        Me.lblExtendedTextCaption.Name = "lblExtendedTextCaption"
        Me.lblExtendedTextCaption.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblExtendedTextCaption.Size = New System.Drawing.Size(149, 18)
        Me.lblExtendedTextCaption.TabIndex = 18
        Me.lblExtendedTextCaption.Text = "lblExtendedTextCaption"
        Me.lblExtendedTextCaption.Visible = False
        '
        'lblNumber
        '
        Me.lblNumber.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNumber.Location = New System.Drawing.Point(3, 369)
        Me.lblNumber.Name = "lblNumber"
        Me.lblNumber.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblNumber.Size = New System.Drawing.Size(2, 2)
        Me.lblNumber.TabIndex = 25
        '
        'txtExtra1
        '
        Me.txtExtra1.AcceptsReturn = True
        Me.txtExtra1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtExtra1.Location = New System.Drawing.Point(428, 21)
        Me.txtExtra1.MaxLength = 0
        Me.txtExtra1.Multiline = True
        Me.txtExtra1.Name = "txtExtra1"
        Me.txtExtra1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtExtra1.RootElement.StretchVertically = True
        Me.txtExtra1.Size = New System.Drawing.Size(183, 70)
        Me.txtExtra1.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.txtExtra1, "eMail Address")
        Me.txtExtra1.Visible = False
        '
        'txtExtra
        '
        Me.txtExtra.AcceptsReturn = True
        Me.txtExtra.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtExtra.Location = New System.Drawing.Point(218, 21)
        Me.txtExtra.MaxLength = 0
        Me.txtExtra.Multiline = True
        Me.txtExtra.Name = "txtExtra"
        Me.txtExtra.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtExtra.RootElement.StretchVertically = True
        Me.txtExtra.Size = New System.Drawing.Size(207, 70)
        Me.txtExtra.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.txtExtra, "eMail Address")
        Me.txtExtra.Visible = False
        '
        'txtprefix
        '
        Me.txtprefix.AcceptsReturn = True
        Me.txtprefix.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtprefix.Location = New System.Drawing.Point(5, 21)
        Me.txtprefix.MaxLength = 0
        Me.txtprefix.Multiline = True
        Me.txtprefix.Name = "txtprefix"
        Me.txtprefix.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtprefix.RootElement.StretchVertically = True
        Me.txtprefix.Size = New System.Drawing.Size(207, 70)
        Me.txtprefix.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.txtprefix, "eMail Address")
        Me.txtprefix.Visible = False
        '
        'lblTextCaption
        '
        Me.lblTextCaption.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTextCaption.Location = New System.Drawing.Point(5, 3)
        Me.lblTextCaption.Name = "lblTextCaption"
        Me.lblTextCaption.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTextCaption.Size = New System.Drawing.Size(92, 18)
        Me.lblTextCaption.TabIndex = 14
        Me.lblTextCaption.Text = "lblTextCaption"
        '
        'mnuFile
        '
        Me.mnuFile.Items.AddRange(New Telerik.WinControls.RadItem() {Me.mnuFileExit})
        Me.mnuFile.Name = "mnuFile"
        Me.mnuFile.Text = "&File"
        '
        'mnuFileExit
        '
        Me.mnuFileExit.Name = "mnuFileExit"
        Me.mnuFileExit.Text = "E&xit"
        '
        'mnuLists
        '
        Me.mnuLists.Items.AddRange(New Telerik.WinControls.RadItem() {Me.mnuListBatchIDs, Me.mnuListCalendarEvents, Me.mnuListsServiceGroups, Me.mnuListCustomerClass, Me.mnuListManners, Me.mnuListAccountRep, Me.mnuListMtgAttach, Me.mnuListJoiningPhrases, Me.mnuListOperators, Me.mnuListOrderClass, Me.mnuListOrderTypes, Me.mnuListsPayoffRequiredItems, Me.mnuListPhoneTypes, Me.mnuListPropertyTypes, Me.mnuListsRecordedInstruments, Me.mnuListPrefixes, Me.mnuListSearchTypes, Me.mnuListUserVariablePrompts})
        Me.mnuLists.Name = "mnuLists"
        Me.mnuLists.Text = "&Lists"
        Me.mnuLists.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        '
        'mnuListBatchIDs
        '
        Me.mnuListBatchIDs.Name = "mnuListBatchIDs"
        Me.mnuListBatchIDs.Text = "Batch IDs"
        '
        'mnuListCalendarEvents
        '
        Me.mnuListCalendarEvents.EnableElementShadow = False
        Me.mnuListCalendarEvents.Name = "mnuListCalendarEvents"
        Me.mnuListCalendarEvents.Text = "Calendar Events"
        '
        'mnuListsServiceGroups
        '
        Me.mnuListsServiceGroups.Name = "mnuListsServiceGroups"
        Me.mnuListsServiceGroups.Text = "Charge Categories"
        '
        'mnuListCustomerClass
        '
        Me.mnuListCustomerClass.Name = "mnuListCustomerClass"
        Me.mnuListCustomerClass.Text = "Customer Classes"
        '
        'mnuListManners
        '
        Me.mnuListManners.Name = "mnuListManners"
        Me.mnuListManners.Text = "Manners of Title"
        '
        'mnuListAccountRep
        '
        Me.mnuListAccountRep.Name = "mnuListAccountRep"
        Me.mnuListAccountRep.Text = "Marketing Representatives"
        '
        'mnuListMtgAttach
        '
        Me.mnuListMtgAttach.Name = "mnuListMtgAttach"
        Me.mnuListMtgAttach.Text = "Mortgage / Judgment Attachments"
        '
        'mnuListJoiningPhrases
        '
        Me.mnuListJoiningPhrases.Name = "mnuListJoiningPhrases"
        Me.mnuListJoiningPhrases.Text = "Name Joining Phrases"
        '
        'mnuListOperators
        '
        Me.mnuListOperators.Name = "mnuListOperators"
        Me.mnuListOperators.Text = "Operations Staff"
        '
        'mnuListOrderClass
        '
        Me.mnuListOrderClass.Name = "mnuListOrderClass"
        Me.mnuListOrderClass.Text = "Order Classes"
        '
        'mnuListOrderTypes
        '
        Me.mnuListOrderTypes.Name = "mnuListOrderTypes"
        Me.mnuListOrderTypes.Text = "Order Types"
        '
        'mnuListsPayoffRequiredItems
        '
        Me.mnuListsPayoffRequiredItems.Name = "mnuListsPayoffRequiredItems"
        Me.mnuListsPayoffRequiredItems.Text = "Payoff and Required Items"
        '
        'mnuListPhoneTypes
        '
        Me.mnuListPhoneTypes.Name = "mnuListPhoneTypes"
        Me.mnuListPhoneTypes.Text = "Phone Types"
        '
        'mnuListPropertyTypes
        '
        Me.mnuListPropertyTypes.Name = "mnuListPropertyTypes"
        Me.mnuListPropertyTypes.Text = "Property Types"
        '
        'mnuListsRecordedInstruments
        '
        Me.mnuListsRecordedInstruments.Name = "mnuListsRecordedInstruments"
        Me.mnuListsRecordedInstruments.Text = "Recorded Instruments"
        '
        'mnuListPrefixes
        '
        Me.mnuListPrefixes.Name = "mnuListPrefixes"
        Me.mnuListPrefixes.Text = "Salutation Prefixes"
        '
        'mnuListSearchTypes
        '
        Me.mnuListSearchTypes.Name = "mnuListSearchTypes"
        Me.mnuListSearchTypes.Text = "Search Types"
        '
        'mnuListUserVariablePrompts
        '
        Me.mnuListUserVariablePrompts.Name = "mnuListUserVariablePrompts"
        Me.mnuListUserVariablePrompts.Text = "User Variable Prompts"
        '
        'RadMenu1
        '
        Me.RadMenu1.Font = New System.Drawing.Font("Segoe UI", 10.25!)
        Me.RadMenu1.Items.AddRange(New Telerik.WinControls.RadItem() {Me.mnuFile, Me.mnuLists})
        Me.RadMenu1.Location = New System.Drawing.Point(0, 0)
        Me.RadMenu1.Name = "RadMenu1"
        Me.RadMenu1.Size = New System.Drawing.Size(642, 24)
        Me.RadMenu1.TabIndex = 27
        '
        'btnNew
        '
        Me.btnNew.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNew.Location = New System.Drawing.Point(116, 344)
        Me.btnNew.Name = "btnNew"
        Me.btnNew.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnNew.Size = New System.Drawing.Size(103, 37)
        Me.btnNew.TabIndex = 8
        Me.btnNew.TabStop = False
        Me.btnNew.Text = "New"
        '
        'pnlExtended
        '
        Me.pnlExtended.Controls.Add(Me.txtprefix)
        Me.pnlExtended.Controls.Add(Me.lblExtendedTextCaption)
        Me.pnlExtended.Controls.Add(Me.txtExtra)
        Me.pnlExtended.Controls.Add(Me.txtExtra1)
        Me.pnlExtended.Controls.Add(Me.lblExtendedTextCaption1)
        Me.pnlExtended.Controls.Add(Me.lblTextCaption)
        Me.pnlExtended.Location = New System.Drawing.Point(7, 30)
        Me.pnlExtended.Name = "pnlExtended"
        Me.pnlExtended.Size = New System.Drawing.Size(618, 100)
        Me.pnlExtended.TabIndex = 0
        '
        'pnlOne
        '
        Me.pnlOne.Controls.Add(Me.RadLabel1)
        Me.pnlOne.Controls.Add(Me.txtPrefixJoining)
        Me.pnlOne.Location = New System.Drawing.Point(7, 30)
        Me.pnlOne.Name = "pnlOne"
        Me.pnlOne.Size = New System.Drawing.Size(621, 96)
        Me.pnlOne.TabIndex = 29
        '
        'RadLabel1
        '
        Me.RadLabel1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel1.Location = New System.Drawing.Point(6, 3)
        Me.RadLabel1.Name = "RadLabel1"
        Me.RadLabel1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RadLabel1.Size = New System.Drawing.Size(72, 18)
        Me.RadLabel1.TabIndex = 16
        Me.RadLabel1.Text = "RadLabel1"
        '
        'lstPrefixJoining
        '
        Me.lstPrefixJoining.Location = New System.Drawing.Point(7, 157)
        '
        'lstPrefixJoining
        '
        Me.lstPrefixJoining.MasterTemplate.AllowAddNewRow = False
        Me.lstPrefixJoining.MasterTemplate.AllowEditRow = False
        Me.lstPrefixJoining.MasterTemplate.AutoGenerateColumns = False
        Me.lstPrefixJoining.MasterTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        Me.lstPrefixJoining.MasterTemplate.EnableGrouping = False
        Me.lstPrefixJoining.MasterTemplate.ViewDefinition = GridViewDefinition1
        Me.lstPrefixJoining.Name = "lstPrefixJoining"
        Me.lstPrefixJoining.Size = New System.Drawing.Size(623, 181)
        Me.lstPrefixJoining.TabIndex = 30
        '
        'frmPrefixJoining
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(642, 387)
        Me.Controls.Add(Me.lstPrefixJoining)
        Me.Controls.Add(Me.pnlExtended)
        Me.Controls.Add(Me.btnNew)
        Me.Controls.Add(Me.RadMenu1)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.cmdDelete)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.lblListBox)
        Me.Controls.Add(Me.lblNumber)
        Me.Controls.Add(Me.pnlOne)
        Me.Name = "frmPrefixJoining"
        Me.RootElement.ApplyShapeToControl = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Prefix/Attachment/Joining"
        CType(Me.txtPrefixJoining, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdOK, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdDelete, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdClose, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblExtendedTextCaption1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblListBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblExtendedTextCaption, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtExtra1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtExtra, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtprefix, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTextCaption, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadMenu1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnNew, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlExtended, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlExtended.ResumeLayout(False)
        Me.pnlExtended.PerformLayout()
        CType(Me.pnlOne, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlOne.ResumeLayout(False)
        Me.pnlOne.PerformLayout()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lstPrefixJoining.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lstPrefixJoining, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents txtPrefixJoining As Telerik.WinControls.UI.RadTextBox
    Public WithEvents cmdOK As Telerik.WinControls.UI.RadButton
    Public WithEvents cmdDelete As Telerik.WinControls.UI.RadButton
    Public WithEvents cmdClose As Telerik.WinControls.UI.RadButton
    Public WithEvents lblExtendedTextCaption1 As Telerik.WinControls.UI.RadLabel
    Public WithEvents lblListBox As Telerik.WinControls.UI.RadLabel
    Public WithEvents lblExtendedTextCaption As Telerik.WinControls.UI.RadLabel
    Public WithEvents lblNumber As Telerik.WinControls.UI.RadLabel
    Public WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents txtExtra1 As Telerik.WinControls.UI.RadTextBox
    Public WithEvents txtExtra As Telerik.WinControls.UI.RadTextBox
    Public WithEvents lblTextCaption As Telerik.WinControls.UI.RadLabel
    Friend WithEvents mnuFile As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents mnuFileExit As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents mnuLists As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents mnuListBatchIDs As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents mnuListCalendarEvents As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents mnuListsServiceGroups As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents mnuListCustomerClass As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents mnuListManners As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents mnuListAccountRep As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents mnuListMtgAttach As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents mnuListJoiningPhrases As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents mnuListOperators As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents mnuListOrderClass As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents mnuListOrderTypes As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents mnuListsPayoffRequiredItems As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents mnuListPhoneTypes As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents mnuListPropertyTypes As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents mnuListsRecordedInstruments As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents mnuListPrefixes As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents mnuListSearchTypes As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents mnuListUserVariablePrompts As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents RadMenu1 As Telerik.WinControls.UI.RadMenu
    Public WithEvents btnNew As Telerik.WinControls.UI.RadButton
    Friend WithEvents pnlExtended As Telerik.WinControls.UI.RadPanel
    Public WithEvents txtprefix As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents pnlOne As Telerik.WinControls.UI.RadPanel
    Public WithEvents RadLabel1 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents lstPrefixJoining As Telerik.WinControls.UI.RadGridView
End Class
