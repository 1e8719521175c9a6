<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class NotaryLoopCancel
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
        Dim GridViewDateTimeColumn1 As Telerik.WinControls.UI.GridViewDateTimeColumn = New Telerik.WinControls.UI.GridViewDateTimeColumn()
        Dim GridViewTextBoxColumn1 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim TableViewDefinition1 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Me.RadLabel1 = New Telerik.WinControls.UI.RadLabel()
        Me.uxInstructionsTextBox = New Telerik.WinControls.UI.RadTextBoxControl()
        Me.uxCancelButton = New Telerik.WinControls.UI.RadButton()
        Me.uxClearButton = New Telerik.WinControls.UI.RadButton()
        Me.uxSubmitButton = New Telerik.WinControls.UI.RadButton()
        Me.uxOrderHistoryGridView = New Telerik.WinControls.UI.RadGridView()
        Me.uxOrderHistoryGroupBox = New Telerik.WinControls.UI.RadGroupBox()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxInstructionsTextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxCancelButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxClearButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxSubmitButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxOrderHistoryGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxOrderHistoryGridView.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxOrderHistoryGroupBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxOrderHistoryGroupBox.SuspendLayout()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RadLabel1
        '
        Me.RadLabel1.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel1.Location = New System.Drawing.Point(4, 3)
        Me.RadLabel1.Name = "RadLabel1"
        Me.RadLabel1.Size = New System.Drawing.Size(50, 21)
        Me.RadLabel1.TabIndex = 4
        Me.RadLabel1.Text = "Notes :"
        '
        'uxInstructionsTextBox
        '
        Me.uxInstructionsTextBox.Location = New System.Drawing.Point(4, 25)
        Me.uxInstructionsTextBox.Multiline = True
        Me.uxInstructionsTextBox.Name = "uxInstructionsTextBox"
        Me.uxInstructionsTextBox.Size = New System.Drawing.Size(614, 183)
        Me.uxInstructionsTextBox.TabIndex = 0
        '
        'uxCancelButton
        '
        Me.uxCancelButton.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxCancelButton.Location = New System.Drawing.Point(508, 218)
        Me.uxCancelButton.Name = "uxCancelButton"
        Me.uxCancelButton.Size = New System.Drawing.Size(110, 24)
        Me.uxCancelButton.TabIndex = 3
        Me.uxCancelButton.Text = "Close"
        '
        'uxClearButton
        '
        Me.uxClearButton.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxClearButton.Location = New System.Drawing.Point(392, 218)
        Me.uxClearButton.Name = "uxClearButton"
        Me.uxClearButton.Size = New System.Drawing.Size(110, 24)
        Me.uxClearButton.TabIndex = 2
        Me.uxClearButton.Text = "Clear"
        '
        'uxSubmitButton
        '
        Me.uxSubmitButton.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxSubmitButton.Location = New System.Drawing.Point(276, 218)
        Me.uxSubmitButton.Name = "uxSubmitButton"
        Me.uxSubmitButton.Size = New System.Drawing.Size(110, 24)
        Me.uxSubmitButton.TabIndex = 1
        Me.uxSubmitButton.Text = "Submit"
        '
        'uxOrderHistoryGridView
        '
        Me.uxOrderHistoryGridView.AutoScroll = True
        Me.uxOrderHistoryGridView.AutoSizeRows = True
        Me.uxOrderHistoryGridView.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxOrderHistoryGridView.Location = New System.Drawing.Point(8, 21)
        '
        '
        '
        Me.uxOrderHistoryGridView.MasterTemplate.AllowAddNewRow = False
        Me.uxOrderHistoryGridView.MasterTemplate.AllowColumnChooser = False
        Me.uxOrderHistoryGridView.MasterTemplate.AllowColumnReorder = False
        Me.uxOrderHistoryGridView.MasterTemplate.AllowDeleteRow = False
        Me.uxOrderHistoryGridView.MasterTemplate.AllowDragToGroup = False
        Me.uxOrderHistoryGridView.MasterTemplate.AllowEditRow = False
        Me.uxOrderHistoryGridView.MasterTemplate.AutoGenerateColumns = False
        GridViewDateTimeColumn1.FieldName = "createdDateTime"
        GridViewDateTimeColumn1.HeaderText = "Created Date"
        GridViewDateTimeColumn1.Name = "CreatedDatetime"
        GridViewDateTimeColumn1.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewDateTimeColumn1.Width = 100
        GridViewTextBoxColumn1.FieldName = "requestContent"
        GridViewTextBoxColumn1.HeaderText = "Notes"
        GridViewTextBoxColumn1.Name = "Notes"
        GridViewTextBoxColumn1.Width = 100
        Me.uxOrderHistoryGridView.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewDateTimeColumn1, GridViewTextBoxColumn1})
        Me.uxOrderHistoryGridView.MasterTemplate.ShowRowHeaderColumn = False
        Me.uxOrderHistoryGridView.MasterTemplate.ViewDefinition = TableViewDefinition1
        Me.uxOrderHistoryGridView.Name = "uxOrderHistoryGridView"
        Me.uxOrderHistoryGridView.ReadOnly = True
        Me.uxOrderHistoryGridView.ShowGroupPanel = False
        Me.uxOrderHistoryGridView.ShowGroupPanelScrollbars = False
        Me.uxOrderHistoryGridView.Size = New System.Drawing.Size(600, 158)
        Me.uxOrderHistoryGridView.TabIndex = 4
        Me.uxOrderHistoryGridView.TabStop = False
        '
        'uxOrderHistoryGroupBox
        '
        Me.uxOrderHistoryGroupBox.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.uxOrderHistoryGroupBox.Controls.Add(Me.uxOrderHistoryGridView)
        Me.uxOrderHistoryGroupBox.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxOrderHistoryGroupBox.HeaderText = "Prior Notes"
        Me.uxOrderHistoryGroupBox.Location = New System.Drawing.Point(4, 244)
        Me.uxOrderHistoryGroupBox.Name = "uxOrderHistoryGroupBox"
        Me.uxOrderHistoryGroupBox.Size = New System.Drawing.Size(615, 188)
        Me.uxOrderHistoryGroupBox.TabIndex = 30
        Me.uxOrderHistoryGroupBox.Text = "Prior Notes"
        '
        'NotaryLoopCancel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(624, 435)
        Me.Controls.Add(Me.uxOrderHistoryGroupBox)
        Me.Controls.Add(Me.RadLabel1)
        Me.Controls.Add(Me.uxInstructionsTextBox)
        Me.Controls.Add(Me.uxCancelButton)
        Me.Controls.Add(Me.uxClearButton)
        Me.Controls.Add(Me.uxSubmitButton)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "NotaryLoopCancel"
        Me.RootElement.ApplyShapeToControl = True
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Notary Loop Cancel"
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxInstructionsTextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxCancelButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxClearButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxSubmitButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxOrderHistoryGridView.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxOrderHistoryGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxOrderHistoryGroupBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxOrderHistoryGroupBox.ResumeLayout(False)
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents RadLabel1 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxInstructionsTextBox As Telerik.WinControls.UI.RadTextBoxControl
    Friend WithEvents uxCancelButton As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxClearButton As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxSubmitButton As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxOrderHistoryGridView As Telerik.WinControls.UI.RadGridView
    Friend WithEvents uxOrderHistoryGroupBox As Telerik.WinControls.UI.RadGroupBox
End Class
