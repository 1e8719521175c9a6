<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TINMatchingResults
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
        Dim GridViewTextBoxColumn6 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim TableViewDefinition1 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Me.RadGridView1 = New Telerik.WinControls.UI.RadGridView()
        Me.uxSubmitTinMatching = New Telerik.WinControls.UI.RadButton()
        Me.uxAllRadioButton = New Telerik.WinControls.UI.RadRadioButton()
        Me.uxErrorRadioButton = New Telerik.WinControls.UI.RadRadioButton()
        Me.ServerTextControl1 = New TXTextControl.ServerTextControl()
        CType(Me.RadGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGridView1.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxSubmitTinMatching, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxAllRadioButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxErrorRadioButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RadGridView1
        '
        Me.RadGridView1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadGridView1.Location = New System.Drawing.Point(1, 37)
        '
        'RadGridView1
        '
        Me.RadGridView1.MasterTemplate.AllowAddNewRow = False
        GridViewTextBoxColumn1.FieldName = "titleID"
        GridViewTextBoxColumn1.HeaderText = "File Number"
        GridViewTextBoxColumn1.MaxWidth = 110
        GridViewTextBoxColumn1.MinWidth = 110
        GridViewTextBoxColumn1.Name = "titleID"
        GridViewTextBoxColumn1.Width = 110
        GridViewTextBoxColumn2.FieldName = "payeeSequenceNo"
        GridViewTextBoxColumn2.HeaderText = "Seq"
        GridViewTextBoxColumn2.MaxWidth = 30
        GridViewTextBoxColumn2.MinWidth = 30
        GridViewTextBoxColumn2.Name = "payeeSequenceNo"
        GridViewTextBoxColumn2.Width = 30
        GridViewTextBoxColumn3.FieldName = "Name"
        GridViewTextBoxColumn3.HeaderText = "Name"
        GridViewTextBoxColumn3.Name = "Name"
        GridViewTextBoxColumn3.Width = 200
        GridViewTextBoxColumn4.FieldName = "TIN"
        GridViewTextBoxColumn4.HeaderText = "Tax ID"
        GridViewTextBoxColumn4.MaxWidth = 100
        GridViewTextBoxColumn4.MinWidth = 100
        GridViewTextBoxColumn4.Name = "TIN"
        GridViewTextBoxColumn4.Width = 100
        GridViewTextBoxColumn5.FieldName = "SubmissionStatus"
        GridViewTextBoxColumn5.HeaderText = "Status"
        GridViewTextBoxColumn5.MaxWidth = 120
        GridViewTextBoxColumn5.MinWidth = 120
        GridViewTextBoxColumn5.Name = "SubmissionStatus"
        GridViewTextBoxColumn5.Width = 120
        GridViewTextBoxColumn6.FieldName = "irsCode"
        GridViewTextBoxColumn6.HeaderText = "Code"
        GridViewTextBoxColumn6.Name = "irsCode"
        GridViewTextBoxColumn6.Width = 350
        Me.RadGridView1.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewTextBoxColumn1, GridViewTextBoxColumn2, GridViewTextBoxColumn3, GridViewTextBoxColumn4, GridViewTextBoxColumn5, GridViewTextBoxColumn6})
        Me.RadGridView1.MasterTemplate.EnableGrouping = False
        Me.RadGridView1.MasterTemplate.ShowRowHeaderColumn = False
        Me.RadGridView1.MasterTemplate.ViewDefinition = TableViewDefinition1
        Me.RadGridView1.Name = "RadGridView1"
        Me.RadGridView1.Size = New System.Drawing.Size(927, 467)
        Me.RadGridView1.TabIndex = 1
        '
        'uxSubmitTinMatching
        '
        Me.uxSubmitTinMatching.Location = New System.Drawing.Point(394, 510)
        Me.uxSubmitTinMatching.Name = "uxSubmitTinMatching"
        Me.uxSubmitTinMatching.Size = New System.Drawing.Size(110, 24)
        Me.uxSubmitTinMatching.TabIndex = 2
        Me.uxSubmitTinMatching.Text = "Submit"
        '
        'uxAllRadioButton
        '
        Me.uxAllRadioButton.CheckState = System.Windows.Forms.CheckState.Checked
        Me.uxAllRadioButton.Location = New System.Drawing.Point(12, 13)
        Me.uxAllRadioButton.Name = "uxAllRadioButton"
        Me.uxAllRadioButton.Size = New System.Drawing.Size(33, 18)
        Me.uxAllRadioButton.TabIndex = 3
        Me.uxAllRadioButton.Text = "All"
        Me.uxAllRadioButton.ToggleState = Telerik.WinControls.Enumerations.ToggleState.[On]
        '
        'uxErrorRadioButton
        '
        Me.uxErrorRadioButton.Location = New System.Drawing.Point(68, 12)
        Me.uxErrorRadioButton.Name = "uxErrorRadioButton"
        Me.uxErrorRadioButton.Size = New System.Drawing.Size(49, 18)
        Me.uxErrorRadioButton.TabIndex = 4
        Me.uxErrorRadioButton.TabStop = False
        Me.uxErrorRadioButton.Text = "Errors"
        '
        'ServerTextControl1
        '
        Me.ServerTextControl1.SpellChecker = Nothing
        '
        'TINMatchingResults
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(932, 538)
        Me.Controls.Add(Me.uxErrorRadioButton)
        Me.Controls.Add(Me.uxAllRadioButton)
        Me.Controls.Add(Me.uxSubmitTinMatching)
        Me.Controls.Add(Me.RadGridView1)
        Me.Name = "TINMatchingResults"
        Me.Text = "TINMatchingResults"
        CType(Me.RadGridView1.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxSubmitTinMatching, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxAllRadioButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxErrorRadioButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents RadGridView1 As Telerik.WinControls.UI.RadGridView
    Friend WithEvents uxSubmitTinMatching As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxAllRadioButton As Telerik.WinControls.UI.RadRadioButton
    Friend WithEvents uxErrorRadioButton As Telerik.WinControls.UI.RadRadioButton
    Friend WithEvents ServerTextControl1 As TXTextControl.ServerTextControl
End Class
