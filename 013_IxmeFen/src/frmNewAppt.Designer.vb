<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNewAppt
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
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
    Public WithEvents txtItemDescription As Telerik.WinControls.UI.RadTextBox
    Public WithEvents frmDesc As Telerik.WinControls.UI.RadGroupBox
    Public WithEvents cmdCancel As Telerik.WinControls.UI.RadButton
    Public WithEvents cmdOk As Telerik.WinControls.UI.RadButton
    Public WithEvents timeAppt As Telerik.WinControls.UI.RadTimePicker
    Public WithEvents cboEvents As Telerik.WinControls.UI.RadDropDownList
    Public WithEvents fraTime As Telerik.WinControls.UI.RadGroupBox
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.   
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmNewAppt))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdCancel = New Telerik.WinControls.UI.RadButton()
        Me.cmdOk = New Telerik.WinControls.UI.RadButton()
        Me.frmDesc = New Telerik.WinControls.UI.RadGroupBox()
        Me.txtItemDescription = New Telerik.WinControls.UI.RadTextBox()
        Me.fraTime = New Telerik.WinControls.UI.RadGroupBox()
        Me.cboStaff = New Telerik.WinControls.UI.RadDropDownList()
        Me.timeAppt = New Telerik.WinControls.UI.RadTimePicker()
        Me.cboEvents = New Telerik.WinControls.UI.RadDropDownList()
        Me.txtFileNumber = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel1 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel2 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel3 = New Telerik.WinControls.UI.RadLabel()
        CType(Me.cmdCancel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdOk, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.frmDesc, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frmDesc.SuspendLayout()
        CType(Me.txtItemDescription, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fraTime, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraTime.SuspendLayout()
        CType(Me.cboStaff, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.timeAppt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboEvents, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFileNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdCancel
        '
        Me.cmdCancel.Font = New System.Drawing.Font("Segoe UI", 10.25!)
        Me.cmdCancel.Location = New System.Drawing.Point(355, 262)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCancel.Size = New System.Drawing.Size(137, 36)
        Me.cmdCancel.TabIndex = 7
        Me.cmdCancel.Text = "&Cancel"
        Me.ToolTip1.SetToolTip(Me.cmdCancel, "Ignore changes and close window")
        '
        'cmdOk
        '
        Me.cmdOk.Font = New System.Drawing.Font("Segoe UI", 10.25!)
        Me.cmdOk.Location = New System.Drawing.Point(214, 262)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOk.Size = New System.Drawing.Size(137, 36)
        Me.cmdOk.TabIndex = 6
        Me.cmdOk.Text = "&Ok"
        Me.ToolTip1.SetToolTip(Me.cmdOk, "Save and close window")
        '
        'frmDesc
        '
        Me.frmDesc.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.frmDesc.Controls.Add(Me.txtItemDescription)
        Me.frmDesc.HeaderText = "Description:"
        Me.frmDesc.Location = New System.Drawing.Point(3, 75)
        Me.frmDesc.Name = "frmDesc"
        Me.frmDesc.Padding = New System.Windows.Forms.Padding(0)
        Me.frmDesc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frmDesc.Size = New System.Drawing.Size(491, 181)
        Me.frmDesc.TabIndex = 4
        Me.frmDesc.TabStop = False
        Me.frmDesc.Text = "Description:"
        '
        'txtItemDescription
        '
        Me.txtItemDescription.AcceptsReturn = True
        Me.txtItemDescription.Font = New System.Drawing.Font("Segoe UI", 9.25!)
        Me.txtItemDescription.Location = New System.Drawing.Point(6, 22)
        Me.txtItemDescription.MaxLength = 0
        Me.txtItemDescription.Multiline = True
        Me.txtItemDescription.Name = "txtItemDescription"
        Me.txtItemDescription.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtItemDescription.RootElement.StretchVertically = True
        Me.txtItemDescription.Size = New System.Drawing.Size(482, 152)
        Me.txtItemDescription.TabIndex = 5
        Me.txtItemDescription.Text = "txtItemDescription"
        '
        'fraTime
        '
        Me.fraTime.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.fraTime.BackColor = System.Drawing.SystemColors.Window
        Me.fraTime.Controls.Add(Me.RadLabel3)
        Me.fraTime.Controls.Add(Me.RadLabel2)
        Me.fraTime.Controls.Add(Me.RadLabel1)
        Me.fraTime.Controls.Add(Me.txtFileNumber)
        Me.fraTime.Controls.Add(Me.cboStaff)
        Me.fraTime.Controls.Add(Me.timeAppt)
        Me.fraTime.Controls.Add(Me.cboEvents)
        Me.fraTime.Font = New System.Drawing.Font("Segoe UI", 9.25!)
        Me.fraTime.HeaderText = "fraTime"
        Me.fraTime.Location = New System.Drawing.Point(3, 2)
        Me.fraTime.Name = "fraTime"
        Me.fraTime.Padding = New System.Windows.Forms.Padding(0)
        Me.fraTime.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraTime.Size = New System.Drawing.Size(488, 72)
        Me.fraTime.TabIndex = 0
        Me.fraTime.TabStop = False
        Me.fraTime.Text = "fraTime"
        '
        'cboStaff
        '
        Me.cboStaff.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.cboStaff.Font = New System.Drawing.Font("Segoe UI", 9.25!)
        Me.cboStaff.Location = New System.Drawing.Point(245, 39)
        Me.cboStaff.Name = "cboStaff"
        Me.cboStaff.Size = New System.Drawing.Size(135, 22)
        Me.cboStaff.TabIndex = 3
        '
        'timeAppt
        '
        Me.timeAppt.Font = New System.Drawing.Font("Segoe UI", 9.25!)
        Me.timeAppt.Location = New System.Drawing.Point(6, 39)
        Me.timeAppt.MaxValue = New Date(9999, 12, 31, 23, 59, 59, 0)
        Me.timeAppt.MinValue = New Date(CType(0, Long))
        Me.timeAppt.Name = "timeAppt"
        Me.timeAppt.Size = New System.Drawing.Size(92, 22)
        Me.timeAppt.TabIndex = 1
        Me.timeAppt.TabStop = False
        Me.timeAppt.Value = New Date(2019, 10, 23, 14, 30, 10, 306)
        '
        'cboEvents
        '
        Me.cboEvents.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.cboEvents.Font = New System.Drawing.Font("Segoe UI", 9.25!)
        Me.cboEvents.Location = New System.Drawing.Point(104, 39)
        Me.cboEvents.Name = "cboEvents"
        Me.cboEvents.Size = New System.Drawing.Size(135, 22)
        Me.cboEvents.TabIndex = 2
        '
        'txtFileNumber
        '
        Me.txtFileNumber.Font = New System.Drawing.Font("Segoe UI", 9.25!)
        Me.txtFileNumber.Location = New System.Drawing.Point(387, 39)
        Me.txtFileNumber.Name = "txtFileNumber"
        Me.txtFileNumber.Size = New System.Drawing.Size(98, 22)
        Me.txtFileNumber.TabIndex = 4
        '
        'RadLabel1
        '
        Me.RadLabel1.Font = New System.Drawing.Font("Segoe UI", 9.25!)
        Me.RadLabel1.Location = New System.Drawing.Point(6, 15)
        Me.RadLabel1.Name = "RadLabel1"
        Me.RadLabel1.Size = New System.Drawing.Size(37, 20)
        Me.RadLabel1.TabIndex = 5
        Me.RadLabel1.Text = "Time:"
        '
        'RadLabel2
        '
        Me.RadLabel2.Font = New System.Drawing.Font("Segoe UI", 9.25!)
        Me.RadLabel2.Location = New System.Drawing.Point(106, 15)
        Me.RadLabel2.Name = "RadLabel2"
        Me.RadLabel2.Size = New System.Drawing.Size(40, 20)
        Me.RadLabel2.TabIndex = 6
        Me.RadLabel2.Text = "Event:"
        '
        'RadLabel3
        '
        Me.RadLabel3.Font = New System.Drawing.Font("Segoe UI", 9.25!)
        Me.RadLabel3.Location = New System.Drawing.Point(389, 15)
        Me.RadLabel3.Name = "RadLabel3"
        Me.RadLabel3.Size = New System.Drawing.Size(78, 20)
        Me.RadLabel3.TabIndex = 7
        Me.RadLabel3.Text = "File Number:"
        '
        'frmNewAppt
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(492, 296)
        Me.Controls.Add(Me.frmDesc)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOk)
        Me.Controls.Add(Me.fraTime)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(194, 160)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmNewAppt"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "New Appointment"
        CType(Me.cmdCancel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdOk, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.frmDesc, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frmDesc.ResumeLayout(False)
        Me.frmDesc.PerformLayout()
        CType(Me.txtItemDescription, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fraTime, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraTime.ResumeLayout(False)
        Me.fraTime.PerformLayout()
        CType(Me.cboStaff, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.timeAppt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboEvents, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFileNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents cboStaff As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents RadLabel3 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel2 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel1 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents txtFileNumber As Telerik.WinControls.UI.RadTextBox
End Class
