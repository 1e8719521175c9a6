<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GarbeTixUpdateOptions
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
        Dim GridViewCheckBoxColumn1 As Telerik.WinControls.UI.GridViewCheckBoxColumn = New Telerik.WinControls.UI.GridViewCheckBoxColumn()
        Dim GridViewTextBoxColumn1 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewDecimalColumn1 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewDecimalColumn2 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewDecimalColumn3 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewDecimalColumn4 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewDecimalColumn5 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewTextBoxColumn2 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn3 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim TableViewDefinition1 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Me.uxInvestorCPLAddress = New Telerik.WinControls.UI.RadTextBox()
        Me.uxInvestorUseCPL = New Telerik.WinControls.UI.RadCheckBox()
        Me.uxJacketEndorsementsRadLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxJacketEndorsementsRadGridView = New Telerik.WinControls.UI.RadGridView()
        Me.uxOK = New Telerik.WinControls.UI.RadButton()
        Me.uxCancel = New Telerik.WinControls.UI.RadButton()
        CType(Me.uxInvestorCPLAddress, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxInvestorUseCPL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxJacketEndorsementsRadLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxJacketEndorsementsRadGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxJacketEndorsementsRadGridView.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxOK, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxCancel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'uxInvestorCPLAddress
        '
        Me.uxInvestorCPLAddress.Font = New System.Drawing.Font("Segoe UI", 9.25!)
        Me.uxInvestorCPLAddress.Location = New System.Drawing.Point(135, 13)
        Me.uxInvestorCPLAddress.Name = "uxInvestorCPLAddress"
        Me.uxInvestorCPLAddress.ReadOnly = True
        Me.uxInvestorCPLAddress.Size = New System.Drawing.Size(944, 22)
        Me.uxInvestorCPLAddress.TabIndex = 50
        '
        'uxInvestorUseCPL
        '
        Me.uxInvestorUseCPL.BackColor = System.Drawing.Color.Transparent
        Me.uxInvestorUseCPL.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxInvestorUseCPL.Location = New System.Drawing.Point(12, 12)
        Me.uxInvestorUseCPL.Name = "uxInvestorUseCPL"
        Me.uxInvestorUseCPL.Size = New System.Drawing.Size(120, 21)
        Me.uxInvestorUseCPL.TabIndex = 49
        Me.uxInvestorUseCPL.Text = "Use CPL Address"
        '
        'uxJacketEndorsementsRadLabel
        '
        Me.uxJacketEndorsementsRadLabel.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxJacketEndorsementsRadLabel.Location = New System.Drawing.Point(12, 37)
        Me.uxJacketEndorsementsRadLabel.Margin = New System.Windows.Forms.Padding(1)
        Me.uxJacketEndorsementsRadLabel.Name = "uxJacketEndorsementsRadLabel"
        Me.uxJacketEndorsementsRadLabel.Size = New System.Drawing.Size(96, 21)
        Me.uxJacketEndorsementsRadLabel.TabIndex = 88
        Me.uxJacketEndorsementsRadLabel.Text = "Endorsements:"
        '
        'uxJacketEndorsementsRadGridView
        '
        Me.uxJacketEndorsementsRadGridView.AutoSizeRows = True
        Me.uxJacketEndorsementsRadGridView.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.uxJacketEndorsementsRadGridView.Cursor = System.Windows.Forms.Cursors.Default
        Me.uxJacketEndorsementsRadGridView.Font = New System.Drawing.Font("Segoe UI", 9.25!)
        Me.uxJacketEndorsementsRadGridView.ForeColor = System.Drawing.Color.Black
        Me.uxJacketEndorsementsRadGridView.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.uxJacketEndorsementsRadGridView.Location = New System.Drawing.Point(12, 59)
        '
        'uxJacketEndorsementsRadGridView.MasterTemplate
        '
        Me.uxJacketEndorsementsRadGridView.MasterTemplate.AllowAddNewRow = False
        Me.uxJacketEndorsementsRadGridView.MasterTemplate.AllowCellContextMenu = False
        Me.uxJacketEndorsementsRadGridView.MasterTemplate.AllowColumnChooser = False
        Me.uxJacketEndorsementsRadGridView.MasterTemplate.AllowColumnHeaderContextMenu = False
        Me.uxJacketEndorsementsRadGridView.MasterTemplate.AllowColumnReorder = False
        Me.uxJacketEndorsementsRadGridView.MasterTemplate.AllowDeleteRow = False
        Me.uxJacketEndorsementsRadGridView.MasterTemplate.AllowRowHeaderContextMenu = False
        Me.uxJacketEndorsementsRadGridView.MasterTemplate.AutoGenerateColumns = False
        GridViewCheckBoxColumn1.EnableExpressionEditor = False
        GridViewCheckBoxColumn1.MinWidth = 20
        GridViewCheckBoxColumn1.Name = "colSelected"
        GridViewCheckBoxColumn1.Width = 20
        GridViewTextBoxColumn1.EnableExpressionEditor = False
        GridViewTextBoxColumn1.FieldName = "product_type"
        GridViewTextBoxColumn1.HeaderText = "Name"
        GridViewTextBoxColumn1.MinWidth = 25
        GridViewTextBoxColumn1.Name = "Name"
        GridViewTextBoxColumn1.ReadOnly = True
        GridViewTextBoxColumn1.Width = 850
        GridViewDecimalColumn1.EnableExpressionEditor = False
        GridViewDecimalColumn1.HeaderText = "Gross"
        GridViewDecimalColumn1.IsVisible = False
        GridViewDecimalColumn1.Name = "colGross"
        GridViewDecimalColumn1.Width = 75
        GridViewDecimalColumn2.EnableExpressionEditor = False
        GridViewDecimalColumn2.HeaderText = "Discount"
        GridViewDecimalColumn2.IsVisible = False
        GridViewDecimalColumn2.Name = "colDiscount"
        GridViewDecimalColumn2.Width = 75
        GridViewDecimalColumn3.EnableExpressionEditor = False
        GridViewDecimalColumn3.HeaderText = "Net"
        GridViewDecimalColumn3.Name = "colNet"
        GridViewDecimalColumn3.Width = 75
        GridViewDecimalColumn4.EnableExpressionEditor = False
        GridViewDecimalColumn4.HeaderText = "Retained"
        GridViewDecimalColumn4.IsVisible = False
        GridViewDecimalColumn4.Name = "colRetained"
        GridViewDecimalColumn4.Width = 75
        GridViewDecimalColumn5.EnableExpressionEditor = False
        GridViewDecimalColumn5.HeaderText = "Remittance"
        GridViewDecimalColumn5.Name = "colRemittance"
        GridViewDecimalColumn5.Width = 75
        GridViewTextBoxColumn2.EnableExpressionEditor = False
        GridViewTextBoxColumn2.FieldName = "product_id"
        GridViewTextBoxColumn2.HeaderText = "ID"
        GridViewTextBoxColumn2.IsVisible = False
        GridViewTextBoxColumn2.Name = "colID"
        GridViewTextBoxColumn2.ReadOnly = True
        GridViewTextBoxColumn3.EnableExpressionEditor = False
        GridViewTextBoxColumn3.FieldName = "product_type_id"
        GridViewTextBoxColumn3.HeaderText = "ProductTypeID"
        GridViewTextBoxColumn3.IsVisible = False
        GridViewTextBoxColumn3.Name = "colProductTypeID"
        Me.uxJacketEndorsementsRadGridView.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewCheckBoxColumn1, GridViewTextBoxColumn1, GridViewDecimalColumn1, GridViewDecimalColumn2, GridViewDecimalColumn3, GridViewDecimalColumn4, GridViewDecimalColumn5, GridViewTextBoxColumn2, GridViewTextBoxColumn3})
        Me.uxJacketEndorsementsRadGridView.MasterTemplate.EnableGrouping = False
        Me.uxJacketEndorsementsRadGridView.MasterTemplate.EnableSorting = False
        Me.uxJacketEndorsementsRadGridView.MasterTemplate.ViewDefinition = TableViewDefinition1
        Me.uxJacketEndorsementsRadGridView.Name = "uxJacketEndorsementsRadGridView"
        Me.uxJacketEndorsementsRadGridView.NewRowEnterKeyMode = Telerik.WinControls.UI.RadGridViewNewRowEnterKeyMode.None
        Me.uxJacketEndorsementsRadGridView.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.uxJacketEndorsementsRadGridView.Size = New System.Drawing.Size(1070, 343)
        Me.uxJacketEndorsementsRadGridView.TabIndex = 87
        '
        'uxOK
        '
        Me.uxOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.uxOK.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.uxOK.Location = New System.Drawing.Point(944, 406)
        Me.uxOK.Margin = New System.Windows.Forms.Padding(1)
        Me.uxOK.Name = "uxOK"
        Me.uxOK.Size = New System.Drawing.Size(135, 34)
        Me.uxOK.TabIndex = 89
        Me.uxOK.Text = "Update"
        '
        'uxCancel
        '
        Me.uxCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.uxCancel.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.uxCancel.Location = New System.Drawing.Point(807, 406)
        Me.uxCancel.Margin = New System.Windows.Forms.Padding(1)
        Me.uxCancel.Name = "uxCancel"
        Me.uxCancel.Size = New System.Drawing.Size(135, 34)
        Me.uxCancel.TabIndex = 90
        Me.uxCancel.Text = "Cancel"
        '
        'GarbeTixUpdateOptions
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1094, 450)
        Me.Controls.Add(Me.uxCancel)
        Me.Controls.Add(Me.uxOK)
        Me.Controls.Add(Me.uxJacketEndorsementsRadLabel)
        Me.Controls.Add(Me.uxJacketEndorsementsRadGridView)
        Me.Controls.Add(Me.uxInvestorCPLAddress)
        Me.Controls.Add(Me.uxInvestorUseCPL)
        Me.Name = "GarbeTixUpdateOptions"
        Me.Text = "GarbeTixUpdateOptions"
        CType(Me.uxInvestorCPLAddress, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxInvestorUseCPL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxJacketEndorsementsRadLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxJacketEndorsementsRadGridView.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxJacketEndorsementsRadGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxOK, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxCancel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents uxInvestorCPLAddress As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uxInvestorUseCPL As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents uxJacketEndorsementsRadLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxJacketEndorsementsRadGridView As Telerik.WinControls.UI.RadGridView
    Friend WithEvents uxOK As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxCancel As Telerik.WinControls.UI.RadButton
End Class
