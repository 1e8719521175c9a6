<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MainForm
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
    Me.RadGroupBox1 = New Telerik.WinControls.UI.RadGroupBox()
    Me.uxStandardEndsListView = New Telerik.WinControls.UI.RadListView()
    Me.uxStandardBrowse = New Telerik.WinControls.UI.RadButton()
    Me.RadPanel1 = New Telerik.WinControls.UI.RadPanel()
    Me.uxStandardPath = New Telerik.WinControls.UI.RadLabel()
    Me.RadLabel3 = New Telerik.WinControls.UI.RadLabel()
    Me.uxStandardAreas = New Telerik.WinControls.UI.RadDropDownList()
    Me.RadLabel2 = New Telerik.WinControls.UI.RadLabel()
    Me.uxStandardStates = New Telerik.WinControls.UI.RadDropDownList()
    Me.RadLabel1 = New Telerik.WinControls.UI.RadLabel()
    Me.uxStandardCodes = New Telerik.WinControls.UI.RadDropDownList()
    Me.RadGroupBox2 = New Telerik.WinControls.UI.RadGroupBox()
    Me.uxClientEndsListView = New Telerik.WinControls.UI.RadListView()
    Me.uxClientBrowse = New Telerik.WinControls.UI.RadButton()
    Me.RadPanel2 = New Telerik.WinControls.UI.RadPanel()
    Me.uxClientPath = New Telerik.WinControls.UI.RadLabel()
    Me.RadLabel4 = New Telerik.WinControls.UI.RadLabel()
    Me.uxClientAreas = New Telerik.WinControls.UI.RadDropDownList()
    Me.RadLabel5 = New Telerik.WinControls.UI.RadLabel()
    Me.uxClientStates = New Telerik.WinControls.UI.RadDropDownList()
    Me.RadLabel6 = New Telerik.WinControls.UI.RadLabel()
    Me.uxClientCodes = New Telerik.WinControls.UI.RadDropDownList()
    Me.uxStart = New Telerik.WinControls.UI.RadButton()
    CType(Me.RadGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.RadGroupBox1.SuspendLayout()
    CType(Me.uxStandardEndsListView, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.uxStandardBrowse, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.RadPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.RadPanel1.SuspendLayout()
    CType(Me.uxStandardPath, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.uxStandardAreas, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.uxStandardStates, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.uxStandardCodes, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.RadGroupBox2, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.RadGroupBox2.SuspendLayout()
    CType(Me.uxClientEndsListView, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.uxClientBrowse, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.RadPanel2, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.RadPanel2.SuspendLayout()
    CType(Me.uxClientPath, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.uxClientAreas, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.RadLabel5, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.uxClientStates, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.RadLabel6, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.uxClientCodes, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.uxStart, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'RadGroupBox1
    '
    Me.RadGroupBox1.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
    Me.RadGroupBox1.Controls.Add(Me.uxStandardEndsListView)
    Me.RadGroupBox1.Controls.Add(Me.uxStandardBrowse)
    Me.RadGroupBox1.Controls.Add(Me.RadPanel1)
    Me.RadGroupBox1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.RadGroupBox1.HeaderText = "Standard Endorsements"
    Me.RadGroupBox1.Location = New System.Drawing.Point(12, 12)
    Me.RadGroupBox1.Name = "RadGroupBox1"
    Me.RadGroupBox1.Size = New System.Drawing.Size(225, 591)
    Me.RadGroupBox1.TabIndex = 0
    Me.RadGroupBox1.Text = "Standard Endorsements"
    '
    'uxStandardEndsListView
    '
    Me.uxStandardEndsListView.Dock = System.Windows.Forms.DockStyle.Fill
    Me.uxStandardEndsListView.Location = New System.Drawing.Point(2, 155)
    Me.uxStandardEndsListView.Name = "uxStandardEndsListView"
    Me.uxStandardEndsListView.Size = New System.Drawing.Size(221, 434)
    Me.uxStandardEndsListView.TabIndex = 6
    '
    'uxStandardBrowse
    '
    Me.uxStandardBrowse.AutoSize = True
    Me.uxStandardBrowse.Font = New System.Drawing.Font("Segoe UI", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.uxStandardBrowse.Location = New System.Drawing.Point(188, 2)
    Me.uxStandardBrowse.Name = "uxStandardBrowse"
    Me.uxStandardBrowse.Size = New System.Drawing.Size(35, 15)
    Me.uxStandardBrowse.TabIndex = 0
    Me.uxStandardBrowse.Text = "Browse"
    '
    'RadPanel1
    '
    Me.RadPanel1.Controls.Add(Me.uxStandardPath)
    Me.RadPanel1.Controls.Add(Me.RadLabel3)
    Me.RadPanel1.Controls.Add(Me.uxStandardAreas)
    Me.RadPanel1.Controls.Add(Me.RadLabel2)
    Me.RadPanel1.Controls.Add(Me.uxStandardStates)
    Me.RadPanel1.Controls.Add(Me.RadLabel1)
    Me.RadPanel1.Controls.Add(Me.uxStandardCodes)
    Me.RadPanel1.Dock = System.Windows.Forms.DockStyle.Top
    Me.RadPanel1.Location = New System.Drawing.Point(2, 18)
    Me.RadPanel1.Name = "RadPanel1"
    Me.RadPanel1.Size = New System.Drawing.Size(221, 137)
    Me.RadPanel1.TabIndex = 2
    '
    'uxStandardPath
    '
    Me.uxStandardPath.AutoSize = False
    Me.uxStandardPath.BorderVisible = True
    Me.uxStandardPath.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.uxStandardPath.Location = New System.Drawing.Point(3, 3)
    Me.uxStandardPath.Name = "uxStandardPath"
    Me.uxStandardPath.Size = New System.Drawing.Size(215, 62)
    Me.uxStandardPath.TabIndex = 6
    Me.uxStandardPath.TextAlignment = System.Drawing.ContentAlignment.TopLeft
    '
    'RadLabel3
    '
    Me.RadLabel3.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.RadLabel3.Location = New System.Drawing.Point(13, 111)
    Me.RadLabel3.Name = "RadLabel3"
    Me.RadLabel3.Size = New System.Drawing.Size(34, 19)
    Me.RadLabel3.TabIndex = 5
    Me.RadLabel3.Text = "Area:"
    '
    'uxStandardAreas
    '
    Me.uxStandardAreas.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
    Me.uxStandardAreas.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.uxStandardAreas.Location = New System.Drawing.Point(49, 111)
    Me.uxStandardAreas.Name = "uxStandardAreas"
    Me.uxStandardAreas.Size = New System.Drawing.Size(165, 21)
    Me.uxStandardAreas.TabIndex = 4
    '
    'RadLabel2
    '
    Me.RadLabel2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.RadLabel2.Location = New System.Drawing.Point(11, 90)
    Me.RadLabel2.Name = "RadLabel2"
    Me.RadLabel2.Size = New System.Drawing.Size(37, 19)
    Me.RadLabel2.TabIndex = 3
    Me.RadLabel2.Text = "State:"
    '
    'uxStandardStates
    '
    Me.uxStandardStates.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
    Me.uxStandardStates.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.uxStandardStates.Location = New System.Drawing.Point(49, 90)
    Me.uxStandardStates.Name = "uxStandardStates"
    Me.uxStandardStates.Size = New System.Drawing.Size(165, 21)
    Me.uxStandardStates.TabIndex = 2
    '
    'RadLabel1
    '
    Me.RadLabel1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.RadLabel1.Location = New System.Drawing.Point(10, 69)
    Me.RadLabel1.Name = "RadLabel1"
    Me.RadLabel1.Size = New System.Drawing.Size(38, 19)
    Me.RadLabel1.TabIndex = 1
    Me.RadLabel1.Text = "Code:"
    '
    'uxStandardCodes
    '
    Me.uxStandardCodes.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
    Me.uxStandardCodes.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.uxStandardCodes.Location = New System.Drawing.Point(49, 69)
    Me.uxStandardCodes.Name = "uxStandardCodes"
    Me.uxStandardCodes.Size = New System.Drawing.Size(165, 21)
    Me.uxStandardCodes.TabIndex = 0
    '
    'RadGroupBox2
    '
    Me.RadGroupBox2.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
    Me.RadGroupBox2.Controls.Add(Me.uxClientEndsListView)
    Me.RadGroupBox2.Controls.Add(Me.uxClientBrowse)
    Me.RadGroupBox2.Controls.Add(Me.RadPanel2)
    Me.RadGroupBox2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.RadGroupBox2.HeaderText = "Client Endorsements"
    Me.RadGroupBox2.Location = New System.Drawing.Point(355, 12)
    Me.RadGroupBox2.Name = "RadGroupBox2"
    Me.RadGroupBox2.Size = New System.Drawing.Size(225, 591)
    Me.RadGroupBox2.TabIndex = 1
    Me.RadGroupBox2.Text = "Client Endorsements"
    '
    'uxClientEndsListView
    '
    Me.uxClientEndsListView.Dock = System.Windows.Forms.DockStyle.Fill
    Me.uxClientEndsListView.Location = New System.Drawing.Point(2, 155)
    Me.uxClientEndsListView.Name = "uxClientEndsListView"
    Me.uxClientEndsListView.Size = New System.Drawing.Size(221, 434)
    Me.uxClientEndsListView.TabIndex = 5
    '
    'uxClientBrowse
    '
    Me.uxClientBrowse.AutoSize = True
    Me.uxClientBrowse.Font = New System.Drawing.Font("Segoe UI", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.uxClientBrowse.Location = New System.Drawing.Point(187, 2)
    Me.uxClientBrowse.Name = "uxClientBrowse"
    Me.uxClientBrowse.Size = New System.Drawing.Size(35, 15)
    Me.uxClientBrowse.TabIndex = 4
    Me.uxClientBrowse.Text = "Browse"
    '
    'RadPanel2
    '
    Me.RadPanel2.Controls.Add(Me.uxClientPath)
    Me.RadPanel2.Controls.Add(Me.RadLabel4)
    Me.RadPanel2.Controls.Add(Me.uxClientAreas)
    Me.RadPanel2.Controls.Add(Me.RadLabel5)
    Me.RadPanel2.Controls.Add(Me.uxClientStates)
    Me.RadPanel2.Controls.Add(Me.RadLabel6)
    Me.RadPanel2.Controls.Add(Me.uxClientCodes)
    Me.RadPanel2.Dock = System.Windows.Forms.DockStyle.Top
    Me.RadPanel2.Location = New System.Drawing.Point(2, 18)
    Me.RadPanel2.Name = "RadPanel2"
    Me.RadPanel2.Size = New System.Drawing.Size(221, 137)
    Me.RadPanel2.TabIndex = 3
    '
    'uxClientPath
    '
    Me.uxClientPath.AutoSize = False
    Me.uxClientPath.BorderVisible = True
    Me.uxClientPath.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.uxClientPath.Location = New System.Drawing.Point(3, 3)
    Me.uxClientPath.Name = "uxClientPath"
    Me.uxClientPath.Size = New System.Drawing.Size(215, 62)
    Me.uxClientPath.TabIndex = 7
    Me.uxClientPath.TextAlignment = System.Drawing.ContentAlignment.TopLeft
    '
    'RadLabel4
    '
    Me.RadLabel4.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.RadLabel4.Location = New System.Drawing.Point(13, 111)
    Me.RadLabel4.Name = "RadLabel4"
    Me.RadLabel4.Size = New System.Drawing.Size(34, 19)
    Me.RadLabel4.TabIndex = 5
    Me.RadLabel4.Text = "Area:"
    '
    'uxClientAreas
    '
    Me.uxClientAreas.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
    Me.uxClientAreas.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.uxClientAreas.Location = New System.Drawing.Point(49, 111)
    Me.uxClientAreas.Name = "uxClientAreas"
    Me.uxClientAreas.Size = New System.Drawing.Size(165, 21)
    Me.uxClientAreas.TabIndex = 4
    '
    'RadLabel5
    '
    Me.RadLabel5.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.RadLabel5.Location = New System.Drawing.Point(11, 90)
    Me.RadLabel5.Name = "RadLabel5"
    Me.RadLabel5.Size = New System.Drawing.Size(37, 19)
    Me.RadLabel5.TabIndex = 3
    Me.RadLabel5.Text = "State:"
    '
    'uxClientStates
    '
    Me.uxClientStates.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
    Me.uxClientStates.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.uxClientStates.Location = New System.Drawing.Point(49, 90)
    Me.uxClientStates.Name = "uxClientStates"
    Me.uxClientStates.Size = New System.Drawing.Size(165, 21)
    Me.uxClientStates.TabIndex = 2
    '
    'RadLabel6
    '
    Me.RadLabel6.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.RadLabel6.Location = New System.Drawing.Point(10, 69)
    Me.RadLabel6.Name = "RadLabel6"
    Me.RadLabel6.Size = New System.Drawing.Size(38, 19)
    Me.RadLabel6.TabIndex = 1
    Me.RadLabel6.Text = "Code:"
    '
    'uxClientCodes
    '
    Me.uxClientCodes.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
    Me.uxClientCodes.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.uxClientCodes.Location = New System.Drawing.Point(49, 69)
    Me.uxClientCodes.Name = "uxClientCodes"
    Me.uxClientCodes.Size = New System.Drawing.Size(165, 21)
    Me.uxClientCodes.TabIndex = 0
    '
    'uxStart
    '
    Me.uxStart.Location = New System.Drawing.Point(241, 170)
    Me.uxStart.Name = "uxStart"
    Me.uxStart.Size = New System.Drawing.Size(110, 24)
    Me.uxStart.TabIndex = 2
    Me.uxStart.Text = "Start Merge"
    '
    'MainForm
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ClientSize = New System.Drawing.Size(593, 615)
    Me.Controls.Add(Me.uxStart)
    Me.Controls.Add(Me.RadGroupBox2)
    Me.Controls.Add(Me.RadGroupBox1)
    Me.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
    Me.Name = "MainForm"
    Me.RootElement.ApplyShapeToControl = True
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    Me.Text = "Standardize Endorsements"
    CType(Me.RadGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
    Me.RadGroupBox1.ResumeLayout(False)
    Me.RadGroupBox1.PerformLayout()
    CType(Me.uxStandardEndsListView, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.uxStandardBrowse, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.RadPanel1, System.ComponentModel.ISupportInitialize).EndInit()
    Me.RadPanel1.ResumeLayout(False)
    Me.RadPanel1.PerformLayout()
    CType(Me.uxStandardPath, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.uxStandardAreas, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.uxStandardStates, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.uxStandardCodes, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.RadGroupBox2, System.ComponentModel.ISupportInitialize).EndInit()
    Me.RadGroupBox2.ResumeLayout(False)
    Me.RadGroupBox2.PerformLayout()
    CType(Me.uxClientEndsListView, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.uxClientBrowse, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.RadPanel2, System.ComponentModel.ISupportInitialize).EndInit()
    Me.RadPanel2.ResumeLayout(False)
    Me.RadPanel2.PerformLayout()
    CType(Me.uxClientPath, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.uxClientAreas, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.RadLabel5, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.uxClientStates, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.RadLabel6, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.uxClientCodes, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.uxStart, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)

  End Sub

  Friend WithEvents RadGroupBox1 As Telerik.WinControls.UI.RadGroupBox
  Friend WithEvents RadPanel1 As Telerik.WinControls.UI.RadPanel
  Friend WithEvents RadLabel3 As Telerik.WinControls.UI.RadLabel
  Friend WithEvents uxStandardAreas As Telerik.WinControls.UI.RadDropDownList
  Friend WithEvents RadLabel2 As Telerik.WinControls.UI.RadLabel
  Friend WithEvents uxStandardStates As Telerik.WinControls.UI.RadDropDownList
  Friend WithEvents RadLabel1 As Telerik.WinControls.UI.RadLabel
  Friend WithEvents uxStandardCodes As Telerik.WinControls.UI.RadDropDownList
  Friend WithEvents RadGroupBox2 As Telerik.WinControls.UI.RadGroupBox
  Friend WithEvents RadPanel2 As Telerik.WinControls.UI.RadPanel
  Friend WithEvents RadLabel4 As Telerik.WinControls.UI.RadLabel
  Friend WithEvents uxClientAreas As Telerik.WinControls.UI.RadDropDownList
  Friend WithEvents RadLabel5 As Telerik.WinControls.UI.RadLabel
  Friend WithEvents uxClientStates As Telerik.WinControls.UI.RadDropDownList
  Friend WithEvents RadLabel6 As Telerik.WinControls.UI.RadLabel
  Friend WithEvents uxClientCodes As Telerik.WinControls.UI.RadDropDownList
  Friend WithEvents uxStandardBrowse As Telerik.WinControls.UI.RadButton
  Friend WithEvents uxStandardPath As Telerik.WinControls.UI.RadLabel
  Friend WithEvents uxClientBrowse As Telerik.WinControls.UI.RadButton
  Friend WithEvents uxClientPath As Telerik.WinControls.UI.RadLabel
  Friend WithEvents uxStandardEndsListView As Telerik.WinControls.UI.RadListView
  Friend WithEvents uxClientEndsListView As Telerik.WinControls.UI.RadListView
  Friend WithEvents uxStart As Telerik.WinControls.UI.RadButton
End Class
