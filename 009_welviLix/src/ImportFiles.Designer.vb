<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ImportFiles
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
        Me.btnBrowse = New Telerik.WinControls.UI.RadButton()
        Me.txtFolder = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel2 = New Telerik.WinControls.UI.RadLabel()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.btnimport = New Telerik.WinControls.UI.RadButton()
        Me.RadLabel1 = New Telerik.WinControls.UI.RadLabel()
        Me.txtMessage = New TXTextControl.TextControl()
        Me.rwbImporting = New Telerik.WinControls.UI.RadWaitingBar()
        Me.DotsRingWaitingBarIndicatorElement1 = New Telerik.WinControls.UI.DotsRingWaitingBarIndicatorElement()
        CType(Me.btnBrowse, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFolder, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnimport, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rwbImporting, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnBrowse
        '
        Me.btnBrowse.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.btnBrowse.Location = New System.Drawing.Point(485, 10)
        Me.btnBrowse.Name = "btnBrowse"
        Me.btnBrowse.Size = New System.Drawing.Size(54, 24)
        Me.btnBrowse.TabIndex = 7
        Me.btnBrowse.Text = "Browse"
        '
        'txtFolder
        '
        Me.txtFolder.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtFolder.Location = New System.Drawing.Point(57, 12)
        Me.txtFolder.Name = "txtFolder"
        Me.txtFolder.Size = New System.Drawing.Size(422, 23)
        Me.txtFolder.TabIndex = 6
        '
        'RadLabel2
        '
        Me.RadLabel2.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadLabel2.Location = New System.Drawing.Point(22, 12)
        Me.RadLabel2.Name = "RadLabel2"
        Me.RadLabel2.Size = New System.Drawing.Size(30, 21)
        Me.RadLabel2.TabIndex = 5
        Me.RadLabel2.Text = "File:"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'btnimport
        '
        Me.btnimport.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.btnimport.Location = New System.Drawing.Point(142, 48)
        Me.btnimport.Name = "btnimport"
        Me.btnimport.Size = New System.Drawing.Size(200, 24)
        Me.btnimport.TabIndex = 8
        Me.btnimport.Text = "Import"
        '
        'RadLabel1
        '
        Me.RadLabel1.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadLabel1.Location = New System.Drawing.Point(13, 69)
        Me.RadLabel1.Name = "RadLabel1"
        Me.RadLabel1.Size = New System.Drawing.Size(44, 21)
        Me.RadLabel1.TabIndex = 10
        Me.RadLabel1.Text = "Errors:"
        '
        'txtMessage
        '
        Me.txtMessage.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.txtMessage.Location = New System.Drawing.Point(13, 97)
        Me.txtMessage.Name = "txtMessage"
        Me.txtMessage.Size = New System.Drawing.Size(775, 341)
        Me.txtMessage.TabIndex = 11
        Me.txtMessage.UserNames = Nothing
        Me.txtMessage.ViewMode = CType(512, TXTextControl.ViewMode)
        '
        'rwbImporting
        '
        Me.rwbImporting.BackColor = System.Drawing.Color.White
        Me.rwbImporting.Location = New System.Drawing.Point(340, 218)
        Me.rwbImporting.Name = "rwbImporting"
        Me.rwbImporting.Size = New System.Drawing.Size(70, 70)
        Me.rwbImporting.TabIndex = 12
        Me.rwbImporting.Text = "RadWaitingBar1"
        Me.rwbImporting.Visible = False
        Me.rwbImporting.WaitingIndicators.Add(Me.DotsRingWaitingBarIndicatorElement1)
        Me.rwbImporting.WaitingSpeed = 50
        Me.rwbImporting.WaitingStyle = CType(7, Telerik.WinControls.Enumerations.WaitingBarStyles)
        '
        'DotsRingWaitingBarIndicatorElement1
        '
        Me.DotsRingWaitingBarIndicatorElement1.Name = "DotsRingWaitingBarIndicatorElement1"
        '
        'ImportFiles
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(800, 450)
        Me.Controls.Add(Me.rwbImporting)
        Me.Controls.Add(Me.txtMessage)
        Me.Controls.Add(Me.RadLabel1)
        Me.Controls.Add(Me.btnimport)
        Me.Controls.Add(Me.btnBrowse)
        Me.Controls.Add(Me.txtFolder)
        Me.Controls.Add(Me.RadLabel2)
        Me.Name = "ImportFiles"
        Me.RootElement.ApplyShapeToControl = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Import Files"
        CType(Me.btnBrowse, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFolder, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnimport, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rwbImporting, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnBrowse As Telerik.WinControls.UI.RadButton
    Friend WithEvents txtFolder As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel2 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents btnimport As Telerik.WinControls.UI.RadButton
    Friend WithEvents RadLabel1 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents txtMessage As TXTextControl.TextControl
    Friend WithEvents rwbImporting As Telerik.WinControls.UI.RadWaitingBar
    Friend WithEvents DotsRingWaitingBarIndicatorElement1 As Telerik.WinControls.UI.DotsRingWaitingBarIndicatorElement
End Class
