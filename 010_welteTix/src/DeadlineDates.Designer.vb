<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DeadlineDates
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
        Me.btnSave = New Telerik.WinControls.UI.RadButton()
        Me.btnCancel = New Telerik.WinControls.UI.RadButton()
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
        CType(Me.btnSave, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnCancel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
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
        Me.uxDates.Location = New System.Drawing.Point(16, 12)
        Me.uxDates.Name = "uxDates"
        Me.uxDates.Size = New System.Drawing.Size(330, 252)
        Me.uxDates.TabIndex = 2
        '
        'ckLoanCmmitDeadline
        '
        Me.ckLoanCmmitDeadline.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.ckLoanCmmitDeadline.Location = New System.Drawing.Point(7, 181)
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
        Me.uxSecondEscrowDeadlineDate.Size = New System.Drawing.Size(115, 27)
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
        Me.uxInspectionDeadline.Location = New System.Drawing.Point(133, 154)
        Me.uxInspectionDeadline.Name = "uxInspectionDeadline"
        Me.uxInspectionDeadline.Size = New System.Drawing.Size(119, 27)
        Me.uxInspectionDeadline.TabIndex = 48
        Me.uxInspectionDeadline.TabStop = False
        Me.uxInspectionDeadline.Text = "2/18/2020"
        Me.uxInspectionDeadline.Value = New Date(2020, 2, 18, 10, 45, 45, 328)
        '
        'RadLabel6
        '
        Me.RadLabel6.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel6.Location = New System.Drawing.Point(7, 154)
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
        Me.uxLoanCommitmentDate.Location = New System.Drawing.Point(137, 205)
        Me.uxLoanCommitmentDate.Name = "uxLoanCommitmentDate"
        Me.uxLoanCommitmentDate.Size = New System.Drawing.Size(115, 27)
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
        Me.uxSpecialEffDate.Size = New System.Drawing.Size(117, 27)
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
        Me.lblLoanComitDeadlineDate.Location = New System.Drawing.Point(45, 208)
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
        Me.uxEscrowDeadlineDate.Size = New System.Drawing.Size(117, 27)
        Me.uxEscrowDeadlineDate.TabIndex = 42
        Me.uxEscrowDeadlineDate.TabStop = False
        Me.uxEscrowDeadlineDate.Text = "2/18/2020"
        Me.uxEscrowDeadlineDate.Value = New Date(2020, 2, 18, 10, 45, 45, 328)
        '
        'btnSave
        '
        Me.btnSave.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.btnSave.Location = New System.Drawing.Point(242, 279)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(104, 30)
        Me.btnSave.TabIndex = 4
        Me.btnSave.Text = "Submit"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.btnCancel.Location = New System.Drawing.Point(132, 279)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(104, 30)
        Me.btnCancel.TabIndex = 5
        Me.btnCancel.Text = "Cancel"
        '
        'DeadlineDates
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(358, 321)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.uxDates)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DeadlineDates"
        Me.RootElement.ApplyShapeToControl = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Deadline Dates"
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
        CType(Me.btnSave, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnCancel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents uxDates As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents ckLoanCmmitDeadline As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents ckSecondEscrowDeadlin As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents lblSecondEscDeadlineDate As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxSecondEscrowDeadlineDate As Telerik.WinControls.UI.RadDateTimePicker
    Friend WithEvents ckisRefinance As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents uxInspectionDeadline As Telerik.WinControls.UI.RadDateTimePicker
    Friend WithEvents RadLabel6 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxLoanCommitmentDate As Telerik.WinControls.UI.RadDateTimePicker
    Friend WithEvents RadLabel5 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxSpecialEffDate As Telerik.WinControls.UI.RadDateTimePicker
    Friend WithEvents uxEscrowDeadlineApplicable As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents lblLoanComitDeadlineDate As Telerik.WinControls.UI.RadLabel
    Friend WithEvents lblEscrowDeadline As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxEscrowDeadlineDate As Telerik.WinControls.UI.RadDateTimePicker
    Friend WithEvents btnSave As Telerik.WinControls.UI.RadButton
    Friend WithEvents btnCancel As Telerik.WinControls.UI.RadButton
End Class
