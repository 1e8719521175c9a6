<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FindDocuments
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
        Dim TableViewDefinition1 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FindDocuments))
        Me.rgFiles = New Telerik.WinControls.UI.RadGridView()
        Me.RadLabel1 = New Telerik.WinControls.UI.RadLabel()
        Me.uxOrderDate = New Telerik.WinControls.UI.RadDateTimePicker()
        Me.RadLabel2 = New Telerik.WinControls.UI.RadLabel()
        Me.uxDocName = New Telerik.WinControls.UI.RadTextBox()
        Me.btnFind = New Telerik.WinControls.UI.RadButton()
        Me.RadLabel3 = New Telerik.WinControls.UI.RadLabel()
        Me.txtUWCode = New Telerik.WinControls.UI.RadTextBox()
        Me.btnExport = New Telerik.WinControls.UI.RadButton()
        Me.waitingbar = New Telerik.WinControls.UI.RadWaitingBar()
        Me.DotsRingWaitingBarIndicatorElement6 = New Telerik.WinControls.UI.DotsRingWaitingBarIndicatorElement()
        CType(Me.rgFiles, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rgFiles.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxOrderDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxDocName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnFind, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUWCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnExport, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.waitingbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'rgFiles
        '
        Me.rgFiles.GroupExpandAnimationType = Telerik.WinControls.UI.GridExpandAnimationType.Fade
        Me.rgFiles.Location = New System.Drawing.Point(8, 127)
        '
        'rgFiles.MasterTemplate
        '
        Me.rgFiles.MasterTemplate.AllowAddNewRow = False
        Me.rgFiles.MasterTemplate.AllowDeleteRow = False
        Me.rgFiles.MasterTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        GridViewTextBoxColumn1.FieldName = "fileno"
        GridViewTextBoxColumn1.HeaderText = "File Number"
        GridViewTextBoxColumn1.Name = "`"
        GridViewTextBoxColumn1.ReadOnly = True
        GridViewTextBoxColumn1.Width = 129
        GridViewTextBoxColumn2.FieldName = "documentName"
        GridViewTextBoxColumn2.HeaderText = "Document Name"
        GridViewTextBoxColumn2.Name = "DocName"
        GridViewTextBoxColumn2.Width = 631
        Me.rgFiles.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewTextBoxColumn1, GridViewTextBoxColumn2})
        Me.rgFiles.MasterTemplate.EnableFiltering = True
        Me.rgFiles.MasterTemplate.EnableGrouping = False
        Me.rgFiles.MasterTemplate.ShowFilteringRow = False
        Me.rgFiles.MasterTemplate.ShowHeaderCellButtons = True
        Me.rgFiles.MasterTemplate.ViewDefinition = TableViewDefinition1
        Me.rgFiles.Name = "rgFiles"
        Me.rgFiles.ShowGroupPanel = False
        Me.rgFiles.ShowHeaderCellButtons = True
        Me.rgFiles.Size = New System.Drawing.Size(780, 311)
        Me.rgFiles.TabIndex = 9
        '
        'RadLabel1
        '
        Me.RadLabel1.Font = New System.Drawing.Font("Segoe UI", 10.25!)
        Me.RadLabel1.Location = New System.Drawing.Point(65, 13)
        Me.RadLabel1.Name = "RadLabel1"
        Me.RadLabel1.Size = New System.Drawing.Size(75, 22)
        Me.RadLabel1.TabIndex = 0
        Me.RadLabel1.Text = "From Date:"
        '
        'uxOrderDate
        '
        Me.uxOrderDate.Font = New System.Drawing.Font("Segoe UI", 10.25!)
        Me.uxOrderDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.uxOrderDate.Location = New System.Drawing.Point(147, 9)
        Me.uxOrderDate.Name = "uxOrderDate"
        Me.uxOrderDate.Size = New System.Drawing.Size(140, 28)
        Me.uxOrderDate.TabIndex = 1
        Me.uxOrderDate.TabStop = False
        Me.uxOrderDate.Text = "11/17/2020"
        Me.uxOrderDate.Value = New Date(2020, 11, 17, 17, 12, 14, 117)
        '
        'RadLabel2
        '
        Me.RadLabel2.Font = New System.Drawing.Font("Segoe UI", 10.25!)
        Me.RadLabel2.Location = New System.Drawing.Point(65, 51)
        Me.RadLabel2.Name = "RadLabel2"
        Me.RadLabel2.Size = New System.Drawing.Size(172, 22)
        Me.RadLabel2.TabIndex = 2
        Me.RadLabel2.Text = "Document Name contains:"
        '
        'uxDocName
        '
        Me.uxDocName.Font = New System.Drawing.Font("Segoe UI", 10.25!)
        Me.uxDocName.Location = New System.Drawing.Point(244, 48)
        Me.uxDocName.Name = "uxDocName"
        Me.uxDocName.Size = New System.Drawing.Size(293, 28)
        Me.uxDocName.TabIndex = 3
        '
        'btnFind
        '
        Me.btnFind.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.btnFind.Location = New System.Drawing.Point(199, 91)
        Me.btnFind.Name = "btnFind"
        Me.btnFind.Size = New System.Drawing.Size(137, 30)
        Me.btnFind.TabIndex = 4
        Me.btnFind.Text = "Find"
        '
        'RadLabel3
        '
        Me.RadLabel3.Font = New System.Drawing.Font("Segoe UI", 10.25!)
        Me.RadLabel3.Location = New System.Drawing.Point(313, 12)
        Me.RadLabel3.Name = "RadLabel3"
        Me.RadLabel3.Size = New System.Drawing.Size(69, 22)
        Me.RadLabel3.TabIndex = 10
        Me.RadLabel3.Text = "UW Code:"
        '
        'txtUWCode
        '
        Me.txtUWCode.Font = New System.Drawing.Font("Segoe UI", 10.25!)
        Me.txtUWCode.Location = New System.Drawing.Point(385, 9)
        Me.txtUWCode.Name = "txtUWCode"
        Me.txtUWCode.Size = New System.Drawing.Size(152, 28)
        Me.txtUWCode.TabIndex = 11
        '
        'btnExport
        '
        Me.btnExport.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExport.Image = CType(resources.GetObject("btnExport.Image"), System.Drawing.Image)
        Me.btnExport.Location = New System.Drawing.Point(762, 95)
        Me.btnExport.Name = "btnExport"
        Me.btnExport.Size = New System.Drawing.Size(26, 26)
        Me.btnExport.TabIndex = 12
        CType(Me.btnExport.GetChildAt(0), Telerik.WinControls.UI.RadButtonItem).Image = CType(resources.GetObject("resource.Image"), System.Drawing.Image)
        '
        'waitingbar
        '
        Me.waitingbar.BackColor = System.Drawing.Color.White
        Me.waitingbar.Location = New System.Drawing.Point(232, 79)
        Me.waitingbar.Name = "waitingbar"
        Me.waitingbar.Size = New System.Drawing.Size(88, 88)
        Me.waitingbar.TabIndex = 2
        Me.waitingbar.Text = "RadWaitingBar2"
        Me.waitingbar.Visible = False
        Me.waitingbar.WaitingIndicators.Add(Me.DotsRingWaitingBarIndicatorElement6)
        Me.waitingbar.WaitingSpeed = 50
        Me.waitingbar.WaitingStyle = Telerik.WinControls.Enumerations.WaitingBarStyles.DotsRing
        '
        'DotsRingWaitingBarIndicatorElement6
        '
        Me.DotsRingWaitingBarIndicatorElement6.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.DotsRingWaitingBarIndicatorElement6.Name = "DotsRingWaitingBarIndicatorElement6"
        Me.DotsRingWaitingBarIndicatorElement6.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.DotsRingWaitingBarIndicatorElement6.UseCompatibleTextRendering = False
        '
        'FindDocuments
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(800, 450)
        Me.Controls.Add(Me.waitingbar)
        Me.Controls.Add(Me.btnExport)
        Me.Controls.Add(Me.txtUWCode)
        Me.Controls.Add(Me.RadLabel3)
        Me.Controls.Add(Me.rgFiles)
        Me.Controls.Add(Me.btnFind)
        Me.Controls.Add(Me.uxDocName)
        Me.Controls.Add(Me.RadLabel2)
        Me.Controls.Add(Me.uxOrderDate)
        Me.Controls.Add(Me.RadLabel1)
        Me.Name = "FindDocuments"
        Me.RootElement.ApplyShapeToControl = True
        Me.Text = "FindDocuments"
        CType(Me.rgFiles.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rgFiles, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxOrderDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxDocName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnFind, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUWCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnExport, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.waitingbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents RadLabel1 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxOrderDate As Telerik.WinControls.UI.RadDateTimePicker
    Friend WithEvents RadLabel2 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxDocName As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents btnFind As Telerik.WinControls.UI.RadButton
    Friend WithEvents rgFiles As Telerik.WinControls.UI.RadGridView
    Friend WithEvents RadLabel3 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents txtUWCode As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents btnExport As Telerik.WinControls.UI.RadButton
    Friend WithEvents waitingbar As Telerik.WinControls.UI.RadWaitingBar
    Friend WithEvents DotsRingWaitingBarIndicatorElement6 As Telerik.WinControls.UI.DotsRingWaitingBarIndicatorElement
End Class
