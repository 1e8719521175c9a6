<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SytatoQuestions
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
        Dim GridViewComboBoxColumn1 As Telerik.WinControls.UI.GridViewComboBoxColumn = New Telerik.WinControls.UI.GridViewComboBoxColumn()
        Dim TableViewDefinition7 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Me.RadLabel6 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel7 = New Telerik.WinControls.UI.RadLabel()
        Me.btnCancelEndo = New Telerik.WinControls.UI.RadButton()
        Me.btnReplaceEndo = New Telerik.WinControls.UI.RadButton()
        Me.uxEndoReplacement = New Telerik.WinControls.UI.RadGridView()
        CType(Me.RadLabel6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadLabel7.SuspendLayout()
        CType(Me.btnCancelEndo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnReplaceEndo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxEndoReplacement, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxEndoReplacement.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RadLabel6
        '
        Me.RadLabel6.AutoSize = False
        Me.RadLabel6.Dock = System.Windows.Forms.DockStyle.Top
        Me.RadLabel6.Font = New System.Drawing.Font("Segoe UI", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel6.Location = New System.Drawing.Point(0, 0)
        Me.RadLabel6.Name = "RadLabel6"
        Me.RadLabel6.Size = New System.Drawing.Size(646, 22)
        Me.RadLabel6.TabIndex = 34
        Me.RadLabel6.Text = "Please review and submit a response to issue Jacket / Endorsement."
        '
        'RadLabel7
        '
        Me.RadLabel7.AutoSize = False
        Me.RadLabel7.Controls.Add(Me.btnCancelEndo)
        Me.RadLabel7.Controls.Add(Me.btnReplaceEndo)
        Me.RadLabel7.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.RadLabel7.Font = New System.Drawing.Font("Segoe UI", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel7.Location = New System.Drawing.Point(0, 373)
        Me.RadLabel7.Name = "RadLabel7"
        Me.RadLabel7.Size = New System.Drawing.Size(646, 43)
        Me.RadLabel7.TabIndex = 35
        '
        'btnCancelEndo
        '
        Me.btnCancelEndo.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancelEndo.Location = New System.Drawing.Point(432, 3)
        Me.btnCancelEndo.Name = "btnCancelEndo"
        Me.btnCancelEndo.Size = New System.Drawing.Size(101, 36)
        Me.btnCancelEndo.TabIndex = 50
        Me.btnCancelEndo.Text = "Cancel"
        '
        'btnReplaceEndo
        '
        Me.btnReplaceEndo.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnReplaceEndo.Location = New System.Drawing.Point(536, 3)
        Me.btnReplaceEndo.Name = "btnReplaceEndo"
        Me.btnReplaceEndo.Size = New System.Drawing.Size(101, 36)
        Me.btnReplaceEndo.TabIndex = 49
        Me.btnReplaceEndo.Text = "Submit"
        '
        'uxEndoReplacement
        '
        Me.uxEndoReplacement.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uxEndoReplacement.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxEndoReplacement.Location = New System.Drawing.Point(0, 22)
        '
        'uxEndoReplacement
        '
        Me.uxEndoReplacement.MasterTemplate.AllowAddNewRow = False
        Me.uxEndoReplacement.MasterTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        GridViewTextBoxColumn1.FieldName = "questionText"
        GridViewTextBoxColumn1.HeaderText = "Question"
        GridViewTextBoxColumn1.MinWidth = 200
        GridViewTextBoxColumn1.Name = "questionText"
        GridViewTextBoxColumn1.ReadOnly = True
        GridViewTextBoxColumn1.Width = 289
        GridViewComboBoxColumn1.FieldName = "answer"
        GridViewComboBoxColumn1.HeaderText = "Answer"
        GridViewComboBoxColumn1.Name = "SytatoVal"
        GridViewComboBoxColumn1.Width = 357
        Me.uxEndoReplacement.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewTextBoxColumn1, GridViewComboBoxColumn1})
        Me.uxEndoReplacement.MasterTemplate.EnableGrouping = False
        Me.uxEndoReplacement.MasterTemplate.ShowRowHeaderColumn = False
        Me.uxEndoReplacement.MasterTemplate.ViewDefinition = TableViewDefinition7
        Me.uxEndoReplacement.Name = "uxEndoReplacement"
        Me.uxEndoReplacement.Size = New System.Drawing.Size(646, 351)
        Me.uxEndoReplacement.TabIndex = 46
        '
        'SytatoQuestions
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(646, 416)
        Me.Controls.Add(Me.uxEndoReplacement)
        Me.Controls.Add(Me.RadLabel7)
        Me.Controls.Add(Me.RadLabel6)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "SytatoQuestions"
        Me.RootElement.ApplyShapeToControl = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Questionnaire / Endorsement Transaction Codes"
        CType(Me.RadLabel6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadLabel7.ResumeLayout(False)
        CType(Me.btnCancelEndo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnReplaceEndo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxEndoReplacement.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxEndoReplacement, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents RadLabel6 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel7 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents btnCancelEndo As Telerik.WinControls.UI.RadButton
    Friend WithEvents btnReplaceEndo As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxEndoReplacement As Telerik.WinControls.UI.RadGridView
End Class
