<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UserList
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
        Dim GridViewTextBoxColumn1 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn2 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn3 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewCommandColumn1 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim TableViewDefinition1 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(UserList))
        Me.uxGroups = New Telerik.WinControls.UI.RadListControl()
        Me.uxCompanies = New Telerik.WinControls.UI.RadGridView()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        CType(Me.uxGroups, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxCompanies, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxCompanies.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'uxGroups
        '
        Me.uxGroups.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxGroups.Location = New System.Drawing.Point(0, 0)
        Me.uxGroups.Name = "uxGroups"
        Me.uxGroups.Size = New System.Drawing.Size(200, 422)
        Me.uxGroups.TabIndex = 0
        '
        'uxCompanies
        '
        Me.uxCompanies.AutoSizeRows = True
        Me.uxCompanies.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxCompanies.Location = New System.Drawing.Point(206, 0)
        '
        'uxCompanies
        '
        Me.uxCompanies.MasterTemplate.AllowAddNewRow = False
        Me.uxCompanies.MasterTemplate.AllowEditRow = False
        Me.uxCompanies.MasterTemplate.AutoGenerateColumns = False
        GridViewTextBoxColumn1.FieldName = "CARDNAME"
        GridViewTextBoxColumn1.HeaderText = "Name"
        GridViewTextBoxColumn1.MinWidth = 100
        GridViewTextBoxColumn1.Name = "CARDNAME"
        GridViewTextBoxColumn1.Width = 150
        GridViewTextBoxColumn2.HeaderText = "Address"
        GridViewTextBoxColumn2.MinWidth = 100
        GridViewTextBoxColumn2.Name = "ADDRESS"
        GridViewTextBoxColumn2.Width = 150
        GridViewTextBoxColumn3.FieldName = "MCARDCODE"
        GridViewTextBoxColumn3.HeaderText = "Code"
        GridViewTextBoxColumn3.MinWidth = 175
        GridViewTextBoxColumn3.Name = "CARDCODE"
        GridViewTextBoxColumn3.Width = 175
        GridViewCommandColumn1.HeaderText = ""
        GridViewCommandColumn1.Image = Global.welteTix.My.Resources.Resources.Users
        GridViewCommandColumn1.Name = "Users"
        GridViewCommandColumn1.StretchVertically = False
        GridViewCommandColumn1.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewCommandColumn1.Width = 40
        Me.uxCompanies.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewTextBoxColumn1, GridViewTextBoxColumn2, GridViewTextBoxColumn3, GridViewCommandColumn1})
        Me.uxCompanies.MasterTemplate.ShowRowHeaderColumn = False
        Me.uxCompanies.MasterTemplate.ViewDefinition = TableViewDefinition1
        Me.uxCompanies.Name = "uxCompanies"
        Me.uxCompanies.ReadOnly = True
        Me.uxCompanies.ShowGroupPanel = False
        Me.uxCompanies.Size = New System.Drawing.Size(820, 422)
        Me.uxCompanies.TabIndex = 1
        Me.uxCompanies.Text = "RadGridView1"
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "WhiteCheckmark.gif")
        '
        'UserList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1029, 426)
        Me.Controls.Add(Me.uxCompanies)
        Me.Controls.Add(Me.uxGroups)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "UserList"
        Me.RootElement.ApplyShapeToControl = True
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "User List"
        CType(Me.uxGroups, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxCompanies.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxCompanies, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents uxGroups As Telerik.WinControls.UI.RadListControl
    Friend WithEvents uxCompanies As Telerik.WinControls.UI.RadGridView
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
End Class
