<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmStdLanguage
#Region "Windows Form Designer generated code "

    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents mnuFileExit As Telerik.WinControls.UI.RadMenuItem
    Public WithEvents mnuFile As Telerik.WinControls.UI.RadMenuItem
    Public WithEvents MainMenu1 As Telerik.WinControls.UI.RadMenu
    Public WithEvents txtStdLanguage As Telerik.WinControls.UI.RadTextBox
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmStdLanguage))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.MainMenu1 = New Telerik.WinControls.UI.RadMenu
        Me.mnuFile = New Telerik.WinControls.UI.RadMenuItem
        Me.mnuFileExit = New Telerik.WinControls.UI.RadMenuItem
        Me.txtStdLanguage = New Telerik.WinControls.UI.RadTextBox
        Me.cmdDefaults = New Telerik.WinControls.UI.RadButton
        Me.cmdOk = New Telerik.WinControls.UI.RadButton
        Me.cmdCancel = New Telerik.WinControls.UI.RadButton
        Me.cmdApply = New Telerik.WinControls.UI.RadButton
        CType(Me.MainMenu1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtStdLanguage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdDefaults, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdOk, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdCancel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdApply, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MainMenu1
        '
        Me.MainMenu1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.MainMenu1.Items.AddRange(New Telerik.WinControls.RadItem() {Me.mnuFile})
        Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu1.Name = "MainMenu1"
        Me.MainMenu1.Size = New System.Drawing.Size(685, 20)
        Me.MainMenu1.TabIndex = 5
        '
        'mnuFile
        '
        Me.mnuFile.Items.AddRange(New Telerik.WinControls.RadItem() {Me.mnuFileExit})
        Me.mnuFile.Name = "mnuFile"
        Me.mnuFile.Text = "&File"
        '
        'mnuFileExit
        '
        Me.mnuFileExit.Name = "mnuFileExit"
        Me.mnuFileExit.Text = "E&xit"
        '
        'txtStdLanguage
        '
        Me.txtStdLanguage.AcceptsReturn = True
        Me.txtStdLanguage.Font = New System.Drawing.Font("Segoe UI", 9.25!)
        Me.txtStdLanguage.Location = New System.Drawing.Point(3, 32)
        Me.txtStdLanguage.MaxLength = 0
        Me.txtStdLanguage.Multiline = True
        Me.txtStdLanguage.Name = "txtStdLanguage"
        Me.txtStdLanguage.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtStdLanguage.RootElement.StretchVertically = True
        Me.txtStdLanguage.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtStdLanguage.Size = New System.Drawing.Size(678, 100)
        Me.txtStdLanguage.TabIndex = 0
        Me.txtStdLanguage.Text = "txtStdLanguage" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'cmdDefaults
        '
        Me.cmdDefaults.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold)
        Me.cmdDefaults.Location = New System.Drawing.Point(3, 141)
        Me.cmdDefaults.Name = "cmdDefaults"
        Me.cmdDefaults.Size = New System.Drawing.Size(94, 30)
        Me.cmdDefaults.TabIndex = 4
        Me.cmdDefaults.Text = "&Default"
        '
        'cmdOk
        '
        Me.cmdOk.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold)
        Me.cmdOk.Location = New System.Drawing.Point(370, 141)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(94, 30)
        Me.cmdOk.TabIndex = 1
        Me.cmdOk.Text = "&Ok"
        '
        'cmdCancel
        '
        Me.cmdCancel.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold)
        Me.cmdCancel.Location = New System.Drawing.Point(470, 141)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(94, 30)
        Me.cmdCancel.TabIndex = 2
        Me.cmdCancel.Text = "&Cancel"
        '
        'cmdApply
        '
        Me.cmdApply.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold)
        Me.cmdApply.Location = New System.Drawing.Point(570, 141)
        Me.cmdApply.Name = "cmdApply"
        Me.cmdApply.Size = New System.Drawing.Size(94, 30)
        Me.cmdApply.TabIndex = 3
        Me.cmdApply.Text = "&Apply"
        '
        'frmStdLanguage
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(685, 177)
        Me.Controls.Add(Me.cmdApply)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOk)
        Me.Controls.Add(Me.cmdDefaults)
        Me.Controls.Add(Me.txtStdLanguage)
        Me.Controls.Add(Me.MainMenu1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(115, 234)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmStdLanguage"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Standard Language"
        CType(Me.MainMenu1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtStdLanguage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdDefaults, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdOk, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdCancel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdApply, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmdDefaults As Telerik.WinControls.UI.RadButton
    Friend WithEvents cmdOk As Telerik.WinControls.UI.RadButton
    Friend WithEvents cmdCancel As Telerik.WinControls.UI.RadButton
    Friend WithEvents cmdApply As Telerik.WinControls.UI.RadButton
#End Region
End Class
