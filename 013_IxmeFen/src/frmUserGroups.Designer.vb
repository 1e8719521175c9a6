<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUserGroups
#Disable Warning CA1707 ' Identifiers should not contain underscores
#Disable Warning CA2213 ' Disposable fields should be disposed
#Disable Warning IDE1006 ' Naming Styles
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
    Public WithEvents cmdClose As System.Windows.Forms.Button
    Public WithEvents cmdDelete As System.Windows.Forms.Button
    Public WithEvents cmdOK As System.Windows.Forms.Button
    Public WithEvents txtGroupName As System.Windows.Forms.TextBox
    Public WithEvents lstGroupNames As System.Windows.Forms.ListBox
    Public WithEvents Label1 As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmUserGroups))
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.cmdDelete = New System.Windows.Forms.Button()
        Me.cmdOK = New System.Windows.Forms.Button()
        Me.txtGroupName = New System.Windows.Forms.TextBox()
        Me.lstGroupNames = New System.Windows.Forms.ListBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'ToolTip1
        '
        Me.ToolTip1.Active = True
        '
        'frmUserGroups
        '
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Text = "Group Names"
        Me.ClientSize = New System.Drawing.Size(384, 289)
        Me.Location = New System.Drawing.Point(164, 179)
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("frmUserGroups.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ControlBox = True
        Me.Enabled = True
        Me.KeyPreview = False
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = True
        Me.HelpButton = False
        Me.WindowState = System.Windows.Forms.FormWindowState.Normal
        Me.Name = "frmUserGroups"
        '
        'cmdClose
        '
        Me.cmdClose.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cmdClose.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.CancelButton = Me.cmdClose
        Me.cmdClose.Text = "&Close"
        Me.cmdClose.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdClose.Size = New System.Drawing.Size(118, 37)
        Me.cmdClose.Location = New System.Drawing.Point(265, 250)
        Me.cmdClose.TabIndex = 3
        Me.cmdClose.CausesValidation = True
        Me.cmdClose.Enabled = True
        Me.cmdClose.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdClose.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdClose.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdClose.TabStop = True
        Me.cmdClose.Name = "cmdClose"
        '
        'cmdDelete
        '
        Me.cmdDelete.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cmdDelete.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.cmdDelete.Text = "&Delete"
        Me.cmdDelete.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDelete.Size = New System.Drawing.Size(103, 37)
        Me.cmdDelete.Location = New System.Drawing.Point(5, 250)
        Me.cmdDelete.TabIndex = 4
        Me.cmdDelete.TabStop = False
        Me.cmdDelete.CausesValidation = True
        Me.cmdDelete.Enabled = True
        Me.cmdDelete.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDelete.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdDelete.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdDelete.Name = "cmdDelete"
        '
        'cmdOK
        '
        Me.cmdOK.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cmdOK.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.cmdOK.Text = "&Ok"
        Me.cmdOK.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOK.Size = New System.Drawing.Size(118, 37)
        Me.cmdOK.Location = New System.Drawing.Point(143, 250)
        Me.cmdOK.TabIndex = 2
        Me.cmdOK.CausesValidation = True
        Me.cmdOK.Enabled = True
        Me.cmdOK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOK.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOK.TabStop = True
        Me.cmdOK.Name = "cmdOK"
        '
        'txtGroupName
        '
        Me.txtGroupName.AutoSize = False
        Me.txtGroupName.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGroupName.Size = New System.Drawing.Size(377, 30)
        Me.txtGroupName.Location = New System.Drawing.Point(3, 25)
        Me.txtGroupName.MaxLength = 15
        Me.txtGroupName.TabIndex = 0
        Me.txtGroupName.Text = "txtGroupName"
        Me.txtGroupName.AcceptsReturn = True
        Me.txtGroupName.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtGroupName.BackColor = System.Drawing.SystemColors.Window
        Me.txtGroupName.CausesValidation = True
        Me.txtGroupName.Enabled = True
        Me.txtGroupName.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtGroupName.HideSelection = True
        Me.txtGroupName.ReadOnly = False
        Me.txtGroupName.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtGroupName.Multiline = False
        Me.txtGroupName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtGroupName.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.txtGroupName.TabStop = True
        Me.txtGroupName.Visible = True
        Me.txtGroupName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtGroupName.Name = "txtGroupName"
        '
        'lstGroupNames
        '
        Me.lstGroupNames.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lstGroupNames.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstGroupNames.Size = New System.Drawing.Size(377, 187)
        Me.lstGroupNames.Location = New System.Drawing.Point(3, 58)
        Me.lstGroupNames.TabIndex = 1
        Me.lstGroupNames.BackColor = System.Drawing.SystemColors.Window
        Me.lstGroupNames.CausesValidation = True
        Me.lstGroupNames.Enabled = True
        Me.lstGroupNames.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstGroupNames.IntegralHeight = True
        Me.lstGroupNames.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstGroupNames.SelectionMode = System.Windows.Forms.SelectionMode.One
        Me.lstGroupNames.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstGroupNames.Sorted = False
        Me.lstGroupNames.TabStop = True
        Me.lstGroupNames.Visible = True
        Me.lstGroupNames.MultiColumn = False
        Me.lstGroupNames.Name = "lstGroupNames"
        '
        'Label1
        '
        Me.Label1.Text = "Group Name:"
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Size = New System.Drawing.Size(97, 20)
        Me.Label1.Location = New System.Drawing.Point(3, 5)
        Me.Label1.TabIndex = 5
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Enabled = True
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.UseMnemonic = True
        Me.Label1.Visible = True
        Me.Label1.AutoSize = True
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Label1.Name = "Label1"
        '
        'frmUserGroups
        '
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.cmdDelete)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.txtGroupName)
        Me.Controls.Add(Me.lstGroupNames)
        Me.Controls.Add(Me.Label1)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#Enable Warning CA2213 ' Disposable fields should be disposed
#Enable Warning IDE1006 ' Naming Styles
#Enable Warning CA1707 ' Identifiers should not contain underscores
End Class
