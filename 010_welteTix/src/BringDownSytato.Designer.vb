<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BringDownSytato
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
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.uxSubmitDocuments = New Telerik.WinControls.UI.RadButton()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.RadListView1 = New Telerik.WinControls.UI.RadListView()
        Me.RadLabel2 = New Telerik.WinControls.UI.RadLabel()
        Me.uxInstructionsTextBox = New Telerik.WinControls.UI.RadTextBox()
        Me.uxInstructionsLabel = New Telerik.WinControls.UI.RadLabel()
        Me.btnCancel = New Telerik.WinControls.UI.RadButton()
        CType(Me.uxSubmitDocuments, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadListView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxInstructionsTextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxInstructionsLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnCancel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ImageList1
        '
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'uxSubmitDocuments
        '
        Me.uxSubmitDocuments.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.uxSubmitDocuments.Location = New System.Drawing.Point(274, 255)
        Me.uxSubmitDocuments.Margin = New System.Windows.Forms.Padding(1)
        Me.uxSubmitDocuments.Name = "uxSubmitDocuments"
        Me.uxSubmitDocuments.Size = New System.Drawing.Size(96, 34)
        Me.uxSubmitDocuments.TabIndex = 68
        Me.uxSubmitDocuments.Text = "Update"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'RadListView1
        '
        Me.RadListView1.AllowColumnReorder = False
        Me.RadListView1.AllowColumnResize = False
        Me.RadListView1.AllowEdit = False
        Me.RadListView1.AllowRemove = False
        Me.RadListView1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadListView1.Location = New System.Drawing.Point(10, 35)
        Me.RadListView1.Name = "RadListView1"
        Me.RadListView1.ShowColumnHeaders = False
        Me.RadListView1.ShowItemToolTips = False
        Me.RadListView1.Size = New System.Drawing.Size(360, 68)
        Me.RadListView1.TabIndex = 77
        '
        'RadLabel2
        '
        Me.RadLabel2.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel2.Location = New System.Drawing.Point(10, 10)
        Me.RadLabel2.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel2.Name = "RadLabel2"
        Me.RadLabel2.Size = New System.Drawing.Size(63, 21)
        Me.RadLabel2.TabIndex = 80
        Me.RadLabel2.Text = "Products:"
        '
        'uxInstructionsTextBox
        '
        Me.uxInstructionsTextBox.AcceptsReturn = True
        Me.uxInstructionsTextBox.AutoSize = False
        Me.uxInstructionsTextBox.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxInstructionsTextBox.Location = New System.Drawing.Point(7, 144)
        Me.uxInstructionsTextBox.Margin = New System.Windows.Forms.Padding(1)
        Me.uxInstructionsTextBox.Multiline = True
        Me.uxInstructionsTextBox.Name = "uxInstructionsTextBox"
        Me.uxInstructionsTextBox.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.uxInstructionsTextBox.Size = New System.Drawing.Size(363, 77)
        Me.uxInstructionsTextBox.TabIndex = 78
        '
        'uxInstructionsLabel
        '
        Me.uxInstructionsLabel.AutoSize = False
        Me.uxInstructionsLabel.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxInstructionsLabel.Location = New System.Drawing.Point(10, 119)
        Me.uxInstructionsLabel.Margin = New System.Windows.Forms.Padding(1)
        Me.uxInstructionsLabel.Name = "uxInstructionsLabel"
        Me.uxInstructionsLabel.Size = New System.Drawing.Size(198, 23)
        Me.uxInstructionsLabel.TabIndex = 79
        Me.uxInstructionsLabel.Text = "Remarks / Special Requests:"
        Me.uxInstructionsLabel.TextWrap = False
        '
        'btnCancel
        '
        Me.btnCancel.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.btnCancel.Location = New System.Drawing.Point(176, 255)
        Me.btnCancel.Margin = New System.Windows.Forms.Padding(1)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(90, 34)
        Me.btnCancel.TabIndex = 81
        Me.btnCancel.Text = "Cancel"
        '
        'BringDownSytato
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(385, 320)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.RadListView1)
        Me.Controls.Add(Me.uxSubmitDocuments)
        Me.Controls.Add(Me.RadLabel2)
        Me.Controls.Add(Me.uxInstructionsTextBox)
        Me.Controls.Add(Me.uxInstructionsLabel)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "BringDownSytato"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Order Update (Sytato Orders Gateway)"
        CType(Me.uxSubmitDocuments, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadListView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxInstructionsTextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxInstructionsLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnCancel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ImageList1 As ImageList
    Friend WithEvents uxSubmitDocuments As Telerik.WinControls.UI.RadButton
    Friend WithEvents OpenFileDialog1 As OpenFileDialog
    Friend WithEvents RadListView1 As Telerik.WinControls.UI.RadListView
    Friend WithEvents RadLabel2 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxInstructionsTextBox As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uxInstructionsLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents btnCancel As Telerik.WinControls.UI.RadButton
End Class
