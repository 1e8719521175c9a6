<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class ExportContacts
    Inherits System.Windows.Forms.Form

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
        Me.txtExportFileName = New System.Windows.Forms.TextBox()
        Me.RadLabel1 = New Telerik.WinControls.UI.RadLabel()
        Me.btnSelectDirectory = New Telerik.WinControls.UI.RadButton()
        Me.btnCancel = New Telerik.WinControls.UI.RadButton()
        Me.RadLabel3 = New Telerik.WinControls.UI.RadLabel()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.rbSortByName = New Telerik.WinControls.UI.RadRadioButton()
        Me.rbSelectByGroup = New Telerik.WinControls.UI.RadRadioButton()
        Me.btnExport = New Telerik.WinControls.UI.RadButton()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnSelectDirectory, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnCancel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rbSortByName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rbSelectByGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnExport, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtExportFileName
        '
        Me.txtExportFileName.Enabled = False
        Me.txtExportFileName.Location = New System.Drawing.Point(23, 32)
        Me.txtExportFileName.Name = "txtExportFileName"
        Me.txtExportFileName.Size = New System.Drawing.Size(363, 20)
        Me.txtExportFileName.TabIndex = 0
        '
        'RadLabel1
        '
        Me.RadLabel1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel1.Location = New System.Drawing.Point(6, 8)
        Me.RadLabel1.Name = "RadLabel1"
        Me.RadLabel1.Size = New System.Drawing.Size(120, 18)
        Me.RadLabel1.TabIndex = 1
        Me.RadLabel1.Text = "Save exported file to:"
        '
        'btnSelectDirectory
        '
        Me.btnSelectDirectory.Location = New System.Drawing.Point(391, 32)
        Me.btnSelectDirectory.Name = "btnSelectDirectory"
        Me.btnSelectDirectory.Size = New System.Drawing.Size(132, 21)
        Me.btnSelectDirectory.TabIndex = 2
        Me.btnSelectDirectory.Text = "Browse..."
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(296, 112)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(110, 24)
        Me.btnCancel.TabIndex = 7
        Me.btnCancel.Text = "Cancel"
        '
        'RadLabel3
        '
        Me.RadLabel3.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel3.Location = New System.Drawing.Point(9, 63)
        Me.RadLabel3.Name = "RadLabel3"
        Me.RadLabel3.Size = New System.Drawing.Size(48, 18)
        Me.RadLabel3.TabIndex = 8
        Me.RadLabel3.Text = "Sort by:"
        '
        'SaveFileDialog1
        '
        '
        'rbSortByName
        '
        Me.rbSortByName.CheckState = System.Windows.Forms.CheckState.Checked
        Me.rbSortByName.Location = New System.Drawing.Point(25, 87)
        Me.rbSortByName.Name = "rbSortByName"
        Me.rbSortByName.Size = New System.Drawing.Size(77, 18)
        Me.rbSortByName.TabIndex = 9
        Me.rbSortByName.Text = "Card Name"
        Me.rbSortByName.ToggleState = Telerik.WinControls.Enumerations.ToggleState.[On]
        '
        'rbSelectByGroup
        '
        Me.rbSelectByGroup.Location = New System.Drawing.Point(108, 87)
        Me.rbSelectByGroup.Name = "rbSelectByGroup"
        Me.rbSelectByGroup.Size = New System.Drawing.Size(78, 18)
        Me.rbSelectByGroup.TabIndex = 10
        Me.rbSelectByGroup.TabStop = False
        Me.rbSelectByGroup.Text = "Card Group"
        '
        'btnExport
        '
        Me.btnExport.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExport.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExport.Location = New System.Drawing.Point(416, 113)
        Me.btnExport.Name = "btnExport"
        Me.btnExport.Size = New System.Drawing.Size(107, 24)
        Me.btnExport.TabIndex = 36
        Me.btnExport.Text = "Export"
        '
        'ExportContacts
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(534, 147)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnExport)
        Me.Controls.Add(Me.rbSelectByGroup)
        Me.Controls.Add(Me.rbSortByName)
        Me.Controls.Add(Me.RadLabel3)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSelectDirectory)
        Me.Controls.Add(Me.RadLabel1)
        Me.Controls.Add(Me.txtExportFileName)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "ExportContacts"
        Me.Text = "Export Contacts"
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnSelectDirectory, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnCancel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rbSortByName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rbSelectByGroup, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnExport, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents txtExportFileName As TextBox
    Friend WithEvents RadLabel1 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents btnSelectDirectory As Telerik.WinControls.UI.RadButton
    Friend WithEvents btnCancel As Telerik.WinControls.UI.RadButton
    Friend WithEvents RadLabel3 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents SaveFileDialog1 As SaveFileDialog
    Friend WithEvents rbSortByName As Telerik.WinControls.UI.RadRadioButton
    Friend WithEvents rbSelectByGroup As Telerik.WinControls.UI.RadRadioButton
    Friend WithEvents btnExport As Telerik.WinControls.UI.RadButton
End Class
