<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AddressBookSelector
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
        Dim TableViewDefinition1 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Me.RadSplitContainer1 = New Telerik.WinControls.UI.RadSplitContainer()
        Me.SplitPanel1 = New Telerik.WinControls.UI.SplitPanel()
        Me.CardGroupsListBox = New Telerik.WinControls.UI.RadListControl()
        Me.SplitPanel2 = New Telerik.WinControls.UI.SplitPanel()
        Me.CardsGrid = New Telerik.WinControls.UI.RadGridView()
        Me.RadPanel1 = New Telerik.WinControls.UI.RadPanel()
        Me.CancelOutButton = New Telerik.WinControls.UI.RadButton()
        Me.SaveButton = New Telerik.WinControls.UI.RadButton()
        Me.RadLabel2 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel1 = New Telerik.WinControls.UI.RadLabel()
        Me.TextBox1 = New Telerik.WinControls.UI.RadTextBox()
        Me.uxIncludeInactivesCheckBox = New Telerik.WinControls.UI.RadCheckBox()
        CType(Me.RadSplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadSplitContainer1.SuspendLayout()
        CType(Me.SplitPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitPanel1.SuspendLayout()
        CType(Me.CardGroupsListBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitPanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitPanel2.SuspendLayout()
        CType(Me.CardsGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CardsGrid.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadPanel1.SuspendLayout()
        CType(Me.CancelOutButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SaveButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxIncludeInactivesCheckBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RadSplitContainer1
        '
        Me.RadSplitContainer1.Controls.Add(Me.SplitPanel1)
        Me.RadSplitContainer1.Controls.Add(Me.SplitPanel2)
        Me.RadSplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RadSplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.RadSplitContainer1.Name = "RadSplitContainer1"
        '
        '
        '
        Me.RadSplitContainer1.RootElement.MinSize = New System.Drawing.Size(0, 0)
        Me.RadSplitContainer1.Size = New System.Drawing.Size(843, 376)
        Me.RadSplitContainer1.SplitterWidth = 8
        Me.RadSplitContainer1.TabIndex = 0
        Me.RadSplitContainer1.TabStop = False
        Me.RadSplitContainer1.ThemeName = "Fluent"
        '
        'SplitPanel1
        '
        Me.SplitPanel1.Controls.Add(Me.CardGroupsListBox)
        Me.SplitPanel1.Location = New System.Drawing.Point(0, 0)
        Me.SplitPanel1.Name = "SplitPanel1"
        '
        '
        '
        Me.SplitPanel1.RootElement.MinSize = New System.Drawing.Size(0, 0)
        Me.SplitPanel1.Size = New System.Drawing.Size(222, 376)
        Me.SplitPanel1.SizeInfo.AutoSizeScale = New System.Drawing.SizeF(-0.2338843!, 0.0!)
        Me.SplitPanel1.SizeInfo.SplitterCorrection = New System.Drawing.Size(-141, 0)
        Me.SplitPanel1.TabIndex = 0
        Me.SplitPanel1.TabStop = False
        Me.SplitPanel1.Text = "SplitPanel1"
        Me.SplitPanel1.ThemeName = "Fluent"
        '
        'CardGroupsListBox
        '
        Me.CardGroupsListBox.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CardGroupsListBox.ItemHeight = 24
        Me.CardGroupsListBox.Location = New System.Drawing.Point(0, 0)
        Me.CardGroupsListBox.Name = "CardGroupsListBox"
        Me.CardGroupsListBox.Size = New System.Drawing.Size(120, 95)
        Me.CardGroupsListBox.TabIndex = 0
        Me.CardGroupsListBox.ThemeName = "Fluent"
        '
        'SplitPanel2
        '
        Me.SplitPanel2.Controls.Add(Me.CardsGrid)
        Me.SplitPanel2.Location = New System.Drawing.Point(230, 0)
        Me.SplitPanel2.Name = "SplitPanel2"
        '
        '
        '
        Me.SplitPanel2.RootElement.MinSize = New System.Drawing.Size(0, 0)
        Me.SplitPanel2.Size = New System.Drawing.Size(613, 376)
        Me.SplitPanel2.SizeInfo.AutoSizeScale = New System.Drawing.SizeF(0.2338843!, 0.0!)
        Me.SplitPanel2.SizeInfo.SplitterCorrection = New System.Drawing.Size(141, 0)
        Me.SplitPanel2.TabIndex = 1
        Me.SplitPanel2.TabStop = False
        Me.SplitPanel2.Text = "SplitPanel2"
        Me.SplitPanel2.ThemeName = "Fluent"
        '
        'CardsGrid
        '
        Me.CardsGrid.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CardsGrid.Location = New System.Drawing.Point(0, 0)
        '
        'CardsGrid
        '
        Me.CardsGrid.MasterTemplate.AllowAddNewRow = False
        Me.CardsGrid.MasterTemplate.ViewDefinition = TableViewDefinition1
        Me.CardsGrid.Name = "CardsGrid"
        Me.CardsGrid.ReadOnly = True
        Me.CardsGrid.Size = New System.Drawing.Size(240, 150)
        Me.CardsGrid.TabIndex = 0
        Me.CardsGrid.ThemeName = "Fluent"
        '
        'RadPanel1
        '
        Me.RadPanel1.Controls.Add(Me.uxIncludeInactivesCheckBox)
        Me.RadPanel1.Controls.Add(Me.TextBox1)
        Me.RadPanel1.Controls.Add(Me.CancelOutButton)
        Me.RadPanel1.Controls.Add(Me.SaveButton)
        Me.RadPanel1.Controls.Add(Me.RadLabel2)
        Me.RadPanel1.Controls.Add(Me.RadLabel1)
        Me.RadPanel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.RadPanel1.Location = New System.Drawing.Point(0, 376)
        Me.RadPanel1.Name = "RadPanel1"
        Me.RadPanel1.Size = New System.Drawing.Size(843, 74)
        Me.RadPanel1.TabIndex = 1
        '
        'CancelOutButton
        '
        Me.CancelOutButton.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CancelOutButton.Location = New System.Drawing.Point(608, 8)
        Me.CancelOutButton.Name = "CancelOutButton"
        Me.CancelOutButton.Size = New System.Drawing.Size(113, 34)
        Me.CancelOutButton.TabIndex = 22
        Me.CancelOutButton.Text = "Cancel"
        Me.CancelOutButton.ThemeName = "Fluent"
        '
        'SaveButton
        '
        Me.SaveButton.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SaveButton.Location = New System.Drawing.Point(727, 8)
        Me.SaveButton.Name = "SaveButton"
        Me.SaveButton.Size = New System.Drawing.Size(113, 34)
        Me.SaveButton.TabIndex = 21
        Me.SaveButton.Text = "Save"
        Me.SaveButton.ThemeName = "Fluent"
        '
        'RadLabel2
        '
        Me.RadLabel2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel2.Location = New System.Drawing.Point(218, 8)
        Me.RadLabel2.Name = "RadLabel2"
        Me.RadLabel2.Size = New System.Drawing.Size(83, 21)
        Me.RadLabel2.TabIndex = 3
        Me.RadLabel2.Text = "Quick Name:"
        Me.RadLabel2.ThemeName = "Fluent"
        '
        'RadLabel1
        '
        Me.RadLabel1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel1.Location = New System.Drawing.Point(429, 6)
        Me.RadLabel1.Name = "RadLabel1"
        Me.RadLabel1.Size = New System.Drawing.Size(68, 21)
        Me.RadLabel1.TabIndex = 2
        Me.RadLabel1.Text = "RadLabel1"
        Me.RadLabel1.ThemeName = "Fluent"
        '
        'TextBox1
        '
        Me.TextBox1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(304, 6)
        Me.TextBox1.Margin = New System.Windows.Forms.Padding(0)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.Size = New System.Drawing.Size(122, 27)
        Me.TextBox1.TabIndex = 23
        Me.TextBox1.ThemeName = "Fluent"
        CType(Me.TextBox1.GetChildAt(0), Telerik.WinControls.UI.RadTextBoxElement).Text = ""
        CType(Me.TextBox1.GetChildAt(0).GetChildAt(0), Telerik.WinControls.UI.RadTextBoxItem).ForeColor = System.Drawing.Color.Black
        CType(Me.TextBox1.GetChildAt(0).GetChildAt(0), Telerik.WinControls.UI.RadTextBoxItem).Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        '
        'uxIncludeInactivesCheckBox
        '
        Me.uxIncludeInactivesCheckBox.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxIncludeInactivesCheckBox.Location = New System.Drawing.Point(3, 10)
        Me.uxIncludeInactivesCheckBox.Name = "uxIncludeInactivesCheckBox"
        Me.uxIncludeInactivesCheckBox.Size = New System.Drawing.Size(122, 19)
        Me.uxIncludeInactivesCheckBox.TabIndex = 1
        Me.uxIncludeInactivesCheckBox.Text = "Include Inactives"
        Me.uxIncludeInactivesCheckBox.ThemeName = "Fluent"
        '
        'AddressBookSelector
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(843, 450)
        Me.Controls.Add(Me.RadSplitContainer1)
        Me.Controls.Add(Me.RadPanel1)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "AddressBookSelector"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "AddressBookSelector"
        Me.ThemeName = "Fluent"
        CType(Me.RadSplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadSplitContainer1.ResumeLayout(False)
        CType(Me.SplitPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitPanel1.ResumeLayout(False)
        CType(Me.CardGroupsListBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitPanel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitPanel2.ResumeLayout(False)
        CType(Me.CardsGrid.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CardsGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadPanel1.ResumeLayout(False)
        Me.RadPanel1.PerformLayout()
        CType(Me.CancelOutButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SaveButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxIncludeInactivesCheckBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents RadSplitContainer1 As Telerik.WinControls.UI.RadSplitContainer
    Friend WithEvents SplitPanel1 As Telerik.WinControls.UI.SplitPanel
    Friend WithEvents SplitPanel2 As Telerik.WinControls.UI.SplitPanel
    Friend WithEvents RadPanel1 As Telerik.WinControls.UI.RadPanel
    Friend WithEvents CardsGrid As Telerik.WinControls.UI.RadGridView
    Friend WithEvents CardGroupsListBox As Telerik.WinControls.UI.RadListControl
    Friend WithEvents RadLabel1 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel2 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents CancelOutButton As Telerik.WinControls.UI.RadButton
    Friend WithEvents SaveButton As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxIncludeInactivesCheckBox As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents TextBox1 As Telerik.WinControls.UI.RadTextBox
End Class
