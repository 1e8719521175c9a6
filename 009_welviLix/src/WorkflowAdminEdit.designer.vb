<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class WorkflowAdminEdit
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
        Dim GridViewTextBoxColumn1 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn2 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewComboBoxColumn1 As Telerik.WinControls.UI.GridViewComboBoxColumn = New Telerik.WinControls.UI.GridViewComboBoxColumn()
        Dim TableViewDefinition1 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Me.rgFileWorkflow = New Telerik.WinControls.UI.RadGridView()
        Me.uxLoadWaitingBar = New Telerik.WinControls.UI.RadWaitingBar()
        Me.DotsRingWaitingBarIndicatorElement1 = New Telerik.WinControls.UI.DotsRingWaitingBarIndicatorElement()
        Me.btnclose = New Telerik.WinControls.UI.RadButton()
        Me.btnCancel = New Telerik.WinControls.UI.RadButton()
        Me.uxDefAssignment = New Telerik.WinControls.UI.RadButton()
        Me.RadPopupEditor1 = New Telerik.WinControls.UI.RadPopupEditor()
        Me.RadPopupContainer1 = New Telerik.WinControls.UI.RadPopupContainer()
        Me.uxAllUsers = New Telerik.WinControls.UI.RadDropDownList()
        Me.btnAssignOne = New Telerik.WinControls.UI.RadButton()
        Me.btnCancelOne = New Telerik.WinControls.UI.RadButton()
        CType(Me.rgFileWorkflow, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rgFileWorkflow.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.rgFileWorkflow.SuspendLayout()
        CType(Me.uxLoadWaitingBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnclose, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnCancel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxDefAssignment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadPopupEditor1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadPopupContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadPopupContainer1.PanelContainer.SuspendLayout()
        Me.RadPopupContainer1.SuspendLayout()
        CType(Me.uxAllUsers, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnAssignOne, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnCancelOne, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'rgFileWorkflow
        '
        Me.rgFileWorkflow.Controls.Add(Me.RadPopupContainer1)
        Me.rgFileWorkflow.Controls.Add(Me.uxLoadWaitingBar)
        Me.rgFileWorkflow.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.rgFileWorkflow.Location = New System.Drawing.Point(0, 2)
        '
        '
        '
        Me.rgFileWorkflow.MasterTemplate.AllowAddNewRow = False
        Me.rgFileWorkflow.MasterTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        GridViewTextBoxColumn1.FieldName = "sortOrder"
        GridViewTextBoxColumn1.HeaderText = ""
        GridViewTextBoxColumn1.Name = "sortOrder"
        GridViewTextBoxColumn1.ReadOnly = True
        GridViewTextBoxColumn1.Width = 51
        GridViewTextBoxColumn2.FieldName = "AreaName"
        GridViewTextBoxColumn2.HeaderText = "Area"
        GridViewTextBoxColumn2.Name = "AreaName"
        GridViewTextBoxColumn2.ReadOnly = True
        GridViewTextBoxColumn2.Width = 447
        GridViewComboBoxColumn1.FieldName = "AssignedUser"
        GridViewComboBoxColumn1.HeaderText = "Assign/Re-assign"
        GridViewComboBoxColumn1.Name = "AssignedUser"
        GridViewComboBoxColumn1.Width = 289
        Me.rgFileWorkflow.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewTextBoxColumn1, GridViewTextBoxColumn2, GridViewComboBoxColumn1})
        Me.rgFileWorkflow.MasterTemplate.EnableGrouping = False
        Me.rgFileWorkflow.MasterTemplate.ViewDefinition = TableViewDefinition1
        Me.rgFileWorkflow.Name = "rgFileWorkflow"
        Me.rgFileWorkflow.Size = New System.Drawing.Size(806, 379)
        Me.rgFileWorkflow.TabIndex = 0
        '
        'uxLoadWaitingBar
        '
        Me.uxLoadWaitingBar.BackColor = System.Drawing.Color.White
        Me.uxLoadWaitingBar.Location = New System.Drawing.Point(334, 147)
        Me.uxLoadWaitingBar.Name = "uxLoadWaitingBar"
        Me.uxLoadWaitingBar.Size = New System.Drawing.Size(70, 70)
        Me.uxLoadWaitingBar.TabIndex = 1
        Me.uxLoadWaitingBar.Text = "RadWaitingBar1"
        Me.uxLoadWaitingBar.Visible = False
        Me.uxLoadWaitingBar.WaitingIndicators.Add(Me.DotsRingWaitingBarIndicatorElement1)
        Me.uxLoadWaitingBar.WaitingSpeed = 50
        Me.uxLoadWaitingBar.WaitingStyle = Telerik.WinControls.Enumerations.WaitingBarStyles.DotsRing
        '
        'DotsRingWaitingBarIndicatorElement1
        '
        Me.DotsRingWaitingBarIndicatorElement1.Name = "DotsRingWaitingBarIndicatorElement1"
        '
        'btnclose
        '
        Me.btnclose.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.btnclose.Location = New System.Drawing.Point(713, 388)
        Me.btnclose.Name = "btnclose"
        Me.btnclose.Size = New System.Drawing.Size(82, 24)
        Me.btnclose.TabIndex = 1
        Me.btnclose.Text = "Close"
        '
        'btnCancel
        '
        Me.btnCancel.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.btnCancel.Location = New System.Drawing.Point(625, 387)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(82, 24)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "Cancel"
        '
        'uxDefAssignment
        '
        Me.uxDefAssignment.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxDefAssignment.Location = New System.Drawing.Point(34, 387)
        Me.uxDefAssignment.Name = "uxDefAssignment"
        Me.uxDefAssignment.Size = New System.Drawing.Size(135, 24)
        Me.uxDefAssignment.TabIndex = 3
        Me.uxDefAssignment.Text = "Default Assignment"
        '
        'RadPopupEditor1
        '
        Me.RadPopupEditor1.AssociatedControl = Me.RadPopupContainer1
        Me.RadPopupEditor1.Location = New System.Drawing.Point(350, 388)
        Me.RadPopupEditor1.Name = "RadPopupEditor1"
        Me.RadPopupEditor1.ShowTextBox = False
        Me.RadPopupEditor1.Size = New System.Drawing.Size(129, 20)
        Me.RadPopupEditor1.TabIndex = 4
        Me.RadPopupEditor1.Text = "Assign to One User"
        '
        'RadPopupContainer1
        '
        Me.RadPopupContainer1.Location = New System.Drawing.Point(350, 276)
        Me.RadPopupContainer1.Name = "RadPopupContainer1"
        '
        'RadPopupContainer1.PanelContainer
        '
        Me.RadPopupContainer1.PanelContainer.Controls.Add(Me.btnCancelOne)
        Me.RadPopupContainer1.PanelContainer.Controls.Add(Me.btnAssignOne)
        Me.RadPopupContainer1.PanelContainer.Controls.Add(Me.uxAllUsers)
        Me.RadPopupContainer1.PanelContainer.Size = New System.Drawing.Size(198, 98)
        Me.RadPopupContainer1.Size = New System.Drawing.Size(200, 100)
        Me.RadPopupContainer1.TabIndex = 2
        '
        'uxAllUsers
        '
        Me.uxAllUsers.Location = New System.Drawing.Point(16, 20)
        Me.uxAllUsers.Name = "uxAllUsers"
        Me.uxAllUsers.Size = New System.Drawing.Size(177, 20)
        Me.uxAllUsers.TabIndex = 0
        Me.uxAllUsers.Text = "RadDropDownList1"
        '
        'btnAssignOne
        '
        Me.btnAssignOne.Location = New System.Drawing.Point(66, 57)
        Me.btnAssignOne.Name = "btnAssignOne"
        Me.btnAssignOne.Size = New System.Drawing.Size(62, 24)
        Me.btnAssignOne.TabIndex = 1
        Me.btnAssignOne.Text = "Assign"
        '
        'btnCancelOne
        '
        Me.btnCancelOne.Location = New System.Drawing.Point(133, 57)
        Me.btnCancelOne.Name = "btnCancelOne"
        Me.btnCancelOne.Size = New System.Drawing.Size(62, 24)
        Me.btnCancelOne.TabIndex = 2
        Me.btnCancelOne.Text = "Cancel"
        '
        'WorkflowAdminEdit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(806, 413)
        Me.Controls.Add(Me.RadPopupEditor1)
        Me.Controls.Add(Me.uxDefAssignment)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnclose)
        Me.Controls.Add(Me.rgFileWorkflow)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "WorkflowAdminEdit"
        Me.RootElement.ApplyShapeToControl = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "WorkflowAdminEdit"
        CType(Me.rgFileWorkflow.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rgFileWorkflow, System.ComponentModel.ISupportInitialize).EndInit()
        Me.rgFileWorkflow.ResumeLayout(False)
        Me.rgFileWorkflow.PerformLayout()
        CType(Me.uxLoadWaitingBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnclose, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnCancel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxDefAssignment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadPopupEditor1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadPopupContainer1.PanelContainer.ResumeLayout(False)
        Me.RadPopupContainer1.PanelContainer.PerformLayout()
        CType(Me.RadPopupContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadPopupContainer1.ResumeLayout(False)
        CType(Me.uxAllUsers, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnAssignOne, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnCancelOne, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents rgFileWorkflow As Telerik.WinControls.UI.RadGridView
    Friend WithEvents uxLoadWaitingBar As Telerik.WinControls.UI.RadWaitingBar
    Friend WithEvents DotsRingWaitingBarIndicatorElement1 As Telerik.WinControls.UI.DotsRingWaitingBarIndicatorElement
    Friend WithEvents btnclose As Telerik.WinControls.UI.RadButton
    Friend WithEvents btnCancel As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxDefAssignment As Telerik.WinControls.UI.RadButton
    Friend WithEvents RadPopupContainer1 As Telerik.WinControls.UI.RadPopupContainer
    Friend WithEvents btnCancelOne As Telerik.WinControls.UI.RadButton
    Friend WithEvents btnAssignOne As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxAllUsers As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents RadPopupEditor1 As Telerik.WinControls.UI.RadPopupEditor
End Class
