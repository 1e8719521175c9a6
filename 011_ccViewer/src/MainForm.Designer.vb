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
    ' The main strip has the file
    ' number box with its search button, Refresh, the "Open in Adobe" box that Load inserts at
    ' index 6, the import path and Download All Documents; the status strip the company, printer,
    ' user, authentication and cloud labels Load fills; the page view one tab per open file.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim GridViewTextBoxColumn1 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn2 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn3 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewDateTimeColumn1 As Telerik.WinControls.UI.GridViewDateTimeColumn = New Telerik.WinControls.UI.GridViewDateTimeColumn()
        Me.components = New System.ComponentModel.Container()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.uxMainCommandBar = New Telerik.WinControls.UI.RadCommandBar()
        Me.uxMainRowElement = New Telerik.WinControls.UI.CommandBarRowElement()
        Me.uxMainStripElement = New Telerik.WinControls.UI.CommandBarStripElement()
        Me.CommandBarLabel2 = New Telerik.WinControls.UI.CommandBarLabel()
        Me.uxFileNumbers = New Telerik.WinControls.UI.CommandBarDropDownList()
        Me.uxSearchButton = New Telerik.WinControls.UI.CommandBarButton()
        Me.CommandBarSeparator1 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.uxRefreshFileList = New Telerik.WinControls.UI.CommandBarButton()
        Me.CommandBarSeparator2 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.CommandBarSeparator7 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.CommandBarLabel1 = New Telerik.WinControls.UI.CommandBarLabel()
        Me.uxImportPath = New Telerik.WinControls.UI.CommandBarDropDownList()
        Me.CommandBarSeparator8 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.uxDownloadAllDocuments = New Telerik.WinControls.UI.CommandBarButton()
        Me.uxSimplifileButton = New Telerik.WinControls.UI.CommandBarButton()
        Me.RadStatusStrip1 = New Telerik.WinControls.UI.RadStatusStrip()
        Me.uxLocalCompanyLabel = New Telerik.WinControls.UI.RadLabelElement()
        Me.uxLocalCompanyName = New Telerik.WinControls.UI.RadLabelElement()
        Me.CommandBarSeparator3 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.uxPrinterLabel = New Telerik.WinControls.UI.RadLabelElement()
        Me.uxPrinterName = New Telerik.WinControls.UI.RadLabelElement()
        Me.CommandBarSeparator4 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.uxUserLabel = New Telerik.WinControls.UI.RadLabelElement()
        Me.uxUserName = New Telerik.WinControls.UI.RadLabelElement()
        Me.CommandBarSeparator5 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.uxAuthenticatedLabel = New Telerik.WinControls.UI.RadLabelElement()
        Me.uxAuthenticated = New Telerik.WinControls.UI.RadLabelElement()
        Me.CommandBarSeparator6 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.uxDocsInCloudLabel = New Telerik.WinControls.UI.RadLabelElement()
        Me.uxDocsInCloud = New Telerik.WinControls.UI.RadLabelElement()
        Me.RadLabel8 = New Telerik.WinControls.UI.RadLabel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.uxMainPageView = New Telerik.WinControls.UI.RadPageView()
        Me.RadGridView1 = New Telerik.WinControls.UI.RadGridView()
        Me.PdfDocumentThumbnail1 = New Spire.PdfViewer.Forms.PdfThumbnails.PdfDocumentThumbnail()
        Me.ServerTextControl1 = New TXTextControl.ServerTextControl()
        Me.ServerTextControl2 = New TXTextControl.ServerTextControl()
        CType(Me.uxMainCommandBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadStatusStrip1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxMainPageView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGridView1.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ImageList1
        '
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'uxMainCommandBar
        '
        Me.uxMainCommandBar.Dock = System.Windows.Forms.DockStyle.Top
        Me.uxMainCommandBar.Location = New System.Drawing.Point(0, 40)
        Me.uxMainCommandBar.Name = "uxMainCommandBar"
        Me.uxMainCommandBar.Rows.AddRange(New Telerik.WinControls.UI.CommandBarRowElement() {Me.uxMainRowElement})
        Me.uxMainCommandBar.Size = New System.Drawing.Size(1264, 32)
        Me.uxMainCommandBar.TabIndex = 1
        '
        'uxMainRowElement
        '
        Me.uxMainRowElement.MinSize = New System.Drawing.Size(25, 25)
        Me.uxMainRowElement.Name = "uxMainRowElement"
        Me.uxMainRowElement.Strips.AddRange(New Telerik.WinControls.UI.CommandBarStripElement() {Me.uxMainStripElement})
        '
        'uxMainStripElement
        '
        Me.uxMainStripElement.DisplayName = "uxMainStripElement"
        Me.uxMainStripElement.Items.AddRange(New Telerik.WinControls.UI.RadCommandBarBaseItem() {Me.CommandBarLabel2, Me.uxFileNumbers, Me.uxSearchButton, Me.CommandBarSeparator1, Me.uxRefreshFileList, Me.CommandBarSeparator2, Me.CommandBarSeparator7, Me.CommandBarLabel1, Me.uxImportPath, Me.CommandBarSeparator8, Me.uxDownloadAllDocuments, Me.uxSimplifileButton})
        Me.uxMainStripElement.Name = "uxMainStripElement"
        '
        'CommandBarLabel2
        '
        Me.CommandBarLabel2.DisplayName = "CommandBarLabel2"
        Me.CommandBarLabel2.Name = "CommandBarLabel2"
        Me.CommandBarLabel2.Text = "File Number:"
        '
        'uxFileNumbers
        '
        Me.uxFileNumbers.DisplayName = "uxFileNumbers"
        Me.uxFileNumbers.MinSize = New System.Drawing.Size(160, 22)
        Me.uxFileNumbers.Name = "uxFileNumbers"
        Me.uxFileNumbers.Text = ""
        '
        'uxSearchButton
        '
        Me.uxSearchButton.DisplayName = "Search"
        Me.uxSearchButton.Image = My.Resources.SearchFolder11
        Me.uxSearchButton.Name = "uxSearchButton"
        Me.uxSearchButton.Text = "Search"
        Me.uxSearchButton.ToolTipText = "Find file numbers that start with the text typed"
        '
        'CommandBarSeparator1
        '
        Me.CommandBarSeparator1.Name = "CommandBarSeparator1"
        Me.CommandBarSeparator1.VisibleInOverflowMenu = False
        '
        'uxRefreshFileList
        '
        Me.uxRefreshFileList.DisplayName = "Refresh"
        Me.uxRefreshFileList.DrawText = True
        Me.uxRefreshFileList.Name = "uxRefreshFileList"
        Me.uxRefreshFileList.Text = "Refresh"
        Me.uxRefreshFileList.ToolTipText = "Open the branch's last file again"
        '
        'CommandBarSeparator2
        '
        Me.CommandBarSeparator2.Name = "CommandBarSeparator2"
        Me.CommandBarSeparator2.VisibleInOverflowMenu = False
        '
        'CommandBarSeparator7
        '
        Me.CommandBarSeparator7.Name = "CommandBarSeparator7"
        Me.CommandBarSeparator7.VisibleInOverflowMenu = False
        '
        'CommandBarLabel1
        '
        Me.CommandBarLabel1.DisplayName = "CommandBarLabel1"
        Me.CommandBarLabel1.Name = "CommandBarLabel1"
        Me.CommandBarLabel1.Text = "Import Path:"
        '
        'uxImportPath
        '
        Me.uxImportPath.DisplayName = "uxImportPath"
        Me.uxImportPath.MinSize = New System.Drawing.Size(250, 22)
        Me.uxImportPath.Name = "uxImportPath"
        Me.uxImportPath.Text = ""
        '
        'CommandBarSeparator8
        '
        Me.CommandBarSeparator8.Name = "CommandBarSeparator8"
        Me.CommandBarSeparator8.VisibleInOverflowMenu = False
        '
        'uxDownloadAllDocuments
        '
        Me.uxDownloadAllDocuments.DisplayName = "Download All Documents"
        Me.uxDownloadAllDocuments.DrawText = True
        Me.uxDownloadAllDocuments.Image = My.Resources.DownloadIcon_sm
        Me.uxDownloadAllDocuments.Name = "uxDownloadAllDocuments"
        Me.uxDownloadAllDocuments.Text = "Download All Documents"
        Me.uxDownloadAllDocuments.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        '
        'uxSimplifileButton
        '
        Me.uxSimplifileButton.DisplayName = "Simplifile"
        Me.uxSimplifileButton.Name = "uxSimplifileButton"
        Me.uxSimplifileButton.Text = "Simplifile"
        Me.uxSimplifileButton.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        '
        'RadStatusStrip1
        '
        Me.RadStatusStrip1.Items.AddRange(New Telerik.WinControls.RadItem() {Me.uxLocalCompanyLabel, Me.uxLocalCompanyName, Me.CommandBarSeparator3, Me.uxPrinterLabel, Me.uxPrinterName, Me.CommandBarSeparator4, Me.uxUserLabel, Me.uxUserName, Me.CommandBarSeparator5, Me.uxAuthenticatedLabel, Me.uxAuthenticated, Me.CommandBarSeparator6, Me.uxDocsInCloudLabel, Me.uxDocsInCloud})
        Me.RadStatusStrip1.Location = New System.Drawing.Point(0, 657)
        Me.RadStatusStrip1.Name = "RadStatusStrip1"
        Me.RadStatusStrip1.Size = New System.Drawing.Size(1264, 26)
        Me.RadStatusStrip1.SizingGrip = False
        Me.RadStatusStrip1.TabIndex = 3
        '
        'uxLocalCompanyLabel
        '
        Me.uxLocalCompanyLabel.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.uxLocalCompanyLabel.Name = "uxLocalCompanyLabel"
        Me.RadStatusStrip1.SetSpring(Me.uxLocalCompanyLabel, False)
        Me.uxLocalCompanyLabel.Text = "Company:"
        '
        'uxLocalCompanyName
        '
        Me.uxLocalCompanyName.Name = "uxLocalCompanyName"
        Me.RadStatusStrip1.SetSpring(Me.uxLocalCompanyName, False)
        Me.uxLocalCompanyName.Text = ""
        '
        'CommandBarSeparator3
        '
        Me.CommandBarSeparator3.Name = "CommandBarSeparator3"
        Me.RadStatusStrip1.SetSpring(Me.CommandBarSeparator3, False)
        Me.CommandBarSeparator3.VisibleInOverflowMenu = False
        '
        'uxPrinterLabel
        '
        Me.uxPrinterLabel.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.uxPrinterLabel.Name = "uxPrinterLabel"
        Me.RadStatusStrip1.SetSpring(Me.uxPrinterLabel, False)
        Me.uxPrinterLabel.Text = "Printer:"
        '
        'uxPrinterName
        '
        Me.uxPrinterName.Name = "uxPrinterName"
        Me.RadStatusStrip1.SetSpring(Me.uxPrinterName, False)
        Me.uxPrinterName.Text = ""
        '
        'CommandBarSeparator4
        '
        Me.CommandBarSeparator4.Name = "CommandBarSeparator4"
        Me.RadStatusStrip1.SetSpring(Me.CommandBarSeparator4, False)
        Me.CommandBarSeparator4.VisibleInOverflowMenu = False
        '
        'uxUserLabel
        '
        Me.uxUserLabel.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.uxUserLabel.Name = "uxUserLabel"
        Me.RadStatusStrip1.SetSpring(Me.uxUserLabel, False)
        Me.uxUserLabel.Text = "User:"
        '
        'uxUserName
        '
        Me.uxUserName.Name = "uxUserName"
        Me.RadStatusStrip1.SetSpring(Me.uxUserName, False)
        Me.uxUserName.Text = ""
        '
        'CommandBarSeparator5
        '
        Me.CommandBarSeparator5.Name = "CommandBarSeparator5"
        Me.RadStatusStrip1.SetSpring(Me.CommandBarSeparator5, False)
        Me.CommandBarSeparator5.VisibleInOverflowMenu = False
        '
        'uxAuthenticatedLabel
        '
        Me.uxAuthenticatedLabel.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.uxAuthenticatedLabel.Name = "uxAuthenticatedLabel"
        Me.RadStatusStrip1.SetSpring(Me.uxAuthenticatedLabel, False)
        Me.uxAuthenticatedLabel.Text = "Authenticated:"
        '
        'uxAuthenticated
        '
        Me.uxAuthenticated.Name = "uxAuthenticated"
        Me.RadStatusStrip1.SetSpring(Me.uxAuthenticated, False)
        Me.uxAuthenticated.Text = ""
        '
        'CommandBarSeparator6
        '
        Me.CommandBarSeparator6.Name = "CommandBarSeparator6"
        Me.RadStatusStrip1.SetSpring(Me.CommandBarSeparator6, False)
        Me.CommandBarSeparator6.VisibleInOverflowMenu = False
        '
        'uxDocsInCloudLabel
        '
        Me.uxDocsInCloudLabel.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.uxDocsInCloudLabel.Name = "uxDocsInCloudLabel"
        Me.RadStatusStrip1.SetSpring(Me.uxDocsInCloudLabel, False)
        Me.uxDocsInCloudLabel.Text = "Docs In Cloud:"
        '
        'uxDocsInCloud
        '
        Me.uxDocsInCloud.Name = "uxDocsInCloud"
        Me.RadStatusStrip1.SetSpring(Me.uxDocsInCloud, False)
        Me.uxDocsInCloud.Text = ""
        '
        'RadLabel8
        '
        Me.RadLabel8.AutoSize = False
        Me.RadLabel8.BackColor = System.Drawing.Color.FromArgb(CType(CType(21, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(139, Byte), Integer))
        Me.RadLabel8.Controls.Add(Me.PictureBox1)
        Me.RadLabel8.Dock = System.Windows.Forms.DockStyle.Top
        Me.RadLabel8.Location = New System.Drawing.Point(0, 0)
        Me.RadLabel8.Name = "RadLabel8"
        Me.RadLabel8.Size = New System.Drawing.Size(1264, 40)
        Me.RadLabel8.TabIndex = 0
        Me.RadLabel8.Text = ""
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(600, 4)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(64, 32)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'uxMainPageView
        '
        Me.uxMainPageView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uxMainPageView.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxMainPageView.Location = New System.Drawing.Point(0, 72)
        Me.uxMainPageView.Name = "uxMainPageView"
        Me.uxMainPageView.Size = New System.Drawing.Size(1264, 585)
        Me.uxMainPageView.TabIndex = 2
        CType(Me.uxMainPageView.GetChildAt(0), Telerik.WinControls.UI.RadPageViewStripElement).ShowItemCloseButton = True
        CType(Me.uxMainPageView.GetChildAt(0), Telerik.WinControls.UI.RadPageViewStripElement).StripButtons = Telerik.WinControls.UI.StripViewButtons.Scroll
        '
        'RadGridView1 (the file numbers Search finds; a double click opens one)
        '
        Me.RadGridView1.Location = New System.Drawing.Point(80, 72)
        Me.RadGridView1.MasterTemplate.AllowAddNewRow = False
        Me.RadGridView1.MasterTemplate.AutoGenerateColumns = False
        GridViewTextBoxColumn1.FieldName = "FILENO"
        GridViewTextBoxColumn1.HeaderText = "File Number"
        GridViewTextBoxColumn1.Name = "FILENO"
        GridViewTextBoxColumn2.FieldName = "BNAMES"
        GridViewTextBoxColumn2.HeaderText = "Buyers"
        GridViewTextBoxColumn2.Name = "BNAMES"
        GridViewTextBoxColumn3.FieldName = "SNAMES"
        GridViewTextBoxColumn3.HeaderText = "Sellers"
        GridViewTextBoxColumn3.Name = "SNAMES"
        GridViewDateTimeColumn1.FieldName = "CLOSEDATE"
        GridViewDateTimeColumn1.FormatString = "{0:MM/dd/yyyy}"
        GridViewDateTimeColumn1.HeaderText = "Closing"
        GridViewDateTimeColumn1.Name = "CLOSEDATE"
        Me.RadGridView1.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewTextBoxColumn1, GridViewTextBoxColumn2, GridViewTextBoxColumn3, GridViewDateTimeColumn1})
        Me.RadGridView1.MasterTemplate.EnableGrouping = False
        Me.RadGridView1.Name = "RadGridView1"
        Me.RadGridView1.ReadOnly = True
        Me.RadGridView1.ShowGroupPanel = False
        Me.RadGridView1.Size = New System.Drawing.Size(700, 300)
        Me.RadGridView1.TabIndex = 4
        Me.RadGridView1.Visible = False
        '
        'PdfDocumentThumbnail1
        '
        Me.PdfDocumentThumbnail1.Location = New System.Drawing.Point(0, 0)
        Me.PdfDocumentThumbnail1.Name = "PdfDocumentThumbnail1"
        Me.PdfDocumentThumbnail1.Size = New System.Drawing.Size(20, 20)
        Me.PdfDocumentThumbnail1.TabIndex = 0
        '
        'MainForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1264, 683)
        Me.Controls.Add(Me.RadGridView1)
        Me.Controls.Add(Me.uxMainPageView)
        Me.Controls.Add(Me.uxMainCommandBar)
        Me.Controls.Add(Me.RadLabel8)
        Me.Controls.Add(Me.RadStatusStrip1)
        Me.Name = "MainForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Document Viewer"
        CType(Me.uxMainCommandBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadStatusStrip1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxMainPageView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGridView1.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub


    Friend WithEvents uxMainPageView As Telerik.WinControls.UI.RadPageView
    Friend WithEvents uxMainCommandBar As Telerik.WinControls.UI.RadCommandBar
    Friend WithEvents uxMainRowElement As Telerik.WinControls.UI.CommandBarRowElement
    Friend WithEvents uxMainStripElement As Telerik.WinControls.UI.CommandBarStripElement
    Friend WithEvents CommandBarSeparator4 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents ImageList1 As ImageList
    Friend WithEvents RadStatusStrip1 As Telerik.WinControls.UI.RadStatusStrip
    Friend WithEvents uxLocalCompanyName As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents uxPrinterName As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents CommandBarSeparator2 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents CommandBarLabel1 As Telerik.WinControls.UI.CommandBarLabel
    Friend WithEvents uxImportPath As Telerik.WinControls.UI.CommandBarDropDownList
    Friend WithEvents CommandBarLabel2 As Telerik.WinControls.UI.CommandBarLabel
    Friend WithEvents uxFileNumbers As Telerik.WinControls.UI.CommandBarDropDownList
    Friend WithEvents uxSimplifileButton As Telerik.WinControls.UI.CommandBarButton
    Friend WithEvents RadGridView1 As Telerik.WinControls.UI.RadGridView
    Friend WithEvents uxSearchButton As Telerik.WinControls.UI.CommandBarButton
    Friend WithEvents CommandBarSeparator1 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents RadLabel8 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents uxUserLabel As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents uxUserName As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents uxAuthenticatedLabel As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents uxAuthenticated As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents CommandBarSeparator3 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents uxDocsInCloudLabel As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents uxDocsInCloud As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents CommandBarSeparator5 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents uxLocalCompanyLabel As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents CommandBarSeparator6 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents uxPrinterLabel As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents PdfDocumentThumbnail1 As Spire.PdfViewer.Forms.PdfThumbnails.PdfDocumentThumbnail
    Friend WithEvents CommandBarSeparator7 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents uxDownloadAllDocuments As Telerik.WinControls.UI.CommandBarButton
    Friend WithEvents CommandBarSeparator8 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents uxRefreshFileList As Telerik.WinControls.UI.CommandBarButton
    Friend WithEvents ServerTextControl1 As TXTextControl.ServerTextControl
    Friend WithEvents ServerTextControl2 As TXTextControl.ServerTextControl
End Class
