<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCopyUWEndorsementsFrom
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
	Public WithEvents lstUWStateAreas As Telerik.WinControls.UI.RadListView
	Public WithEvents lstUWStates As Telerik.WinControls.UI.RadListView
	Public WithEvents lstUWNames As Telerik.WinControls.UI.RadListView
	Public WithEvents cmdCancelAdd As Telerik.WinControls.UI.RadButton
	Public WithEvents cmdOk As Telerik.WinControls.UI.RadButton
	Public WithEvents lblAreas As Telerik.WinControls.UI.RadLabel
	Public WithEvents lblStates As Telerik.WinControls.UI.RadLabel
	Public WithEvents fraUnderwriters As Telerik.WinControls.UI.RadGroupBox
	Public WithEvents lblCopyTo As Telerik.WinControls.UI.RadLabel
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCopyUWEndorsementsFrom))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.fraUnderwriters = New Telerik.WinControls.UI.RadGroupBox()
		Me.lstUWStateAreas = New Telerik.WinControls.UI.RadListView()
		Me.lstUWStates = New Telerik.WinControls.UI.RadListView()
		Me.lstUWNames = New Telerik.WinControls.UI.RadListView()
		Me.cmdCancelAdd = New Telerik.WinControls.UI.RadButton()
		Me.cmdOk = New Telerik.WinControls.UI.RadButton()
		Me.lblAreas = New Telerik.WinControls.UI.RadLabel()
		Me.lblStates = New Telerik.WinControls.UI.RadLabel()
		Me.lblCopyTo = New Telerik.WinControls.UI.RadLabel()
		CType(Me.fraUnderwriters, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.fraUnderwriters.SuspendLayout()
		CType(Me.lstUWStateAreas, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lstUWStates, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lstUWNames, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.cmdCancelAdd, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.cmdOk, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblAreas, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblStates, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblCopyTo, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'fraUnderwriters
		'
		Me.fraUnderwriters.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
		Me.fraUnderwriters.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.fraUnderwriters.Controls.Add(Me.lstUWStateAreas)
		Me.fraUnderwriters.Controls.Add(Me.lstUWStates)
		Me.fraUnderwriters.Controls.Add(Me.lstUWNames)
		Me.fraUnderwriters.Controls.Add(Me.cmdCancelAdd)
		Me.fraUnderwriters.Controls.Add(Me.cmdOk)
		Me.fraUnderwriters.Controls.Add(Me.lblAreas)
		Me.fraUnderwriters.Controls.Add(Me.lblStates)
		Me.fraUnderwriters.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.fraUnderwriters.HeaderText = "&Underwriters:"
		Me.fraUnderwriters.Location = New System.Drawing.Point(0, 10)
		Me.fraUnderwriters.Name = "fraUnderwriters"
		Me.fraUnderwriters.Padding = New System.Windows.Forms.Padding(0)
		Me.fraUnderwriters.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.fraUnderwriters.Size = New System.Drawing.Size(389, 334)
		Me.fraUnderwriters.TabIndex = 0
		Me.fraUnderwriters.Text = "&Underwriters:"
		'
		'lstUWStateAreas
		'
		Me.lstUWStateAreas.Font = New System.Drawing.Font("Segoe UI", 9.25!)
		Me.lstUWStateAreas.Location = New System.Drawing.Point(200, 188)
		Me.lstUWStateAreas.Name = "lstUWStateAreas"
		Me.lstUWStateAreas.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lstUWStateAreas.Size = New System.Drawing.Size(179, 79)
		Me.lstUWStateAreas.TabIndex = 3
		'
		'lstUWStates
		'
		Me.lstUWStates.Font = New System.Drawing.Font("Segoe UI", 9.25!)
		Me.lstUWStates.Location = New System.Drawing.Point(10, 188)
		Me.lstUWStates.Name = "lstUWStates"
		Me.lstUWStates.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lstUWStates.Size = New System.Drawing.Size(174, 79)
		Me.lstUWStates.TabIndex = 2
		'
		'lstUWNames
		'
		Me.lstUWNames.Font = New System.Drawing.Font("Segoe UI", 9.25!)
		Me.lstUWNames.Location = New System.Drawing.Point(8, 25)
		Me.lstUWNames.Name = "lstUWNames"
		Me.lstUWNames.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lstUWNames.Size = New System.Drawing.Size(374, 132)
		Me.lstUWNames.TabIndex = 1
		'
		'cmdCancelAdd
		'
		Me.cmdCancelAdd.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdCancelAdd.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.cmdCancelAdd.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdCancelAdd.Location = New System.Drawing.Point(263, 293)
		Me.cmdCancelAdd.Name = "cmdCancelAdd"
		Me.cmdCancelAdd.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdCancelAdd.Size = New System.Drawing.Size(119, 37)
		Me.cmdCancelAdd.TabIndex = 5
		Me.cmdCancelAdd.Text = "&Cancel"
		'
		'cmdOk
		'
		Me.cmdOk.Enabled = False
		Me.cmdOk.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdOk.Location = New System.Drawing.Point(138, 293)
		Me.cmdOk.Name = "cmdOk"
		Me.cmdOk.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdOk.Size = New System.Drawing.Size(119, 37)
		Me.cmdOk.TabIndex = 4
		Me.cmdOk.Text = "&Ok"
		'
		'lblAreas
		'
		Me.lblAreas.AutoSize = False
		Me.lblAreas.Font = New System.Drawing.Font("Segoe UI", 9.75!)
		Me.lblAreas.Location = New System.Drawing.Point(203, 168)
		Me.lblAreas.Name = "lblAreas"
		Me.lblAreas.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblAreas.Size = New System.Drawing.Size(129, 22)
		Me.lblAreas.TabIndex = 8
		Me.lblAreas.Text = "Areas:"
		'
		'lblStates
		'
		Me.lblStates.AutoSize = False
		Me.lblStates.Font = New System.Drawing.Font("Segoe UI", 9.75!)
		Me.lblStates.Location = New System.Drawing.Point(15, 168)
		Me.lblStates.Name = "lblStates"
		Me.lblStates.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblStates.Size = New System.Drawing.Size(124, 17)
		Me.lblStates.TabIndex = 7
		Me.lblStates.Text = "States:"
		'
		'lblCopyTo
		'
		Me.lblCopyTo.AutoSize = False
		Me.lblCopyTo.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblCopyTo.Location = New System.Drawing.Point(3, 351)
		Me.lblCopyTo.Name = "lblCopyTo"
		Me.lblCopyTo.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblCopyTo.Size = New System.Drawing.Size(387, 44)
		Me.lblCopyTo.TabIndex = 6
		Me.lblCopyTo.Text = "lblCopyTo"
		'
		'frmCopyUWEndorsementsFrom
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.CancelButton = Me.cmdCancelAdd
		Me.ClientSize = New System.Drawing.Size(392, 397)
		Me.Controls.Add(Me.fraUnderwriters)
		Me.Controls.Add(Me.lblCopyTo)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(68, 90)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmCopyUWEndorsementsFrom"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Text = "Copy Endorsements from..."
		CType(Me.fraUnderwriters, System.ComponentModel.ISupportInitialize).EndInit()
		Me.fraUnderwriters.ResumeLayout(False)
		CType(Me.lstUWStateAreas, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lstUWStates, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lstUWNames, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.cmdCancelAdd, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.cmdOk, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblAreas, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblStates, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblCopyTo, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)

	End Sub
#End Region 
End Class
