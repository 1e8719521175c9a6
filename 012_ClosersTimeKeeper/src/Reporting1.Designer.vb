<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Reporting1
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Reporting1))
        Me.ParametersPanel = New Telerik.WinControls.UI.RadPanel()
        Me.uxCloseButton = New Telerik.WinControls.UI.RadButton()
        Me.uxStartButton = New Telerik.WinControls.UI.RadButton()
        Me.uxThruDatePicker = New Telerik.WinControls.UI.RadDateTimePicker()
        Me.RadLabel6 = New Telerik.WinControls.UI.RadLabel()
        Me.uxFromDatePicker = New Telerik.WinControls.UI.RadDateTimePicker()
        Me.RadLabel5 = New Telerik.WinControls.UI.RadLabel()
        Me.ReportViewer1 = New Microsoft.Reporting.WinForms.ReportViewer()
        CType(Me.ParametersPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ParametersPanel.SuspendLayout()
        CType(Me.uxCloseButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxStartButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxThruDatePicker, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxFromDatePicker, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ParametersPanel
        '
        Me.ParametersPanel.Controls.Add(Me.uxCloseButton)
        Me.ParametersPanel.Controls.Add(Me.uxStartButton)
        Me.ParametersPanel.Controls.Add(Me.uxThruDatePicker)
        Me.ParametersPanel.Controls.Add(Me.RadLabel6)
        Me.ParametersPanel.Controls.Add(Me.uxFromDatePicker)
        Me.ParametersPanel.Controls.Add(Me.RadLabel5)
        Me.ParametersPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.ParametersPanel.Location = New System.Drawing.Point(0, 0)
        Me.ParametersPanel.Name = "ParametersPanel"
        Me.ParametersPanel.Size = New System.Drawing.Size(825, 43)
        Me.ParametersPanel.TabIndex = 1
        Me.ParametersPanel.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        '
        'uxCloseButton
        '
        Me.uxCloseButton.Location = New System.Drawing.Point(538, 10)
        Me.uxCloseButton.Name = "uxCloseButton"
        Me.uxCloseButton.Size = New System.Drawing.Size(110, 24)
        Me.uxCloseButton.TabIndex = 22
        Me.uxCloseButton.Text = "Close"
        '
        'uxStartButton
        '
        Me.uxStartButton.Location = New System.Drawing.Point(341, 10)
        Me.uxStartButton.Name = "uxStartButton"
        Me.uxStartButton.Size = New System.Drawing.Size(110, 24)
        Me.uxStartButton.TabIndex = 1
        Me.uxStartButton.Text = "Start"
        '
        'uxThruDatePicker
        '
        Me.uxThruDatePicker.CustomFormat = "MM/dd/yyyy"
        Me.uxThruDatePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.uxThruDatePicker.Location = New System.Drawing.Point(211, 12)
        Me.uxThruDatePicker.Margin = New System.Windows.Forms.Padding(1)
        Me.uxThruDatePicker.Name = "uxThruDatePicker"
        Me.uxThruDatePicker.Size = New System.Drawing.Size(118, 20)
        Me.uxThruDatePicker.TabIndex = 21
        Me.uxThruDatePicker.TabStop = False
        Me.uxThruDatePicker.Value = New Date(0)
        '
        'RadLabel6
        '
        Me.RadLabel6.BackColor = System.Drawing.Color.Transparent
        Me.RadLabel6.Location = New System.Drawing.Point(176, 12)
        Me.RadLabel6.Name = "RadLabel6"
        Me.RadLabel6.Size = New System.Drawing.Size(31, 18)
        Me.RadLabel6.TabIndex = 18
        Me.RadLabel6.Text = "Thru:"
        '
        'uxFromDatePicker
        '
        Me.uxFromDatePicker.CustomFormat = "MM/dd/yyyy"
        Me.uxFromDatePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.uxFromDatePicker.Location = New System.Drawing.Point(50, 12)
        Me.uxFromDatePicker.Margin = New System.Windows.Forms.Padding(1)
        Me.uxFromDatePicker.Name = "uxFromDatePicker"
        Me.uxFromDatePicker.Size = New System.Drawing.Size(118, 20)
        Me.uxFromDatePicker.TabIndex = 20
        Me.uxFromDatePicker.TabStop = False
        Me.uxFromDatePicker.Value = New Date(0)
        '
        'RadLabel5
        '
        Me.RadLabel5.BackColor = System.Drawing.Color.Transparent
        Me.RadLabel5.Location = New System.Drawing.Point(12, 12)
        Me.RadLabel5.Name = "RadLabel5"
        Me.RadLabel5.Size = New System.Drawing.Size(34, 18)
        Me.RadLabel5.TabIndex = 19
        Me.RadLabel5.Text = "From:"
        '
        'ReportViewer1
        '
        Me.ReportViewer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ReportViewer1.Location = New System.Drawing.Point(0, 43)
        Me.ReportViewer1.Name = "ReportViewer1"
        Me.ReportViewer1.Size = New System.Drawing.Size(825, 568)
        Me.ReportViewer1.TabIndex = 2
        '
        'Reporting1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(825, 611)
        Me.Controls.Add(Me.ReportViewer1)
        Me.Controls.Add(Me.ParametersPanel)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Reporting1"
        Me.RootElement.ApplyShapeToControl = True
        Me.Text = "Reporting"
        CType(Me.ParametersPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ParametersPanel.ResumeLayout(False)
        Me.ParametersPanel.PerformLayout()
        CType(Me.uxCloseButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxStartButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxThruDatePicker, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxFromDatePicker, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ParametersPanel As Telerik.WinControls.UI.RadPanel
    Friend WithEvents uxCloseButton As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxStartButton As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxThruDatePicker As Telerik.WinControls.UI.RadDateTimePicker
    Friend WithEvents RadLabel6 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxFromDatePicker As Telerik.WinControls.UI.RadDateTimePicker
    Friend WithEvents RadLabel5 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents ReportViewer1 As Microsoft.Reporting.WinForms.ReportViewer
End Class
