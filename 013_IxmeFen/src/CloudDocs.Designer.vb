<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CloudDocs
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CloudDocs))
        Me.lstCloudDocs = New Telerik.WinControls.UI.RadCheckedListBox()
        Me.btnSend = New Telerik.WinControls.UI.RadButton()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        CType(Me.lstCloudDocs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnSend, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lstCloudDocs
        '
        Me.lstCloudDocs.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstCloudDocs.AutoScroll = True
        Me.lstCloudDocs.Font = New System.Drawing.Font("Segoe UI", 10.25!)
        Me.lstCloudDocs.Location = New System.Drawing.Point(1, 3)
        Me.lstCloudDocs.Name = "lstCloudDocs"
        Me.lstCloudDocs.Size = New System.Drawing.Size(797, 396)
        Me.lstCloudDocs.TabIndex = 0
        '
        'btnSend
        '
        Me.btnSend.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSend.Font = New System.Drawing.Font("Segoe UI", 10.25!, System.Drawing.FontStyle.Bold)
        Me.btnSend.ImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSend.ImageList = Me.ImageList1
        Me.btnSend.Location = New System.Drawing.Point(715, 405)
        Me.btnSend.Name = "btnSend"
        Me.btnSend.Size = New System.Drawing.Size(80, 31)
        Me.btnSend.TabIndex = 13
        Me.btnSend.Text = "Select"
        Me.btnSend.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "submit.png")
        '
        'CloudDocs
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(801, 440)
        Me.Controls.Add(Me.btnSend)
        Me.Controls.Add(Me.lstCloudDocs)
        Me.Name = "CloudDocs"
        Me.RootElement.ApplyShapeToControl = True
        Me.Text = "Documents"
        CType(Me.lstCloudDocs, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnSend, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents lstCloudDocs As Telerik.WinControls.UI.RadCheckedListBox
    Friend WithEvents btnSend As Telerik.WinControls.UI.RadButton
    Friend WithEvents ImageList1 As ImageList
End Class
