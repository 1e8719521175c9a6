<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SearcherSelectForm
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
        Dim GridViewTextBoxColumn3 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn4 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn5 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim TableViewDefinition1 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Me.RadLabel1 = New Telerik.WinControls.UI.RadLabel()
        Me.uxPropertyInfo = New Telerik.WinControls.UI.RadLabel()
        Me.uxSearcherGridView = New Telerik.WinControls.UI.RadGridView()
        Me.uxAllCheckBox = New Telerik.WinControls.UI.RadCheckBox()
        Me.uxInactivesCheckBox = New Telerik.WinControls.UI.RadCheckBox()
        Me.uxOkButton = New Telerik.WinControls.UI.RadButton()
        Me.uxCancelButton = New Telerik.WinControls.UI.RadButton()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxPropertyInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxSearcherGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxSearcherGridView.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxAllCheckBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxInactivesCheckBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxOkButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxCancelButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RadLabel1
        '
        Me.RadLabel1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel1.Location = New System.Drawing.Point(1, 5)
        Me.RadLabel1.Name = "RadLabel1"
        Me.RadLabel1.Size = New System.Drawing.Size(123, 21)
        Me.RadLabel1.TabIndex = 0
        Me.RadLabel1.Text = "Property Location:"
        '
        'uxPropertyInfo
        '
        Me.uxPropertyInfo.AutoSize = False
        Me.uxPropertyInfo.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxPropertyInfo.Location = New System.Drawing.Point(126, 5)
        Me.uxPropertyInfo.Name = "uxPropertyInfo"
        Me.uxPropertyInfo.Size = New System.Drawing.Size(792, 55)
        Me.uxPropertyInfo.TabIndex = 1
        Me.uxPropertyInfo.Text = "uxPropertyInfo"
        '
        'uxSearcherGridView
        '
        Me.uxSearcherGridView.AutoSizeRows = True
        Me.uxSearcherGridView.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxSearcherGridView.Location = New System.Drawing.Point(1, 62)
        Me.uxSearcherGridView.Margin = New System.Windows.Forms.Padding(4)
        '
        'uxSearcherGridView
        '
        Me.uxSearcherGridView.MasterTemplate.AllowAddNewRow = False
        Me.uxSearcherGridView.MasterTemplate.AllowColumnChooser = False
        Me.uxSearcherGridView.MasterTemplate.AllowColumnReorder = False
        Me.uxSearcherGridView.MasterTemplate.AllowDeleteRow = False
        Me.uxSearcherGridView.MasterTemplate.AllowDragToGroup = False
        Me.uxSearcherGridView.MasterTemplate.AllowEditRow = False
        Me.uxSearcherGridView.MasterTemplate.AutoGenerateColumns = False
        GridViewTextBoxColumn1.FieldName = "CARDNAME"
        GridViewTextBoxColumn1.HeaderText = "Searcher Name"
        GridViewTextBoxColumn1.Name = "CARDNAME"
        GridViewTextBoxColumn1.Width = 250
        GridViewTextBoxColumn2.HeaderText = "Address"
        GridViewTextBoxColumn2.Name = "Address"
        GridViewTextBoxColumn2.Width = 200
        GridViewTextBoxColumn3.HeaderText = "Phones/Fax"
        GridViewTextBoxColumn3.Name = "PhonesFax"
        GridViewTextBoxColumn3.Width = 150
        GridViewTextBoxColumn4.FieldName = "CARDEMAIL"
        GridViewTextBoxColumn4.HeaderText = "Email"
        GridViewTextBoxColumn4.Name = "CARDEMAIL"
        GridViewTextBoxColumn4.Width = 150
        GridViewTextBoxColumn5.FieldName = "CARDCONTCT"
        GridViewTextBoxColumn5.HeaderText = "Contact"
        GridViewTextBoxColumn5.Name = "CARDCONTCT"
        GridViewTextBoxColumn5.Width = 150
        Me.uxSearcherGridView.MasterTemplate.Columns.Add(GridViewTextBoxColumn1)
        Me.uxSearcherGridView.MasterTemplate.Columns.Add(GridViewTextBoxColumn2)
        Me.uxSearcherGridView.MasterTemplate.Columns.Add(GridViewTextBoxColumn3)
        Me.uxSearcherGridView.MasterTemplate.Columns.Add(GridViewTextBoxColumn4)
        Me.uxSearcherGridView.MasterTemplate.Columns.Add(GridViewTextBoxColumn5)
        Me.uxSearcherGridView.MasterTemplate.ShowRowHeaderColumn = False
        Me.uxSearcherGridView.MasterTemplate.ViewDefinition = TableViewDefinition1
        Me.uxSearcherGridView.Name = "uxSearcherGridView"
        Me.uxSearcherGridView.ReadOnly = True
        Me.uxSearcherGridView.ShowGroupPanel = False
        Me.uxSearcherGridView.ShowGroupPanelScrollbars = False
        Me.uxSearcherGridView.Size = New System.Drawing.Size(917, 190)
        Me.uxSearcherGridView.TabIndex = 0
        '
        'uxAllCheckBox
        '
        Me.uxAllCheckBox.BackColor = System.Drawing.Color.Transparent
        Me.uxAllCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.uxAllCheckBox.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxAllCheckBox.Location = New System.Drawing.Point(4, 255)
        Me.uxAllCheckBox.Name = "uxAllCheckBox"
        Me.uxAllCheckBox.Size = New System.Drawing.Size(132, 21)
        Me.uxAllCheckBox.TabIndex = 3
        Me.uxAllCheckBox.TabStop = False
        Me.uxAllCheckBox.Text = "Show All Searchers"
        Me.uxAllCheckBox.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On
        '
        'uxInactivesCheckBox
        '
        Me.uxInactivesCheckBox.BackColor = System.Drawing.Color.Transparent
        Me.uxInactivesCheckBox.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxInactivesCheckBox.Location = New System.Drawing.Point(4, 275)
        Me.uxInactivesCheckBox.Name = "uxInactivesCheckBox"
        Me.uxInactivesCheckBox.Size = New System.Drawing.Size(119, 21)
        Me.uxInactivesCheckBox.TabIndex = 4
        Me.uxInactivesCheckBox.TabStop = False
        Me.uxInactivesCheckBox.Text = "Include Inactives"
        '
        'uxOkButton
        '
        Me.uxOkButton.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxOkButton.Location = New System.Drawing.Point(692, 263)
        Me.uxOkButton.Name = "uxOkButton"
        Me.uxOkButton.Size = New System.Drawing.Size(110, 24)
        Me.uxOkButton.TabIndex = 1
        Me.uxOkButton.Text = "Ok"
        '
        'uxCancelButton
        '
        Me.uxCancelButton.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxCancelButton.Location = New System.Drawing.Point(808, 263)
        Me.uxCancelButton.Name = "uxCancelButton"
        Me.uxCancelButton.Size = New System.Drawing.Size(110, 24)
        Me.uxCancelButton.TabIndex = 2
        Me.uxCancelButton.Text = "Cancel"
        '
        'SearcherSelectForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(920, 295)
        Me.Controls.Add(Me.uxPropertyInfo)
        Me.Controls.Add(Me.uxCancelButton)
        Me.Controls.Add(Me.uxOkButton)
        Me.Controls.Add(Me.uxInactivesCheckBox)
        Me.Controls.Add(Me.uxAllCheckBox)
        Me.Controls.Add(Me.uxSearcherGridView)
        Me.Controls.Add(Me.RadLabel1)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "SearcherSelectForm"
        Me.RootElement.ApplyShapeToControl = True
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Select Searcher"
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxPropertyInfo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxSearcherGridView.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxSearcherGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxAllCheckBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxInactivesCheckBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxOkButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxCancelButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents RadLabel1 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxPropertyInfo As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxSearcherGridView As Telerik.WinControls.UI.RadGridView
    Friend WithEvents uxAllCheckBox As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents uxInactivesCheckBox As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents uxOkButton As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxCancelButton As Telerik.WinControls.UI.RadButton
End Class
