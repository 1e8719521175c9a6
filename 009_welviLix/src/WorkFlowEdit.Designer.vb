<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class WorkFlowEdit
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
        Me.lblFileNum = New Telerik.WinControls.UI.RadLabel()
        Me.txtFileNumber = New Telerik.WinControls.UI.RadTextBox()
        Me.txtNotesHistory = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel6 = New Telerik.WinControls.UI.RadLabel()
        Me.txtNotes = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel5 = New Telerik.WinControls.UI.RadLabel()
        Me.uxCompletionDate = New Telerik.WinControls.UI.RadDateTimePicker()
        Me.uxNeedBy = New Telerik.WinControls.UI.RadDateTimePicker()
        Me.RadLabel4 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel3 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel2 = New Telerik.WinControls.UI.RadLabel()
        Me.lblTaskName = New Telerik.WinControls.UI.RadLabel()
        Me.uxStartDate = New Telerik.WinControls.UI.RadDateTimePicker()
        Me.RadLabel1 = New Telerik.WinControls.UI.RadLabel()
        Me.btnUpdate = New Telerik.WinControls.UI.RadButton()
        Me.btnCancel = New Telerik.WinControls.UI.RadButton()
        Me.uxClearStartDateButton = New Telerik.WinControls.UI.RadButton()
        CType(Me.RadGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadGroupBox1.SuspendLayout()
        CType(Me.lblFileNum, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFileNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNotesHistory, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNotes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxCompletionDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxNeedBy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTaskName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxStartDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnUpdate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnCancel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxClearStartDateButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RadGroupBox1
        '
        Me.RadGroupBox1.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RadGroupBox1.Controls.Add(Me.lblFileNum)
        Me.RadGroupBox1.Controls.Add(Me.txtFileNumber)
        Me.RadGroupBox1.Controls.Add(Me.txtNotesHistory)
        Me.RadGroupBox1.Controls.Add(Me.RadLabel6)
        Me.RadGroupBox1.Controls.Add(Me.txtNotes)
        Me.RadGroupBox1.Controls.Add(Me.RadLabel5)
        Me.RadGroupBox1.Controls.Add(Me.uxCompletionDate)
        Me.RadGroupBox1.Controls.Add(Me.uxNeedBy)
        Me.RadGroupBox1.Controls.Add(Me.RadLabel4)
        Me.RadGroupBox1.Controls.Add(Me.RadLabel3)
        Me.RadGroupBox1.Controls.Add(Me.RadLabel2)
        Me.RadGroupBox1.Controls.Add(Me.lblTaskName)
        Me.RadGroupBox1.Controls.Add(Me.uxStartDate)
        Me.RadGroupBox1.Controls.Add(Me.RadLabel1)
        Me.RadGroupBox1.HeaderText = ""
        Me.RadGroupBox1.Location = New System.Drawing.Point(13, 13)
        Me.RadGroupBox1.Name = "RadGroupBox1"
        Me.RadGroupBox1.Size = New System.Drawing.Size(600, 475)
        Me.RadGroupBox1.TabIndex = 0
        '
        'lblFileNum
        '
        Me.lblFileNum.Font = New System.Drawing.Font("Segoe UI", 9.5!)
        Me.lblFileNum.Location = New System.Drawing.Point(288, 99)
        Me.lblFileNum.Name = "lblFileNum"
        Me.lblFileNum.Size = New System.Drawing.Size(102, 20)
        Me.lblFileNum.TabIndex = 13
        Me.lblFileNum.Text = "Associate to File:"
        '
        'txtFileNumber
        '
        Me.txtFileNumber.Location = New System.Drawing.Point(392, 99)
        Me.txtFileNumber.Name = "txtFileNumber"
        Me.txtFileNumber.Size = New System.Drawing.Size(100, 20)
        Me.txtFileNumber.TabIndex = 12
        '
        'txtNotesHistory
        '
        Me.txtNotesHistory.Font = New System.Drawing.Font("Segoe UI", 9.5!)
        Me.txtNotesHistory.Location = New System.Drawing.Point(17, 275)
        Me.txtNotesHistory.Multiline = True
        Me.txtNotesHistory.Name = "txtNotesHistory"
        Me.txtNotesHistory.ReadOnly = True
        Me.txtNotesHistory.RootElement.StretchVertically = True
        Me.txtNotesHistory.Size = New System.Drawing.Size(566, 195)
        Me.txtNotesHistory.TabIndex = 11
        Me.txtNotesHistory.TabStop = False
        '
        'RadLabel6
        '
        Me.RadLabel6.Font = New System.Drawing.Font("Segoe UI", 9.5!)
        Me.RadLabel6.Location = New System.Drawing.Point(17, 245)
        Me.RadLabel6.Name = "RadLabel6"
        Me.RadLabel6.Size = New System.Drawing.Size(88, 20)
        Me.RadLabel6.TabIndex = 10
        Me.RadLabel6.Text = "Notes History:"
        '
        'txtNotes
        '
        Me.txtNotes.Font = New System.Drawing.Font("Segoe UI", 9.5!)
        Me.txtNotes.Location = New System.Drawing.Point(17, 157)
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.RootElement.StretchVertically = True
        Me.txtNotes.Size = New System.Drawing.Size(566, 82)
        Me.txtNotes.TabIndex = 2
        '
        'RadLabel5
        '
        Me.RadLabel5.Font = New System.Drawing.Font("Segoe UI", 9.5!)
        Me.RadLabel5.Location = New System.Drawing.Point(17, 127)
        Me.RadLabel5.Name = "RadLabel5"
        Me.RadLabel5.Size = New System.Drawing.Size(44, 20)
        Me.RadLabel5.TabIndex = 8
        Me.RadLabel5.Text = "Notes:"
        '
        'uxCompletionDate
        '
        Me.uxCompletionDate.CustomFormat = "MM/dd/yyyy"
        Me.uxCompletionDate.Font = New System.Drawing.Font("Segoe UI", 9.5!)
        Me.uxCompletionDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.uxCompletionDate.Location = New System.Drawing.Point(118, 97)
        Me.uxCompletionDate.Name = "uxCompletionDate"
        Me.uxCompletionDate.Size = New System.Drawing.Size(164, 22)
        Me.uxCompletionDate.TabIndex = 1
        Me.uxCompletionDate.TabStop = False
        Me.uxCompletionDate.Text = "09/11/2019"
        Me.uxCompletionDate.Value = New Date(2019, 9, 11, 17, 5, 40, 889)
        '
        'uxNeedBy
        '
        Me.uxNeedBy.CustomFormat = "MM/dd/yyyy"
        Me.uxNeedBy.Font = New System.Drawing.Font("Segoe UI", 9.5!)
        Me.uxNeedBy.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.uxNeedBy.Location = New System.Drawing.Point(329, 58)
        Me.uxNeedBy.Name = "uxNeedBy"
        Me.uxNeedBy.Size = New System.Drawing.Size(130, 22)
        Me.uxNeedBy.TabIndex = 6
        Me.uxNeedBy.TabStop = False
        Me.uxNeedBy.Text = "09/11/2019"
        Me.uxNeedBy.Value = New Date(2019, 9, 11, 17, 5, 40, 889)
        '
        'RadLabel4
        '
        Me.RadLabel4.Font = New System.Drawing.Font("Segoe UI", 9.5!)
        Me.RadLabel4.Location = New System.Drawing.Point(261, 59)
        Me.RadLabel4.Name = "RadLabel4"
        Me.RadLabel4.Size = New System.Drawing.Size(62, 20)
        Me.RadLabel4.TabIndex = 5
        Me.RadLabel4.Text = "Need By :"
        '
        'RadLabel3
        '
        Me.RadLabel3.Font = New System.Drawing.Font("Segoe UI", 9.5!)
        Me.RadLabel3.Location = New System.Drawing.Point(8, 99)
        Me.RadLabel3.Name = "RadLabel3"
        Me.RadLabel3.Size = New System.Drawing.Size(107, 20)
        Me.RadLabel3.TabIndex = 4
        Me.RadLabel3.Text = "Completion Date:"
        '
        'RadLabel2
        '
        Me.RadLabel2.Font = New System.Drawing.Font("Segoe UI", 9.5!)
        Me.RadLabel2.Location = New System.Drawing.Point(48, 61)
        Me.RadLabel2.Name = "RadLabel2"
        Me.RadLabel2.Size = New System.Drawing.Size(67, 20)
        Me.RadLabel2.TabIndex = 3
        Me.RadLabel2.Text = "Start Date:"
        '
        'lblTaskName
        '
        Me.lblTaskName.Font = New System.Drawing.Font("Segoe UI", 9.5!)
        Me.lblTaskName.Location = New System.Drawing.Point(118, 33)
        Me.lblTaskName.Name = "lblTaskName"
        Me.lblTaskName.Size = New System.Drawing.Size(35, 20)
        Me.lblTaskName.TabIndex = 2
        Me.lblTaskName.Text = "Task:"
        '
        'uxStartDate
        '
        Me.uxStartDate.CustomFormat = "MM/dd/yyyy"
        Me.uxStartDate.Font = New System.Drawing.Font("Segoe UI", 9.5!)
        Me.uxStartDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.uxStartDate.Location = New System.Drawing.Point(118, 59)
        Me.uxStartDate.Name = "uxStartDate"
        Me.uxStartDate.ReadOnly = True
        Me.uxStartDate.Size = New System.Drawing.Size(120, 22)
        Me.uxStartDate.TabIndex = 1
        Me.uxStartDate.TabStop = False
        Me.uxStartDate.Text = "09/11/2019"
        Me.uxStartDate.Value = New Date(2019, 9, 11, 17, 5, 40, 889)
        '
        'RadLabel1
        '
        Me.RadLabel1.Font = New System.Drawing.Font("Segoe UI", 9.5!)
        Me.RadLabel1.Location = New System.Drawing.Point(80, 33)
        Me.RadLabel1.Name = "RadLabel1"
        Me.RadLabel1.Size = New System.Drawing.Size(35, 20)
        Me.RadLabel1.TabIndex = 0
        Me.RadLabel1.Text = "Task:"
        '
        'btnUpdate
        '
        Me.btnUpdate.Font = New System.Drawing.Font("Segoe UI", 9.5!)
        Me.btnUpdate.Location = New System.Drawing.Point(509, 494)
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Size = New System.Drawing.Size(110, 24)
        Me.btnUpdate.TabIndex = 4
        Me.btnUpdate.Text = "Update"
        '
        'btnCancel
        '
        Me.btnCancel.Font = New System.Drawing.Font("Segoe UI", 9.5!)
        Me.btnCancel.Location = New System.Drawing.Point(393, 494)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(110, 24)
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "Cancel"
        '
        'uxClearStartDateButton
        '
        Me.uxClearStartDateButton.Font = New System.Drawing.Font("Segoe UI", 9.5!)
        Me.uxClearStartDateButton.Location = New System.Drawing.Point(13, 494)
        Me.uxClearStartDateButton.Name = "uxClearStartDateButton"
        Me.uxClearStartDateButton.Size = New System.Drawing.Size(110, 24)
        Me.uxClearStartDateButton.TabIndex = 5
        Me.uxClearStartDateButton.TabStop = False
        Me.uxClearStartDateButton.Text = "Clear Start Date"
        '
        'WorkFlowEdit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(622, 530)
        Me.Controls.Add(Me.uxClearStartDateButton)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnUpdate)
        Me.Controls.Add(Me.RadGroupBox1)
        Me.Name = "WorkFlowEdit"
        Me.RootElement.ApplyShapeToControl = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "WorkFlowEdit"
        CType(Me.RadGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadGroupBox1.ResumeLayout(False)
        Me.RadGroupBox1.PerformLayout()
        CType(Me.lblFileNum, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFileNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNotesHistory, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNotes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxCompletionDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxNeedBy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTaskName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxStartDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnUpdate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnCancel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxClearStartDateButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents RadGroupBox1 As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents uxStartDate As Telerik.WinControls.UI.RadDateTimePicker
    Friend WithEvents txtNotes As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel5 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxCompletionDate As Telerik.WinControls.UI.RadDateTimePicker
    Friend WithEvents uxNeedBy As Telerik.WinControls.UI.RadDateTimePicker
    Friend WithEvents RadLabel4 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel3 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel2 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents lblTaskName As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel1 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents btnUpdate As Telerik.WinControls.UI.RadButton
    Friend WithEvents btnCancel As Telerik.WinControls.UI.RadButton
    Friend WithEvents txtNotesHistory As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel6 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents lblFileNum As Telerik.WinControls.UI.RadLabel
    Friend WithEvents txtFileNumber As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uxClearStartDateButton As Telerik.WinControls.UI.RadButton
End Class
