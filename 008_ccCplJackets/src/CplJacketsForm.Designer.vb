<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class CplJacketsForm
    Inherits Telerik.WinControls.UI.RadForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    ' Lays out the recent files
    ' drop-down and its search button over the files found, the selected file's details below them,
    ' one page per opened file on the right, and the user and messages in the status strip.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim GridViewTextBoxColumn1 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewCommandColumn1 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim TableViewDefinition1 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.RadSplitContainer1 = New Telerik.WinControls.UI.RadSplitContainer()
        Me.SplitPanel1 = New Telerik.WinControls.UI.SplitPanel()
        Me.uxFilesGridView = New Telerik.WinControls.UI.RadGridView()
        Me.RadGroupBox2 = New Telerik.WinControls.UI.RadGroupBox()
        Me.RadScrollablePanel1 = New Telerik.WinControls.UI.RadScrollablePanel()
        Me.uxFileInfoLabel = New Telerik.WinControls.UI.RadLabel()
        Me.RadPanel1 = New Telerik.WinControls.UI.RadPanel()
        Me.RadDropDownList1 = New Telerik.WinControls.UI.RadDropDownList()
        Me.RadButton1 = New Telerik.WinControls.UI.RadButton()
        Me.SplitPanel2 = New Telerik.WinControls.UI.SplitPanel()
        Me.uxLoadingWaitingBar = New Telerik.WinControls.UI.RadWaitingBar()
        Me.DotsRingWaitingBarIndicatorElement3 = New Telerik.WinControls.UI.DotsRingWaitingBarIndicatorElement()
        Me.uxFilePageView = New Telerik.WinControls.UI.RadPageView()
        Me.RadStatusStrip1 = New Telerik.WinControls.UI.RadStatusStrip()
        Me.uxUserNameLabel = New Telerik.WinControls.UI.RadLabelElement()
        Me.CommandBarSeparator1 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.uxCredentialsButton = New Telerik.WinControls.UI.RadButtonElement()
        Me.CommandBarSeparator2 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.uxMessagesStatusPanel = New Telerik.WinControls.UI.RadLabelElement()
        CType(Me.RadSplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadSplitContainer1.SuspendLayout()
        CType(Me.SplitPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitPanel1.SuspendLayout()
        CType(Me.uxFilesGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxFilesGridView.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGroupBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadGroupBox2.SuspendLayout()
        CType(Me.RadScrollablePanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadScrollablePanel1.PanelContainer.SuspendLayout()
        Me.RadScrollablePanel1.SuspendLayout()
        CType(Me.uxFileInfoLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadPanel1.SuspendLayout()
        CType(Me.RadDropDownList1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadButton1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitPanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitPanel2.SuspendLayout()
        CType(Me.uxLoadingWaitingBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxFilePageView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadStatusStrip1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ImageList1
        '
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'RadSplitContainer1
        '
        Me.RadSplitContainer1.Controls.Add(Me.SplitPanel1)
        Me.RadSplitContainer1.Controls.Add(Me.SplitPanel2)
        Me.RadSplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RadSplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.RadSplitContainer1.Name = "RadSplitContainer1"
        Me.RadSplitContainer1.RootElement.MinSize = New System.Drawing.Size(25, 25)
        Me.RadSplitContainer1.Size = New System.Drawing.Size(1184, 633)
        Me.RadSplitContainer1.TabIndex = 0
        Me.RadSplitContainer1.TabStop = False
        '
        'SplitPanel1
        '
        Me.SplitPanel1.Controls.Add(Me.uxFilesGridView)
        Me.SplitPanel1.Controls.Add(Me.RadGroupBox2)
        Me.SplitPanel1.Controls.Add(Me.RadPanel1)
        Me.SplitPanel1.Location = New System.Drawing.Point(0, 0)
        Me.SplitPanel1.Name = "SplitPanel1"
        Me.SplitPanel1.RootElement.MinSize = New System.Drawing.Size(25, 25)
        Me.SplitPanel1.Size = New System.Drawing.Size(300, 633)
        Me.SplitPanel1.SizeInfo.AutoSizeScale = New System.Drawing.SizeF(-0.2457627!, 0.0!)
        Me.SplitPanel1.TabIndex = 0
        Me.SplitPanel1.TabStop = False
        Me.SplitPanel1.Text = "SplitPanel1"
        '
        'uxFilesGridView
        '
        Me.uxFilesGridView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uxFilesGridView.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxFilesGridView.Location = New System.Drawing.Point(0, 36)
        Me.uxFilesGridView.MasterTemplate.AllowAddNewRow = False
        Me.uxFilesGridView.MasterTemplate.AllowColumnReorder = False
        Me.uxFilesGridView.MasterTemplate.AllowRowResize = False
        Me.uxFilesGridView.MasterTemplate.AutoGenerateColumns = False
        Me.uxFilesGridView.MasterTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        GridViewTextBoxColumn1.EnableExpressionEditor = False
        GridViewTextBoxColumn1.FieldName = "FILENO"
        GridViewTextBoxColumn1.HeaderText = "File Number"
        GridViewTextBoxColumn1.Name = "FILENO"
        GridViewTextBoxColumn1.Width = 220
        GridViewCommandColumn1.AllowResize = False
        GridViewCommandColumn1.DefaultText = "Open"
        GridViewCommandColumn1.EnableExpressionEditor = False
        GridViewCommandColumn1.HeaderText = ""
        GridViewCommandColumn1.Name = "Open"
        GridViewCommandColumn1.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewCommandColumn1.UseDefaultText = True
        GridViewCommandColumn1.Width = 60
        Me.uxFilesGridView.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewTextBoxColumn1, GridViewCommandColumn1})
        Me.uxFilesGridView.MasterTemplate.EnableGrouping = False
        Me.uxFilesGridView.MasterTemplate.ShowRowHeaderColumn = False
        Me.uxFilesGridView.MasterTemplate.ViewDefinition = TableViewDefinition1
        Me.uxFilesGridView.Name = "uxFilesGridView"
        Me.uxFilesGridView.ReadOnly = True
        Me.uxFilesGridView.ShowGroupPanel = False
        Me.uxFilesGridView.Size = New System.Drawing.Size(300, 407)
        Me.uxFilesGridView.TabIndex = 1
        Me.uxFilesGridView.TableElement.RowHeight = 40
        '
        'RadGroupBox2
        '
        Me.RadGroupBox2.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RadGroupBox2.Controls.Add(Me.RadScrollablePanel1)
        Me.RadGroupBox2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.RadGroupBox2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadGroupBox2.HeaderText = "File Information"
        Me.RadGroupBox2.Location = New System.Drawing.Point(0, 443)
        Me.RadGroupBox2.Name = "RadGroupBox2"
        Me.RadGroupBox2.Padding = New System.Windows.Forms.Padding(2, 23, 2, 2)
        Me.RadGroupBox2.Size = New System.Drawing.Size(300, 190)
        Me.RadGroupBox2.TabIndex = 2
        Me.RadGroupBox2.Text = "File Information"
        '
        'RadScrollablePanel1
        '
        Me.RadScrollablePanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RadScrollablePanel1.Location = New System.Drawing.Point(2, 23)
        Me.RadScrollablePanel1.Name = "RadScrollablePanel1"
        Me.RadScrollablePanel1.PanelContainer.Controls.Add(Me.uxFileInfoLabel)
        Me.RadScrollablePanel1.Size = New System.Drawing.Size(296, 165)
        Me.RadScrollablePanel1.TabIndex = 0
        '
        'uxFileInfoLabel
        '
        Me.uxFileInfoLabel.AutoSize = False
        Me.uxFileInfoLabel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uxFileInfoLabel.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxFileInfoLabel.Location = New System.Drawing.Point(0, 0)
        Me.uxFileInfoLabel.Name = "uxFileInfoLabel"
        Me.uxFileInfoLabel.Size = New System.Drawing.Size(294, 163)
        Me.uxFileInfoLabel.TabIndex = 0
        Me.uxFileInfoLabel.Text = ""
        Me.uxFileInfoLabel.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        '
        'RadPanel1
        '
        Me.RadPanel1.Controls.Add(Me.RadDropDownList1)
        Me.RadPanel1.Controls.Add(Me.RadButton1)
        Me.RadPanel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.RadPanel1.Location = New System.Drawing.Point(0, 0)
        Me.RadPanel1.Name = "RadPanel1"
        Me.RadPanel1.Padding = New System.Windows.Forms.Padding(4)
        Me.RadPanel1.Size = New System.Drawing.Size(300, 36)
        Me.RadPanel1.TabIndex = 0
        '
        'RadDropDownList1
        '
        Me.RadDropDownList1.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.RadDropDownList1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RadDropDownList1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadDropDownList1.Location = New System.Drawing.Point(4, 4)
        Me.RadDropDownList1.Name = "RadDropDownList1"
        Me.RadDropDownList1.Size = New System.Drawing.Size(222, 24)
        Me.RadDropDownList1.TabIndex = 0
        '
        'RadButton1
        '
        Me.RadButton1.Dock = System.Windows.Forms.DockStyle.Right
        Me.RadButton1.Location = New System.Drawing.Point(226, 4)
        Me.RadButton1.Name = "RadButton1"
        Me.RadButton1.Size = New System.Drawing.Size(70, 28)
        Me.RadButton1.TabIndex = 1
        Me.RadButton1.Text = "Search"
        '
        'SplitPanel2
        '
        Me.SplitPanel2.Controls.Add(Me.uxLoadingWaitingBar)
        Me.SplitPanel2.Controls.Add(Me.uxFilePageView)
        Me.SplitPanel2.Location = New System.Drawing.Point(304, 0)
        Me.SplitPanel2.Name = "SplitPanel2"
        Me.SplitPanel2.RootElement.MinSize = New System.Drawing.Size(25, 25)
        Me.SplitPanel2.Size = New System.Drawing.Size(880, 633)
        Me.SplitPanel2.SizeInfo.AutoSizeScale = New System.Drawing.SizeF(0.2457627!, 0.0!)
        Me.SplitPanel2.TabIndex = 1
        Me.SplitPanel2.TabStop = False
        Me.SplitPanel2.Text = "SplitPanel2"
        '
        'uxLoadingWaitingBar
        '
        Me.uxLoadingWaitingBar.BackColor = System.Drawing.Color.White
        Me.uxLoadingWaitingBar.Location = New System.Drawing.Point(410, 283)
        Me.uxLoadingWaitingBar.Name = "uxLoadingWaitingBar"
        Me.uxLoadingWaitingBar.Size = New System.Drawing.Size(59, 67)
        Me.uxLoadingWaitingBar.TabIndex = 1
        Me.uxLoadingWaitingBar.Visible = False
        Me.uxLoadingWaitingBar.WaitingIndicators.Add(Me.DotsRingWaitingBarIndicatorElement3)
        Me.uxLoadingWaitingBar.WaitingIndicatorSize = New System.Drawing.Size(58, 18)
        Me.uxLoadingWaitingBar.WaitingSpeed = 50
        Me.uxLoadingWaitingBar.WaitingStyle = Telerik.WinControls.Enumerations.WaitingBarStyles.Custom
        '
        'DotsRingWaitingBarIndicatorElement3
        '
        Me.DotsRingWaitingBarIndicatorElement3.Name = "DotsRingWaitingBarIndicatorElement3"
        '
        'uxFilePageView
        '
        Me.uxFilePageView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uxFilePageView.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxFilePageView.Location = New System.Drawing.Point(0, 0)
        Me.uxFilePageView.Name = "uxFilePageView"
        Me.uxFilePageView.Size = New System.Drawing.Size(880, 633)
        Me.uxFilePageView.TabIndex = 0
        '
        'RadStatusStrip1
        '
        Me.RadStatusStrip1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadStatusStrip1.Items.AddRange(New Telerik.WinControls.RadItem() {Me.uxUserNameLabel, Me.CommandBarSeparator1, Me.uxCredentialsButton, Me.CommandBarSeparator2, Me.uxMessagesStatusPanel})
        Me.RadStatusStrip1.Location = New System.Drawing.Point(0, 633)
        Me.RadStatusStrip1.Name = "RadStatusStrip1"
        Me.RadStatusStrip1.Size = New System.Drawing.Size(1184, 28)
        Me.RadStatusStrip1.SizingGrip = False
        Me.RadStatusStrip1.TabIndex = 1
        '
        'uxUserNameLabel
        '
        Me.uxUserNameLabel.Name = "uxUserNameLabel"
        Me.RadStatusStrip1.SetSpring(Me.uxUserNameLabel, False)
        Me.uxUserNameLabel.Text = "User:"
        '
        'CommandBarSeparator1
        '
        Me.CommandBarSeparator1.Name = "CommandBarSeparator1"
        Me.RadStatusStrip1.SetSpring(Me.CommandBarSeparator1, False)
        Me.CommandBarSeparator1.VisibleInOverflowMenu = False
        '
        'uxCredentialsButton
        '
        Me.uxCredentialsButton.Name = "uxCredentialsButton"
        Me.RadStatusStrip1.SetSpring(Me.uxCredentialsButton, False)
        Me.uxCredentialsButton.Text = "Credentials"
        '
        'CommandBarSeparator2
        '
        Me.CommandBarSeparator2.Name = "CommandBarSeparator2"
        Me.RadStatusStrip1.SetSpring(Me.CommandBarSeparator2, False)
        Me.CommandBarSeparator2.VisibleInOverflowMenu = False
        '
        'uxMessagesStatusPanel
        '
        Me.uxMessagesStatusPanel.Name = "uxMessagesStatusPanel"
        Me.RadStatusStrip1.SetSpring(Me.uxMessagesStatusPanel, True)
        Me.uxMessagesStatusPanel.Text = ""
        '
        'CplJacketsForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1184, 661)
        Me.Controls.Add(Me.RadSplitContainer1)
        Me.Controls.Add(Me.RadStatusStrip1)
        Me.Name = "CplJacketsForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Services Gateway - CPL & Jackets"
        CType(Me.RadSplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadSplitContainer1.ResumeLayout(False)
        CType(Me.SplitPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitPanel1.ResumeLayout(False)
        CType(Me.uxFilesGridView.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxFilesGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGroupBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadGroupBox2.ResumeLayout(False)
        CType(Me.uxFileInfoLabel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadScrollablePanel1.PanelContainer.ResumeLayout(False)
        CType(Me.RadScrollablePanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadScrollablePanel1.ResumeLayout(False)
        CType(Me.RadDropDownList1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadButton1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadPanel1.ResumeLayout(False)
        CType(Me.uxLoadingWaitingBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxFilePageView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitPanel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitPanel2.ResumeLayout(False)
        CType(Me.RadStatusStrip1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents uxLoadingWaitingBar As Telerik.WinControls.UI.RadWaitingBar
    Friend WithEvents DotsRingWaitingBarIndicatorElement3 As Telerik.WinControls.UI.DotsRingWaitingBarIndicatorElement
    Friend WithEvents RadGroupBox2 As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents RadScrollablePanel1 As Telerik.WinControls.UI.RadScrollablePanel
    Friend WithEvents uxFileInfoLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadPanel1 As Telerik.WinControls.UI.RadPanel
    Friend WithEvents RadDropDownList1 As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents RadButton1 As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxFilePageView As Telerik.WinControls.UI.RadPageView
    Friend WithEvents RadSplitContainer1 As Telerik.WinControls.UI.RadSplitContainer
    Friend WithEvents SplitPanel1 As Telerik.WinControls.UI.SplitPanel
    Friend WithEvents SplitPanel2 As Telerik.WinControls.UI.SplitPanel
    Friend WithEvents RadStatusStrip1 As Telerik.WinControls.UI.RadStatusStrip
    Friend WithEvents uxUserNameLabel As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents CommandBarSeparator1 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents uxCredentialsButton As Telerik.WinControls.UI.RadButtonElement
    Friend WithEvents CommandBarSeparator2 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents uxMessagesStatusPanel As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents uxFilesGridView As Telerik.WinControls.UI.RadGridView
    Friend WithEvents ImageList1 As ImageList
End Class
