<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FileNumberTrackingEditForm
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
        Me.RadLabel1 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel2 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel3 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel4 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel5 = New Telerik.WinControls.UI.RadLabel()
        Me.ManagerDropDown = New Telerik.WinControls.UI.RadDropDownList()
        Me.ActivitiesDropDown = New Telerik.WinControls.UI.RadDropDownList()
        Me.RadLabel7 = New Telerik.WinControls.UI.RadLabel()
        Me.SaveButton = New Telerik.WinControls.UI.RadButton()
        Me.CancelOutButton = New Telerik.WinControls.UI.RadButton()
        Me.NotesTextBox = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel8 = New Telerik.WinControls.UI.RadLabel()
        Me.uxStartDatePicker = New Telerik.WinControls.UI.RadDateTimePicker()
        Me.uxNeedByDatePicker = New Telerik.WinControls.UI.RadDateTimePicker()
        Me.uxFinishedDatePicker = New Telerik.WinControls.UI.RadDateTimePicker()
        Me.uxStartTimePicker = New Telerik.WinControls.UI.RadTimePicker()
        Me.uxNeedByTimePicker = New Telerik.WinControls.UI.RadTimePicker()
        Me.uxFinishedTimePicker = New Telerik.WinControls.UI.RadTimePicker()
        CType(Me.AssignedToDropDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ManagerDropDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ActivitiesDropDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SaveButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CancelOutButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NotesTextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxStartDatePicker, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxNeedByDatePicker, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxFinishedDatePicker, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxStartTimePicker, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxNeedByTimePicker, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxFinishedTimePicker, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.AssignedToDropDown.Location = New System.Drawing.Point(86, 35)
        Me.AssignedToDropDown.Margin = New System.Windows.Forms.Padding(1)
        Me.AssignedToDropDown.Name = "AssignedToDropDown"
        Me.AssignedToDropDown.Size = New System.Drawing.Size(174, 27)
        Me.AssignedToDropDown.TabIndex = 5
        Me.AssignedToDropDown.Text = "OperatorDropDown"
        Me.AssignedToDropDown.ThemeName = "Fluent"
        '
        'RadLabel1
        '
        Me.RadLabel1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel1.Location = New System.Drawing.Point(2, 36)
        Me.RadLabel1.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel1.Name = "RadLabel1"
        Me.RadLabel1.Size = New System.Drawing.Size(82, 21)
        Me.RadLabel1.TabIndex = 4
        Me.RadLabel1.Text = "Assigned To:"
        Me.RadLabel1.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.RadLabel1.ThemeName = "Fluent"
        '
        'RadLabel2
        '
        Me.RadLabel2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel2.Location = New System.Drawing.Point(348, 9)
        Me.RadLabel2.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel2.Name = "RadLabel2"
        Me.RadLabel2.Size = New System.Drawing.Size(52, 21)
        Me.RadLabel2.TabIndex = 10
        Me.RadLabel2.Text = "Started:"
        Me.RadLabel2.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.RadLabel2.ThemeName = "Fluent"
        CType(Me.RadLabel2.GetChildAt(0), Telerik.WinControls.UI.RadLabelElement).TextAlignment = System.Drawing.ContentAlignment.TopLeft
        CType(Me.RadLabel2.GetChildAt(0), Telerik.WinControls.UI.RadLabelElement).Text = "Started:"
        CType(Me.RadLabel2.GetChildAt(0).GetChildAt(1), Telerik.WinControls.Primitives.BorderPrimitive).FitToSizeMode = Telerik.WinControls.RadFitToSizeMode.FitToParentBounds
        CType(Me.RadLabel2.GetChildAt(0).GetChildAt(1), Telerik.WinControls.Primitives.BorderPrimitive).BoxStyle = Telerik.WinControls.BorderBoxStyle.SingleBorder
        CType(Me.RadLabel2.GetChildAt(0).GetChildAt(1), Telerik.WinControls.Primitives.BorderPrimitive).BorderDrawMode = CType(2, Telerik.WinControls.BorderDrawModes)
        CType(Me.RadLabel2.GetChildAt(0).GetChildAt(1), Telerik.WinControls.Primitives.BorderPrimitive).SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.Default
        CType(Me.RadLabel2.GetChildAt(0).GetChildAt(1), Telerik.WinControls.Primitives.BorderPrimitive).Visibility = Telerik.WinControls.ElementVisibility.Hidden
        '
        'RadLabel3
        '
        Me.RadLabel3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel3.Location = New System.Drawing.Point(340, 36)
        Me.RadLabel3.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel3.Name = "RadLabel3"
        Me.RadLabel3.Size = New System.Drawing.Size(59, 21)
        Me.RadLabel3.TabIndex = 13
        Me.RadLabel3.Text = "Need By:"
        Me.RadLabel3.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.RadLabel3.ThemeName = "Fluent"
        '
        'RadLabel4
        '
        Me.RadLabel4.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel4.Location = New System.Drawing.Point(341, 63)
        Me.RadLabel4.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel4.Name = "RadLabel4"
        Me.RadLabel4.Size = New System.Drawing.Size(58, 21)
        Me.RadLabel4.TabIndex = 16
        Me.RadLabel4.Text = "Finished:"
        Me.RadLabel4.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.RadLabel4.ThemeName = "Fluent"
        '
        'RadLabel5
        '
        Me.RadLabel5.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel5.Location = New System.Drawing.Point(22, 63)
        Me.RadLabel5.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel5.Name = "RadLabel5"
        Me.RadLabel5.Size = New System.Drawing.Size(62, 21)
        Me.RadLabel5.TabIndex = 6
        Me.RadLabel5.Text = "Manager:"
        Me.RadLabel5.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.RadLabel5.ThemeName = "Fluent"
        '
        'ManagerDropDown
        '
        Me.ManagerDropDown.AutoCompleteDisplayMember = Nothing
        Me.ManagerDropDown.AutoCompleteValueMember = Nothing
        Me.ManagerDropDown.DropDownAnimationEnabled = True
        Me.ManagerDropDown.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.ManagerDropDown.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ManagerDropDown.Location = New System.Drawing.Point(86, 62)
        Me.ManagerDropDown.Margin = New System.Windows.Forms.Padding(1)
        Me.ManagerDropDown.Name = "ManagerDropDown"
        Me.ManagerDropDown.Size = New System.Drawing.Size(173, 27)
        Me.ManagerDropDown.TabIndex = 7
        Me.ManagerDropDown.Text = "ManagerDropDown"
        Me.ManagerDropDown.ThemeName = "Fluent"
        '
        'ActivitiesDropDown
        '
        Me.ActivitiesDropDown.AutoCompleteDisplayMember = Nothing
        Me.ActivitiesDropDown.AutoCompleteValueMember = Nothing
        Me.ActivitiesDropDown.DropDownAnimationEnabled = True
        Me.ActivitiesDropDown.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.ActivitiesDropDown.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActivitiesDropDown.Location = New System.Drawing.Point(86, 8)
        Me.ActivitiesDropDown.Margin = New System.Windows.Forms.Padding(1)
        Me.ActivitiesDropDown.Name = "ActivitiesDropDown"
        Me.ActivitiesDropDown.Size = New System.Drawing.Size(174, 27)
        Me.ActivitiesDropDown.TabIndex = 3
        Me.ActivitiesDropDown.Text = "ActivitiesDropDown"
        Me.ActivitiesDropDown.ThemeName = "Fluent"
        '
        'RadLabel7
        '
        Me.RadLabel7.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel7.Location = New System.Drawing.Point(31, 9)
        Me.RadLabel7.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel7.Name = "RadLabel7"
        Me.RadLabel7.Size = New System.Drawing.Size(53, 21)
        Me.RadLabel7.TabIndex = 2
        Me.RadLabel7.Text = "Activity:"
        Me.RadLabel7.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.RadLabel7.ThemeName = "Fluent"
        '
        'SaveButton
        '
        Me.SaveButton.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SaveButton.Location = New System.Drawing.Point(515, 119)
        Me.SaveButton.Name = "SaveButton"
        Me.SaveButton.Size = New System.Drawing.Size(85, 34)
        Me.SaveButton.TabIndex = 19
        Me.SaveButton.Text = "Save"
        Me.SaveButton.ThemeName = "Fluent"
        '
        'CancelOutButton
        '
        Me.CancelOutButton.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CancelOutButton.Location = New System.Drawing.Point(424, 119)
        Me.CancelOutButton.Name = "CancelOutButton"
        Me.CancelOutButton.Size = New System.Drawing.Size(85, 34)
        Me.CancelOutButton.TabIndex = 20
        Me.CancelOutButton.Text = "Cancel"
        Me.CancelOutButton.ThemeName = "Fluent"
        '
        'NotesTextBox
        '
        Me.NotesTextBox.AutoSize = False
        Me.NotesTextBox.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NotesTextBox.Location = New System.Drawing.Point(86, 89)
        Me.NotesTextBox.Multiline = True
        Me.NotesTextBox.Name = "NotesTextBox"
        Me.NotesTextBox.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.NotesTextBox.Size = New System.Drawing.Size(276, 64)
        Me.NotesTextBox.TabIndex = 9
        Me.NotesTextBox.TabStop = False
        Me.NotesTextBox.ThemeName = "Fluent"
        '
        'RadLabel8
        '
        Me.RadLabel8.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel8.Location = New System.Drawing.Point(39, 107)
        Me.RadLabel8.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel8.Name = "RadLabel8"
        Me.RadLabel8.Size = New System.Drawing.Size(45, 21)
        Me.RadLabel8.TabIndex = 8
        Me.RadLabel8.Text = "Notes:"
        Me.RadLabel8.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.RadLabel8.ThemeName = "Fluent"
        '
        'uxStartDatePicker
        '
        Me.uxStartDatePicker.CalendarSize = New System.Drawing.Size(290, 320)
        Me.uxStartDatePicker.CustomFormat = "MM/dd/yyyy"
        Me.uxStartDatePicker.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxStartDatePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.uxStartDatePicker.Location = New System.Drawing.Point(401, 8)
        Me.uxStartDatePicker.Name = "uxStartDatePicker"
        Me.uxStartDatePicker.Size = New System.Drawing.Size(97, 27)
        Me.uxStartDatePicker.TabIndex = 21
        Me.uxStartDatePicker.TabStop = False
        Me.uxStartDatePicker.ThemeName = "Fluent"
        Me.uxStartDatePicker.Value = New Date(CType(0, Long))
        '
        'uxNeedByDatePicker
        '
        Me.uxNeedByDatePicker.CalendarSize = New System.Drawing.Size(290, 320)
        Me.uxNeedByDatePicker.CustomFormat = "MM/dd/yyyy"
        Me.uxNeedByDatePicker.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxNeedByDatePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.uxNeedByDatePicker.Location = New System.Drawing.Point(401, 35)
        Me.uxNeedByDatePicker.Name = "uxNeedByDatePicker"
        Me.uxNeedByDatePicker.Size = New System.Drawing.Size(97, 27)
        Me.uxNeedByDatePicker.TabIndex = 22
        Me.uxNeedByDatePicker.TabStop = False
        Me.uxNeedByDatePicker.ThemeName = "Fluent"
        Me.uxNeedByDatePicker.Value = New Date(CType(0, Long))
        '
        'uxFinishedDatePicker
        '
        Me.uxFinishedDatePicker.CalendarSize = New System.Drawing.Size(290, 320)
        Me.uxFinishedDatePicker.CustomFormat = "MM/dd/yyyy"
        Me.uxFinishedDatePicker.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxFinishedDatePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.uxFinishedDatePicker.Location = New System.Drawing.Point(401, 62)
        Me.uxFinishedDatePicker.Name = "uxFinishedDatePicker"
        Me.uxFinishedDatePicker.Size = New System.Drawing.Size(97, 27)
        Me.uxFinishedDatePicker.TabIndex = 23
        Me.uxFinishedDatePicker.TabStop = False
        Me.uxFinishedDatePicker.ThemeName = "Fluent"
        Me.uxFinishedDatePicker.Value = New Date(CType(0, Long))
        '
        'uxStartTimePicker
        '
        Me.uxStartTimePicker.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxStartTimePicker.Location = New System.Drawing.Point(498, 8)
        Me.uxStartTimePicker.MaxValue = New Date(9999, 12, 31, 23, 59, 59, 0)
        Me.uxStartTimePicker.MinValue = New Date(CType(0, Long))
        Me.uxStartTimePicker.Name = "uxStartTimePicker"
        Me.uxStartTimePicker.Size = New System.Drawing.Size(105, 27)
        Me.uxStartTimePicker.TabIndex = 25
        Me.uxStartTimePicker.TabStop = False
        Me.uxStartTimePicker.ThemeName = "Fluent"
        Me.uxStartTimePicker.Value = Nothing
        '
        'uxNeedByTimePicker
        '
        Me.uxNeedByTimePicker.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxNeedByTimePicker.Location = New System.Drawing.Point(498, 35)
        Me.uxNeedByTimePicker.MaxValue = New Date(9999, 12, 31, 23, 59, 59, 0)
        Me.uxNeedByTimePicker.MinValue = New Date(CType(0, Long))
        Me.uxNeedByTimePicker.Name = "uxNeedByTimePicker"
        Me.uxNeedByTimePicker.Size = New System.Drawing.Size(105, 27)
        Me.uxNeedByTimePicker.TabIndex = 26
        Me.uxNeedByTimePicker.TabStop = False
        Me.uxNeedByTimePicker.ThemeName = "Fluent"
        Me.uxNeedByTimePicker.Value = Nothing
        '
        'uxFinishedTimePicker
        '
        Me.uxFinishedTimePicker.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxFinishedTimePicker.Location = New System.Drawing.Point(498, 62)
        Me.uxFinishedTimePicker.MaxValue = New Date(9999, 12, 31, 23, 59, 59, 0)
        Me.uxFinishedTimePicker.MinValue = New Date(CType(0, Long))
        Me.uxFinishedTimePicker.Name = "uxFinishedTimePicker"
        Me.uxFinishedTimePicker.Size = New System.Drawing.Size(105, 27)
        Me.uxFinishedTimePicker.TabIndex = 27
        Me.uxFinishedTimePicker.TabStop = False
        Me.uxFinishedTimePicker.ThemeName = "Fluent"
        Me.uxFinishedTimePicker.Value = Nothing
        '
        'TrackingEditForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(607, 165)
        Me.Controls.Add(Me.uxFinishedTimePicker)
        Me.Controls.Add(Me.uxNeedByTimePicker)
        Me.Controls.Add(Me.uxStartTimePicker)
        Me.Controls.Add(Me.uxFinishedDatePicker)
        Me.Controls.Add(Me.uxNeedByDatePicker)
        Me.Controls.Add(Me.uxStartDatePicker)
        Me.Controls.Add(Me.RadLabel2)
        Me.Controls.Add(Me.RadLabel8)
        Me.Controls.Add(Me.NotesTextBox)
        Me.Controls.Add(Me.AssignedToDropDown)
        Me.Controls.Add(Me.ActivitiesDropDown)
        Me.Controls.Add(Me.CancelOutButton)
        Me.Controls.Add(Me.SaveButton)
        Me.Controls.Add(Me.RadLabel7)
        Me.Controls.Add(Me.RadLabel5)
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
        Me.Text = "Edit Tracking Activity"
        Me.ThemeName = "Fluent"
        CType(Me.AssignedToDropDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ManagerDropDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ActivitiesDropDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SaveButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CancelOutButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NotesTextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxStartDatePicker, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxNeedByDatePicker, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxFinishedDatePicker, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxStartTimePicker, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxNeedByTimePicker, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxFinishedTimePicker, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents AssignedToDropDown As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents RadLabel1 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel2 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel3 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel4 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel5 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents ManagerDropDown As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents ActivitiesDropDown As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents RadLabel7 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents SaveButton As Telerik.WinControls.UI.RadButton
    Friend WithEvents CancelOutButton As Telerik.WinControls.UI.RadButton
    Friend WithEvents NotesTextBox As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel8 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxStartDatePicker As Telerik.WinControls.UI.RadDateTimePicker
    Friend WithEvents uxNeedByDatePicker As Telerik.WinControls.UI.RadDateTimePicker
    Friend WithEvents uxFinishedDatePicker As Telerik.WinControls.UI.RadDateTimePicker
    Friend WithEvents uxStartTimePicker As Telerik.WinControls.UI.RadTimePicker
    Friend WithEvents uxNeedByTimePicker As Telerik.WinControls.UI.RadTimePicker
    Friend WithEvents uxFinishedTimePicker As Telerik.WinControls.UI.RadTimePicker
End Class
