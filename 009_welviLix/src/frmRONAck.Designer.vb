<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmRONAck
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
        Me.uxSourceImportPath = New Telerik.WinControls.UI.RadDropDownList()
        Me.RadLabel4 = New Telerik.WinControls.UI.RadLabel()
        Me.btnUpdate = New Telerik.WinControls.UI.RadButton()
        Me.txtResults = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel1 = New Telerik.WinControls.UI.RadLabel()
        Me.ckSubDirectories = New System.Windows.Forms.CheckBox()
        Me.RadLabel2 = New Telerik.WinControls.UI.RadLabel()
        Me.txtFindText = New Telerik.WinControls.UI.RadTextBox()
        Me.txtReplaceText = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel3 = New Telerik.WinControls.UI.RadLabel()
        Me.RadProgressBar1 = New Telerik.WinControls.UI.RadProgressBar()
        CType(Me.uxSourceImportPath, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnUpdate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtResults, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFindText, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtReplaceText, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadProgressBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'uxSourceImportPath
        '
        Me.uxSourceImportPath.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxSourceImportPath.Location = New System.Drawing.Point(116, 12)
        Me.uxSourceImportPath.Name = "uxSourceImportPath"
        Me.uxSourceImportPath.Size = New System.Drawing.Size(475, 23)
        Me.uxSourceImportPath.TabIndex = 28
        '
        'RadLabel4
        '
        Me.RadLabel4.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel4.Location = New System.Drawing.Point(12, 12)
        Me.RadLabel4.Name = "RadLabel4"
        Me.RadLabel4.Size = New System.Drawing.Size(107, 21)
        Me.RadLabel4.TabIndex = 27
        Me.RadLabel4.Text = "Documents Path:"
        '
        'btnUpdate
        '
        Me.btnUpdate.Font = New System.Drawing.Font("Segoe UI", 9.25!)
        Me.btnUpdate.Location = New System.Drawing.Point(210, 219)
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Size = New System.Drawing.Size(110, 24)
        Me.btnUpdate.TabIndex = 29
        Me.btnUpdate.Text = "Update"
        '
        'txtResults
        '
        Me.txtResults.AcceptsReturn = True
        Me.txtResults.Font = New System.Drawing.Font("Segoe UI", 9.25!)
        Me.txtResults.Location = New System.Drawing.Point(13, 259)
        Me.txtResults.Multiline = True
        Me.txtResults.Name = "txtResults"
        Me.txtResults.ReadOnly = True
        Me.txtResults.RootElement.StretchVertically = True
        Me.txtResults.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtResults.Size = New System.Drawing.Size(578, 244)
        Me.txtResults.TabIndex = 30
        '
        'RadLabel1
        '
        Me.RadLabel1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel1.Location = New System.Drawing.Point(14, 234)
        Me.RadLabel1.Name = "RadLabel1"
        Me.RadLabel1.Size = New System.Drawing.Size(51, 21)
        Me.RadLabel1.TabIndex = 31
        Me.RadLabel1.Text = "Results:"
        '
        'ckSubDirectories
        '
        Me.ckSubDirectories.AutoSize = True
        Me.ckSubDirectories.Location = New System.Drawing.Point(37, 40)
        Me.ckSubDirectories.Name = "ckSubDirectories"
        Me.ckSubDirectories.Size = New System.Drawing.Size(141, 17)
        Me.ckSubDirectories.TabIndex = 32
        Me.ckSubDirectories.Text = "Include Subdirectories"
        Me.ckSubDirectories.UseVisualStyleBackColor = True
        '
        'RadLabel2
        '
        Me.RadLabel2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel2.Location = New System.Drawing.Point(13, 63)
        Me.RadLabel2.Name = "RadLabel2"
        Me.RadLabel2.Size = New System.Drawing.Size(63, 21)
        Me.RadLabel2.TabIndex = 33
        Me.RadLabel2.Text = "Find Text:"
        '
        'txtFindText
        '
        Me.txtFindText.AcceptsReturn = True
        Me.txtFindText.Location = New System.Drawing.Point(17, 82)
        Me.txtFindText.Multiline = True
        Me.txtFindText.Name = "txtFindText"
        Me.txtFindText.RootElement.StretchVertically = True
        Me.txtFindText.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtFindText.Size = New System.Drawing.Size(574, 51)
        Me.txtFindText.TabIndex = 34
        '
        'txtReplaceText
        '
        Me.txtReplaceText.AcceptsReturn = True
        Me.txtReplaceText.Location = New System.Drawing.Point(17, 155)
        Me.txtReplaceText.Multiline = True
        Me.txtReplaceText.Name = "txtReplaceText"
        Me.txtReplaceText.RootElement.StretchVertically = True
        Me.txtReplaceText.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtReplaceText.Size = New System.Drawing.Size(574, 51)
        Me.txtReplaceText.TabIndex = 36
        '
        'RadLabel3
        '
        Me.RadLabel3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel3.Location = New System.Drawing.Point(13, 136)
        Me.RadLabel3.Name = "RadLabel3"
        Me.RadLabel3.Size = New System.Drawing.Size(87, 21)
        Me.RadLabel3.TabIndex = 35
        Me.RadLabel3.Text = "Replace With:"
        '
        'RadProgressBar1
        '
        Me.RadProgressBar1.Location = New System.Drawing.Point(17, 212)
        Me.RadProgressBar1.Name = "RadProgressBar1"
        Me.RadProgressBar1.ShowProgressIndicators = True
        Me.RadProgressBar1.Size = New System.Drawing.Size(437, 24)
        Me.RadProgressBar1.TabIndex = 38
        Me.RadProgressBar1.Text = "0 %"
        Me.RadProgressBar1.Visible = False
        '
        'frmRONAck
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(603, 513)
        Me.Controls.Add(Me.RadProgressBar1)
        Me.Controls.Add(Me.txtReplaceText)
        Me.Controls.Add(Me.RadLabel3)
        Me.Controls.Add(Me.txtFindText)
        Me.Controls.Add(Me.RadLabel2)
        Me.Controls.Add(Me.ckSubDirectories)
        Me.Controls.Add(Me.RadLabel1)
        Me.Controls.Add(Me.txtResults)
        Me.Controls.Add(Me.btnUpdate)
        Me.Controls.Add(Me.uxSourceImportPath)
        Me.Controls.Add(Me.RadLabel4)
        Me.Name = "frmRONAck"
        Me.RootElement.ApplyShapeToControl = True
        Me.Text = "RON Acknowledgement Update"
        CType(Me.uxSourceImportPath, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnUpdate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtResults, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFindText, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtReplaceText, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadProgressBar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents uxSourceImportPath As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents RadLabel4 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents btnUpdate As Telerik.WinControls.UI.RadButton
    Friend WithEvents txtResults As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel1 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents ckSubDirectories As CheckBox
    Friend WithEvents RadLabel2 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents txtFindText As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents txtReplaceText As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel3 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadProgressBar1 As Telerik.WinControls.UI.RadProgressBar
End Class
