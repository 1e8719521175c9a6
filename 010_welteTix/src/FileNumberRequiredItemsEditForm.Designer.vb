Imports System.ComponentModel
Imports Telerik.WinControls.UI

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FileNumberRequiredItemsEditForm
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
        Me.RadLabel2 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel3 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel4 = New Telerik.WinControls.UI.RadLabel()
        Me.uxItemsDropDown = New Telerik.WinControls.UI.RadDropDownList()
        Me.RadLabel7 = New Telerik.WinControls.UI.RadLabel()
        Me.SaveButton = New Telerik.WinControls.UI.RadButton()
        Me.CancelOutButton = New Telerik.WinControls.UI.RadButton()
        Me.uxNotesTextBox = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel8 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel1 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel5 = New Telerik.WinControls.UI.RadLabel()
        Me.uxNameAddressTextBox = New Telerik.WinControls.UI.RadTextBox()
        Me.ClosingDateLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxToDropDown = New Telerik.WinControls.UI.RadDropDownList()
        Me.uxStartDatePicker = New Telerik.WinControls.UI.RadDateTimePicker()
        Me.uxFinishedDatePicker = New Telerik.WinControls.UI.RadDateTimePicker()
        Me.uxNeedByDatePicker = New Telerik.WinControls.UI.RadDateTimePicker()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxItemsDropDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SaveButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CancelOutButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxNotesTextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxNameAddressTextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ClosingDateLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxToDropDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxStartDatePicker, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxFinishedDatePicker, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxNeedByDatePicker, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RadLabel2
        '
        Me.RadLabel2.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel2.Location = New System.Drawing.Point(383, 6)
        Me.RadLabel2.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel2.Name = "RadLabel2"
        Me.RadLabel2.Size = New System.Drawing.Size(60, 21)
        Me.RadLabel2.TabIndex = 10
        Me.RadLabel2.Text = "Ordered:"
        Me.RadLabel2.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.RadLabel2.ThemeName = "Fluent"
        CType(Me.RadLabel2.GetChildAt(0), Telerik.WinControls.UI.RadLabelElement).TextAlignment = System.Drawing.ContentAlignment.TopLeft
        CType(Me.RadLabel2.GetChildAt(0), Telerik.WinControls.RadItem).Text = "Ordered:"
        CType(Me.RadLabel2.GetChildAt(0).GetChildAt(1), Telerik.WinControls.Primitives.BorderPrimitive).FitToSizeMode = Telerik.WinControls.RadFitToSizeMode.FitToParentContent
        CType(Me.RadLabel2.GetChildAt(0).GetChildAt(1), Telerik.WinControls.Primitives.BorderPrimitive).BoxStyle = Telerik.WinControls.BorderBoxStyle.SingleBorder
        CType(Me.RadLabel2.GetChildAt(0).GetChildAt(1), Telerik.WinControls.Primitives.BorderPrimitive).BorderDrawMode = CType(2, Telerik.WinControls.BorderDrawModes)
        CType(Me.RadLabel2.GetChildAt(0).GetChildAt(1), Telerik.WinControls.Primitives.BorderPrimitive).SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.Default
        CType(Me.RadLabel2.GetChildAt(0).GetChildAt(1), Telerik.WinControls.Primitives.BorderPrimitive).Visibility = Telerik.WinControls.ElementVisibility.Hidden
        '
        'RadLabel3
        '
        Me.RadLabel3.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel3.Location = New System.Drawing.Point(392, 33)
        Me.RadLabel3.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel3.Name = "RadLabel3"
        Me.RadLabel3.Size = New System.Drawing.Size(51, 21)
        Me.RadLabel3.TabIndex = 13
        Me.RadLabel3.Text = "Critical:"
        Me.RadLabel3.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.RadLabel3.ThemeName = "Fluent"
        '
        'RadLabel4
        '
        Me.RadLabel4.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel4.Location = New System.Drawing.Point(379, 60)
        Me.RadLabel4.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel4.Name = "RadLabel4"
        Me.RadLabel4.Size = New System.Drawing.Size(64, 21)
        Me.RadLabel4.TabIndex = 16
        Me.RadLabel4.Text = "Received:"
        Me.RadLabel4.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.RadLabel4.ThemeName = "Fluent"
        '
        'uxItemsDropDown
        '
        Me.uxItemsDropDown.AutoCompleteDisplayMember = Nothing
        Me.uxItemsDropDown.AutoCompleteValueMember = Nothing
        Me.uxItemsDropDown.DropDownAnimationEnabled = True
        Me.uxItemsDropDown.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxItemsDropDown.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxItemsDropDown.Location = New System.Drawing.Point(86, 5)
        Me.uxItemsDropDown.Margin = New System.Windows.Forms.Padding(1)
        Me.uxItemsDropDown.Name = "uxItemsDropDown"
        Me.uxItemsDropDown.Size = New System.Drawing.Size(174, 27)
        Me.uxItemsDropDown.TabIndex = 3
        Me.uxItemsDropDown.ThemeName = "Fluent"
        '
        'RadLabel7
        '
        Me.RadLabel7.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel7.Location = New System.Drawing.Point(49, 7)
        Me.RadLabel7.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel7.Name = "RadLabel7"
        Me.RadLabel7.Size = New System.Drawing.Size(36, 21)
        Me.RadLabel7.TabIndex = 2
        Me.RadLabel7.Text = "Item:"
        Me.RadLabel7.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.RadLabel7.ThemeName = "Fluent"
        '
        'SaveButton
        '
        Me.SaveButton.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SaveButton.Location = New System.Drawing.Point(457, 151)
        Me.SaveButton.Name = "SaveButton"
        Me.SaveButton.Size = New System.Drawing.Size(85, 34)
        Me.SaveButton.TabIndex = 19
        Me.SaveButton.Text = "Save"
        Me.SaveButton.ThemeName = "Fluent"
        '
        'CancelOutButton
        '
        Me.CancelOutButton.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CancelOutButton.Location = New System.Drawing.Point(368, 151)
        Me.CancelOutButton.Name = "CancelOutButton"
        Me.CancelOutButton.Size = New System.Drawing.Size(85, 34)
        Me.CancelOutButton.TabIndex = 20
        Me.CancelOutButton.Text = "Cancel"
        Me.CancelOutButton.ThemeName = "Fluent"
        '
        'uxNotesTextBox
        '
        Me.uxNotesTextBox.AutoSize = False
        Me.uxNotesTextBox.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxNotesTextBox.Location = New System.Drawing.Point(86, 123)
        Me.uxNotesTextBox.Margin = New System.Windows.Forms.Padding(1)
        Me.uxNotesTextBox.Multiline = True
        Me.uxNotesTextBox.Name = "uxNotesTextBox"
        Me.uxNotesTextBox.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.uxNotesTextBox.Size = New System.Drawing.Size(276, 64)
        Me.uxNotesTextBox.TabIndex = 9
        Me.uxNotesTextBox.TabStop = False
        Me.uxNotesTextBox.ThemeName = "Fluent"
        '
        'RadLabel8
        '
        Me.RadLabel8.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel8.Location = New System.Drawing.Point(40, 140)
        Me.RadLabel8.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel8.Name = "RadLabel8"
        Me.RadLabel8.Size = New System.Drawing.Size(45, 21)
        Me.RadLabel8.TabIndex = 8
        Me.RadLabel8.Text = "Notes:"
        Me.RadLabel8.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.RadLabel8.ThemeName = "Fluent"
        '
        'RadLabel1
        '
        Me.RadLabel1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel1.Location = New System.Drawing.Point(60, 34)
        Me.RadLabel1.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel1.Name = "RadLabel1"
        Me.RadLabel1.Size = New System.Drawing.Size(25, 21)
        Me.RadLabel1.TabIndex = 21
        Me.RadLabel1.Text = "To:"
        Me.RadLabel1.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.RadLabel1.ThemeName = "Fluent"
        '
        'RadLabel5
        '
        Me.RadLabel5.AutoSize = False
        Me.RadLabel5.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel5.Location = New System.Drawing.Point(23, 64)
        Me.RadLabel5.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel5.Name = "RadLabel5"
        Me.RadLabel5.Size = New System.Drawing.Size(63, 55)
        Me.RadLabel5.TabIndex = 22
        Me.RadLabel5.Text = "Name and Address:"
        Me.RadLabel5.TextAlignment = System.Drawing.ContentAlignment.TopRight
        Me.RadLabel5.ThemeName = "Fluent"
        '
        'uxNameAddressTextBox
        '
        Me.uxNameAddressTextBox.AutoSize = False
        Me.uxNameAddressTextBox.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxNameAddressTextBox.Location = New System.Drawing.Point(86, 59)
        Me.uxNameAddressTextBox.Margin = New System.Windows.Forms.Padding(1)
        Me.uxNameAddressTextBox.Multiline = True
        Me.uxNameAddressTextBox.Name = "uxNameAddressTextBox"
        Me.uxNameAddressTextBox.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.uxNameAddressTextBox.Size = New System.Drawing.Size(276, 64)
        Me.uxNameAddressTextBox.TabIndex = 23
        Me.uxNameAddressTextBox.TabStop = False
        Me.uxNameAddressTextBox.ThemeName = "Fluent"
        CType(Me.uxNameAddressTextBox.GetChildAt(0), Telerik.WinControls.UI.RadTextBoxElement).Padding = New System.Windows.Forms.Padding(0)
        '
        'ClosingDateLabel
        '
        Me.ClosingDateLabel.AutoSize = False
        Me.ClosingDateLabel.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ClosingDateLabel.Location = New System.Drawing.Point(86, 189)
        Me.ClosingDateLabel.Margin = New System.Windows.Forms.Padding(1)
        Me.ClosingDateLabel.Name = "ClosingDateLabel"
        Me.ClosingDateLabel.Size = New System.Drawing.Size(455, 22)
        Me.ClosingDateLabel.TabIndex = 24
        Me.ClosingDateLabel.Text = "To:"
        Me.ClosingDateLabel.ThemeName = "Fluent"
        '
        'uxToDropDown
        '
        Me.uxToDropDown.AutoCompleteDisplayMember = Nothing
        Me.uxToDropDown.AutoCompleteValueMember = Nothing
        Me.uxToDropDown.DropDownAnimationEnabled = True
        Me.uxToDropDown.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxToDropDown.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxToDropDown.Location = New System.Drawing.Point(86, 32)
        Me.uxToDropDown.Margin = New System.Windows.Forms.Padding(1)
        Me.uxToDropDown.Name = "uxToDropDown"
        Me.uxToDropDown.Size = New System.Drawing.Size(174, 27)
        Me.uxToDropDown.TabIndex = 25
        Me.uxToDropDown.ThemeName = "Fluent"
        '
        'uxStartDatePicker
        '
        Me.uxStartDatePicker.CalendarSize = New System.Drawing.Size(290, 320)
        Me.uxStartDatePicker.CustomFormat = "MM/dd/yyyy"
        Me.uxStartDatePicker.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxStartDatePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.uxStartDatePicker.Location = New System.Drawing.Point(445, 5)
        Me.uxStartDatePicker.Name = "uxStartDatePicker"
        Me.uxStartDatePicker.Size = New System.Drawing.Size(97, 27)
        Me.uxStartDatePicker.TabIndex = 26
        Me.uxStartDatePicker.TabStop = False
        Me.uxStartDatePicker.ThemeName = "Fluent"
        Me.uxStartDatePicker.Value = New Date(0)
        '
        'uxFinishedDatePicker
        '
        Me.uxFinishedDatePicker.CalendarSize = New System.Drawing.Size(290, 320)
        Me.uxFinishedDatePicker.CustomFormat = "MM/dd/yyyy"
        Me.uxFinishedDatePicker.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxFinishedDatePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.uxFinishedDatePicker.Location = New System.Drawing.Point(445, 59)
        Me.uxFinishedDatePicker.Name = "uxFinishedDatePicker"
        Me.uxFinishedDatePicker.Size = New System.Drawing.Size(97, 27)
        Me.uxFinishedDatePicker.TabIndex = 27
        Me.uxFinishedDatePicker.TabStop = False
        Me.uxFinishedDatePicker.ThemeName = "Fluent"
        Me.uxFinishedDatePicker.Value = New Date(0)
        '
        'uxNeedByDatePicker
        '
        Me.uxNeedByDatePicker.CalendarSize = New System.Drawing.Size(290, 320)
        Me.uxNeedByDatePicker.CustomFormat = "MM/dd/yyyy"
        Me.uxNeedByDatePicker.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxNeedByDatePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.uxNeedByDatePicker.Location = New System.Drawing.Point(445, 32)
        Me.uxNeedByDatePicker.Name = "uxNeedByDatePicker"
        Me.uxNeedByDatePicker.Size = New System.Drawing.Size(97, 27)
        Me.uxNeedByDatePicker.TabIndex = 28
        Me.uxNeedByDatePicker.TabStop = False
        Me.uxNeedByDatePicker.ThemeName = "Fluent"
        Me.uxNeedByDatePicker.Value = New Date(0)
        '
        'RequiredItemsEditForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(546, 212)
        Me.Controls.Add(Me.uxNeedByDatePicker)
        Me.Controls.Add(Me.uxFinishedDatePicker)
        Me.Controls.Add(Me.uxStartDatePicker)
        Me.Controls.Add(Me.ClosingDateLabel)
        Me.Controls.Add(Me.uxToDropDown)
        Me.Controls.Add(Me.uxNameAddressTextBox)
        Me.Controls.Add(Me.RadLabel5)
        Me.Controls.Add(Me.RadLabel1)
        Me.Controls.Add(Me.RadLabel8)
        Me.Controls.Add(Me.uxNotesTextBox)
        Me.Controls.Add(Me.uxItemsDropDown)
        Me.Controls.Add(Me.CancelOutButton)
        Me.Controls.Add(Me.SaveButton)
        Me.Controls.Add(Me.RadLabel7)
        Me.Controls.Add(Me.RadLabel4)
        Me.Controls.Add(Me.RadLabel3)
        Me.Controls.Add(Me.RadLabel2)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "RequiredItemsEditForm"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Edit Required Item"
        Me.ThemeName = "Fluent"
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxItemsDropDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SaveButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CancelOutButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxNotesTextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxNameAddressTextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ClosingDateLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxToDropDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxStartDatePicker, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxFinishedDatePicker, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxNeedByDatePicker, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents RadLabel2 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel3 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel4 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxItemsDropDown As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents RadLabel7 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents SaveButton As Telerik.WinControls.UI.RadButton
    Friend WithEvents CancelOutButton As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxNotesTextBox As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel8 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel1 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel5 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxNameAddressTextBox As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents ClosingDateLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxToDropDown As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents uxStartDatePicker As Telerik.WinControls.UI.RadDateTimePicker
    Friend WithEvents uxFinishedDatePicker As Telerik.WinControls.UI.RadDateTimePicker
    Friend WithEvents uxNeedByDatePicker As Telerik.WinControls.UI.RadDateTimePicker
End Class
