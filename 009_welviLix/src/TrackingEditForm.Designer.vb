<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class TrackingEditForm
    Inherits Telerik.WinControls.UI.RadForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.AssignedToDropDown = New Telerik.WinControls.UI.RadDropDownList()
        Me.NeedByDatePicker = New Telerik.WinControls.UI.RadDateTimePicker()
        Me.RadLabel1 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel2 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel3 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel4 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel5 = New Telerik.WinControls.UI.RadLabel()
        Me.ManagerDropDown = New Telerik.WinControls.UI.RadDropDownList()
        Me.RadLabel6 = New Telerik.WinControls.UI.RadLabel()
        Me.ActivitiesDropDown = New Telerik.WinControls.UI.RadDropDownList()
        Me.RadLabel7 = New Telerik.WinControls.UI.RadLabel()
        Me.SaveButton = New Telerik.WinControls.UI.RadButton()
        Me.CancelOutButton = New Telerik.WinControls.UI.RadButton()
        Me.FileNumberDescriptionLabel = New Telerik.WinControls.UI.RadLabel()
        Me.FileNumberDropDown = New Telerik.WinControls.UI.RadDropDownList()
        Me.NotesTextBox = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel8 = New Telerik.WinControls.UI.RadLabel()
        Me.FinishedDatePicker = New Telerik.WinControls.UI.RadDateTimePicker()
        Me.StartDatePicker = New Telerik.WinControls.UI.RadDateTimePicker()
        Me.NeedByTimePicker = New Telerik.WinControls.UI.RadDateTimePicker()
        Me.FinishedTimePicker = New Telerik.WinControls.UI.RadDateTimePicker()
        Me.StartTimePicker = New Telerik.WinControls.UI.RadDateTimePicker()
        CType(Me.AssignedToDropDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NeedByDatePicker, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ManagerDropDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ActivitiesDropDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SaveButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CancelOutButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FileNumberDescriptionLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FileNumberDropDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NotesTextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FinishedDatePicker, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StartDatePicker, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NeedByTimePicker, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FinishedTimePicker, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StartTimePicker, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'AssignedToDropDown
        '
        Me.AssignedToDropDown.AutoCompleteDisplayMember = Nothing
        Me.AssignedToDropDown.AutoCompleteValueMember = Nothing
        Me.AssignedToDropDown.DropDownAnimationEnabled = True
        Me.AssignedToDropDown.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.AssignedToDropDown.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AssignedToDropDown.Location = New System.Drawing.Point(86, 58)
        Me.AssignedToDropDown.Margin = New System.Windows.Forms.Padding(1)
        Me.AssignedToDropDown.Name = "AssignedToDropDown"
        Me.AssignedToDropDown.Size = New System.Drawing.Size(174, 23)
        Me.AssignedToDropDown.TabIndex = 5
        Me.AssignedToDropDown.Text = "OperatorDropDown"
        '
        'NeedByDatePicker
        '
        Me.NeedByDatePicker.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NeedByDatePicker.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.NeedByDatePicker.Location = New System.Drawing.Point(444, 58)
        Me.NeedByDatePicker.Margin = New System.Windows.Forms.Padding(1)
        Me.NeedByDatePicker.Name = "NeedByDatePicker"
        Me.NeedByDatePicker.Size = New System.Drawing.Size(88, 23)
        Me.NeedByDatePicker.TabIndex = 14
        Me.NeedByDatePicker.TabStop = False
        Me.NeedByDatePicker.Value = New Date(CType(0, Long))
        '
        'RadLabel1
        '
        Me.RadLabel1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel1.Location = New System.Drawing.Point(2, 59)
        Me.RadLabel1.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel1.Name = "RadLabel1"
        Me.RadLabel1.Size = New System.Drawing.Size(82, 21)
        Me.RadLabel1.TabIndex = 4
        Me.RadLabel1.Text = "Assigned To:"
        Me.RadLabel1.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        '
        'RadLabel2
        '
        Me.RadLabel2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel2.Location = New System.Drawing.Point(391, 34)
        Me.RadLabel2.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel2.Name = "RadLabel2"
        Me.RadLabel2.Size = New System.Drawing.Size(52, 21)
        Me.RadLabel2.TabIndex = 10
        Me.RadLabel2.Text = "Started:"
        Me.RadLabel2.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        CType(Me.RadLabel2.GetChildAt(0), Telerik.WinControls.UI.RadLabelElement).TextAlignment = System.Drawing.ContentAlignment.TopLeft
        CType(Me.RadLabel2.GetChildAt(0), Telerik.WinControls.RadItem).Text = "Started:"
        CType(Me.RadLabel2.GetChildAt(0).GetChildAt(1), Telerik.WinControls.Primitives.BorderPrimitive).FitToSizeMode = Telerik.WinControls.RadFitToSizeMode.FitToParentBounds
        CType(Me.RadLabel2.GetChildAt(0).GetChildAt(1), Telerik.WinControls.Primitives.BorderPrimitive).BoxStyle = Telerik.WinControls.BorderBoxStyle.SingleBorder
        CType(Me.RadLabel2.GetChildAt(0).GetChildAt(1), Telerik.WinControls.Primitives.BorderPrimitive).BorderDrawMode = Telerik.WinControls.BorderDrawModes.HorizontalOverVertical
        CType(CType(Me.RadLabel2.GetChildAt(0).GetChildAt(1), Telerik.WinControls.Primitives.BorderPrimitive), Telerik.WinControls.VisualElement).SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.Default
        CType(CType(Me.RadLabel2.GetChildAt(0).GetChildAt(1), Telerik.WinControls.Primitives.BorderPrimitive), Telerik.WinControls.RadElement).Visibility = Telerik.WinControls.ElementVisibility.Hidden
        '
        'RadLabel3
        '
        Me.RadLabel3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel3.Location = New System.Drawing.Point(383, 59)
        Me.RadLabel3.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel3.Name = "RadLabel3"
        Me.RadLabel3.Size = New System.Drawing.Size(59, 21)
        Me.RadLabel3.TabIndex = 13
        Me.RadLabel3.Text = "Need By:"
        Me.RadLabel3.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        '
        'RadLabel4
        '
        Me.RadLabel4.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel4.Location = New System.Drawing.Point(384, 84)
        Me.RadLabel4.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel4.Name = "RadLabel4"
        Me.RadLabel4.Size = New System.Drawing.Size(58, 21)
        Me.RadLabel4.TabIndex = 16
        Me.RadLabel4.Text = "Finished:"
        Me.RadLabel4.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        '
        'RadLabel5
        '
        Me.RadLabel5.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel5.Location = New System.Drawing.Point(22, 84)
        Me.RadLabel5.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel5.Name = "RadLabel5"
        Me.RadLabel5.Size = New System.Drawing.Size(62, 21)
        Me.RadLabel5.TabIndex = 6
        Me.RadLabel5.Text = "Manager:"
        Me.RadLabel5.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        '
        'ManagerDropDown
        '
        Me.ManagerDropDown.AutoCompleteDisplayMember = Nothing
        Me.ManagerDropDown.AutoCompleteValueMember = Nothing
        Me.ManagerDropDown.DropDownAnimationEnabled = True
        Me.ManagerDropDown.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.ManagerDropDown.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ManagerDropDown.Location = New System.Drawing.Point(86, 83)
        Me.ManagerDropDown.Margin = New System.Windows.Forms.Padding(1)
        Me.ManagerDropDown.Name = "ManagerDropDown"
        Me.ManagerDropDown.Size = New System.Drawing.Size(173, 23)
        Me.ManagerDropDown.TabIndex = 7
        Me.ManagerDropDown.Text = "ManagerDropDown"
        '
        'RadLabel6
        '
        Me.RadLabel6.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel6.Location = New System.Drawing.Point(2, 9)
        Me.RadLabel6.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel6.Name = "RadLabel6"
        Me.RadLabel6.Size = New System.Drawing.Size(82, 21)
        Me.RadLabel6.TabIndex = 0
        Me.RadLabel6.Text = "File Number:"
        Me.RadLabel6.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        '
        'ActivitiesDropDown
        '
        Me.ActivitiesDropDown.AutoCompleteDisplayMember = Nothing
        Me.ActivitiesDropDown.AutoCompleteValueMember = Nothing
        Me.ActivitiesDropDown.DropDownAnimationEnabled = True
        Me.ActivitiesDropDown.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.ActivitiesDropDown.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActivitiesDropDown.Location = New System.Drawing.Point(86, 33)
        Me.ActivitiesDropDown.Margin = New System.Windows.Forms.Padding(1)
        Me.ActivitiesDropDown.Name = "ActivitiesDropDown"
        Me.ActivitiesDropDown.Size = New System.Drawing.Size(174, 23)
        Me.ActivitiesDropDown.TabIndex = 3
        Me.ActivitiesDropDown.Text = "ActivitiesDropDown"
        '
        'RadLabel7
        '
        Me.RadLabel7.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel7.Location = New System.Drawing.Point(31, 34)
        Me.RadLabel7.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel7.Name = "RadLabel7"
        Me.RadLabel7.Size = New System.Drawing.Size(53, 21)
        Me.RadLabel7.TabIndex = 2
        Me.RadLabel7.Text = "Activity:"
        Me.RadLabel7.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        '
        'SaveButton
        '
        Me.SaveButton.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SaveButton.Location = New System.Drawing.Point(526, 138)
        Me.SaveButton.Name = "SaveButton"
        Me.SaveButton.Size = New System.Drawing.Size(85, 34)
        Me.SaveButton.TabIndex = 19
        Me.SaveButton.Text = "Save"
        '
        'CancelOutButton
        '
        Me.CancelOutButton.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CancelOutButton.Location = New System.Drawing.Point(435, 138)
        Me.CancelOutButton.Name = "CancelOutButton"
        Me.CancelOutButton.Size = New System.Drawing.Size(85, 34)
        Me.CancelOutButton.TabIndex = 20
        Me.CancelOutButton.Text = "Cancel"
        '
        'FileNumberDescriptionLabel
        '
        Me.FileNumberDescriptionLabel.AutoSize = False
        Me.FileNumberDescriptionLabel.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FileNumberDescriptionLabel.Location = New System.Drawing.Point(212, 8)
        Me.FileNumberDescriptionLabel.Margin = New System.Windows.Forms.Padding(1)
        Me.FileNumberDescriptionLabel.Name = "FileNumberDescriptionLabel"
        Me.FileNumberDescriptionLabel.Size = New System.Drawing.Size(399, 23)
        Me.FileNumberDescriptionLabel.TabIndex = 13
        Me.FileNumberDescriptionLabel.Text = "Tracking Name"
        '
        'FileNumberDropDown
        '
        Me.FileNumberDropDown.AutoCompleteDisplayMember = Nothing
        Me.FileNumberDropDown.AutoCompleteValueMember = Nothing
        Me.FileNumberDropDown.DropDownAnimationEnabled = True
        Me.FileNumberDropDown.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FileNumberDropDown.Location = New System.Drawing.Point(86, 8)
        Me.FileNumberDropDown.Margin = New System.Windows.Forms.Padding(1)
        Me.FileNumberDropDown.MaxLength = 14
        Me.FileNumberDropDown.Name = "FileNumberDropDown"
        Me.FileNumberDropDown.Size = New System.Drawing.Size(124, 23)
        Me.FileNumberDropDown.TabIndex = 1
        '
        'NotesTextBox
        '
        Me.NotesTextBox.AutoSize = False
        Me.NotesTextBox.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NotesTextBox.Location = New System.Drawing.Point(86, 108)
        Me.NotesTextBox.Multiline = True
        Me.NotesTextBox.Name = "NotesTextBox"
        Me.NotesTextBox.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.NotesTextBox.Size = New System.Drawing.Size(276, 64)
        Me.NotesTextBox.TabIndex = 9
        Me.NotesTextBox.TabStop = False
        '
        'RadLabel8
        '
        Me.RadLabel8.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel8.Location = New System.Drawing.Point(39, 126)
        Me.RadLabel8.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel8.Name = "RadLabel8"
        Me.RadLabel8.Size = New System.Drawing.Size(45, 21)
        Me.RadLabel8.TabIndex = 8
        Me.RadLabel8.Text = "Notes:"
        Me.RadLabel8.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        '
        'FinishedDatePicker
        '
        Me.FinishedDatePicker.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FinishedDatePicker.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.FinishedDatePicker.Location = New System.Drawing.Point(444, 83)
        Me.FinishedDatePicker.Margin = New System.Windows.Forms.Padding(1)
        Me.FinishedDatePicker.Name = "FinishedDatePicker"
        Me.FinishedDatePicker.Size = New System.Drawing.Size(88, 23)
        Me.FinishedDatePicker.TabIndex = 17
        Me.FinishedDatePicker.TabStop = False
        Me.FinishedDatePicker.Value = New Date(CType(0, Long))
        '
        'StartDatePicker
        '
        Me.StartDatePicker.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StartDatePicker.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.StartDatePicker.Location = New System.Drawing.Point(444, 33)
        Me.StartDatePicker.Margin = New System.Windows.Forms.Padding(1)
        Me.StartDatePicker.Name = "StartDatePicker"
        Me.StartDatePicker.Size = New System.Drawing.Size(88, 23)
        Me.StartDatePicker.TabIndex = 11
        Me.StartDatePicker.TabStop = False
        Me.StartDatePicker.Value = New Date(CType(0, Long))
        '
        'NeedByTimePicker
        '
        Me.NeedByTimePicker.CustomFormat = "hh:mm tt"
        Me.NeedByTimePicker.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NeedByTimePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.NeedByTimePicker.Location = New System.Drawing.Point(533, 58)
        Me.NeedByTimePicker.Margin = New System.Windows.Forms.Padding(1)
        Me.NeedByTimePicker.Name = "NeedByTimePicker"
        Me.NeedByTimePicker.ShowUpDown = True
        Me.NeedByTimePicker.Size = New System.Drawing.Size(78, 23)
        Me.NeedByTimePicker.TabIndex = 15
        Me.NeedByTimePicker.TabStop = False
        Me.NeedByTimePicker.Value = New Date(CType(0, Long))
        '
        'FinishedTimePicker
        '
        Me.FinishedTimePicker.CustomFormat = "hh:mm tt"
        Me.FinishedTimePicker.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FinishedTimePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.FinishedTimePicker.Location = New System.Drawing.Point(533, 83)
        Me.FinishedTimePicker.Margin = New System.Windows.Forms.Padding(1)
        Me.FinishedTimePicker.Name = "FinishedTimePicker"
        Me.FinishedTimePicker.ShowUpDown = True
        Me.FinishedTimePicker.Size = New System.Drawing.Size(78, 23)
        Me.FinishedTimePicker.TabIndex = 18
        Me.FinishedTimePicker.TabStop = False
        Me.FinishedTimePicker.Value = New Date(CType(0, Long))
        '
        'StartTimePicker
        '
        Me.StartTimePicker.CustomFormat = "hh:mm tt"
        Me.StartTimePicker.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StartTimePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.StartTimePicker.Location = New System.Drawing.Point(533, 33)
        Me.StartTimePicker.Margin = New System.Windows.Forms.Padding(1)
        Me.StartTimePicker.Name = "StartTimePicker"
        Me.StartTimePicker.ShowUpDown = True
        Me.StartTimePicker.Size = New System.Drawing.Size(78, 23)
        Me.StartTimePicker.TabIndex = 12
        Me.StartTimePicker.TabStop = False
        Me.StartTimePicker.Value = New Date(CType(0, Long))
        '
        'TrackingEditForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(620, 175)
        Me.Controls.Add(Me.RadLabel2)
        Me.Controls.Add(Me.RadLabel8)
        Me.Controls.Add(Me.StartTimePicker)
        Me.Controls.Add(Me.FinishedTimePicker)
        Me.Controls.Add(Me.StartDatePicker)
        Me.Controls.Add(Me.NeedByTimePicker)
        Me.Controls.Add(Me.FinishedDatePicker)
        Me.Controls.Add(Me.NotesTextBox)
        Me.Controls.Add(Me.FileNumberDropDown)
        Me.Controls.Add(Me.FileNumberDescriptionLabel)
        Me.Controls.Add(Me.AssignedToDropDown)
        Me.Controls.Add(Me.ActivitiesDropDown)
        Me.Controls.Add(Me.CancelOutButton)
        Me.Controls.Add(Me.SaveButton)
        Me.Controls.Add(Me.RadLabel7)
        Me.Controls.Add(Me.RadLabel6)
        Me.Controls.Add(Me.RadLabel5)
        Me.Controls.Add(Me.NeedByDatePicker)
        Me.Controls.Add(Me.ManagerDropDown)
        Me.Controls.Add(Me.RadLabel4)
        Me.Controls.Add(Me.RadLabel3)
        Me.Controls.Add(Me.RadLabel1)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "TrackingEditForm"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Tracking Edit Form"
        CType(Me.AssignedToDropDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NeedByDatePicker, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ManagerDropDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ActivitiesDropDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SaveButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CancelOutButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FileNumberDescriptionLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FileNumberDropDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NotesTextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FinishedDatePicker, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StartDatePicker, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NeedByTimePicker, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FinishedTimePicker, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StartTimePicker, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents AssignedToDropDown As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents NeedByDatePicker As Telerik.WinControls.UI.RadDateTimePicker
    Friend WithEvents RadLabel1 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel2 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel3 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel4 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel5 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents ManagerDropDown As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents RadLabel6 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents ActivitiesDropDown As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents RadLabel7 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents SaveButton As Telerik.WinControls.UI.RadButton
    Friend WithEvents CancelOutButton As Telerik.WinControls.UI.RadButton
    Friend WithEvents FileNumberDescriptionLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents FileNumberDropDown As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents NotesTextBox As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel8 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents FinishedDatePicker As Telerik.WinControls.UI.RadDateTimePicker
    Friend WithEvents StartDatePicker As Telerik.WinControls.UI.RadDateTimePicker
    Friend WithEvents NeedByTimePicker As Telerik.WinControls.UI.RadDateTimePicker
    Friend WithEvents FinishedTimePicker As Telerik.WinControls.UI.RadDateTimePicker
    Friend WithEvents StartTimePicker As Telerik.WinControls.UI.RadDateTimePicker
End Class
