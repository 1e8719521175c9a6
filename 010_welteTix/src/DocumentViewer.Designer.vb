<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DocumentViewer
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
        Dim RadListDataItem1 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim RadListDataItem2 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim RadListDataItem3 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim RadListDataItem4 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim RadListDataItem5 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim RadListDataItem6 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim RadListDataItem7 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Me.uxCommandBar = New Telerik.WinControls.UI.RadCommandBar()
        Me.CommandBarRowElement1 = New Telerik.WinControls.UI.CommandBarRowElement()
        Me.CommandBarStripElement1 = New Telerik.WinControls.UI.CommandBarStripElement()
        Me.uxDocPrint = New Telerik.WinControls.UI.CommandBarButton()
        Me.CommandBarSeparator1 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.uxDocEmail = New Telerik.WinControls.UI.CommandBarDropDownButton()
        Me.uxEmailDocument = New Telerik.WinControls.UI.RadMenuItem()
        Me.RadMenuSeparatorItem1 = New Telerik.WinControls.UI.RadMenuSeparatorItem()
        Me.uxEmailInSameFormat = New Telerik.WinControls.UI.RadMenuItem()
        Me.CommandBarSeparator2 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.uxDocPage1 = New Telerik.WinControls.UI.CommandBarButton()
        Me.uxDocPreviousPage = New Telerik.WinControls.UI.CommandBarButton()
        Me.CommandBarSeparator3 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.uxDocPageTotal = New Telerik.WinControls.UI.CommandBarLabel()
        Me.CommandBarSeparator4 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.uxDocNextPage = New Telerik.WinControls.UI.CommandBarButton()
        Me.uxDocLastPage = New Telerik.WinControls.UI.CommandBarButton()
        Me.CommandBarSeparator5 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.uxDocZoomInPage = New Telerik.WinControls.UI.CommandBarButton()
        Me.uxDocZoomOutPage = New Telerik.WinControls.UI.CommandBarButton()
        Me.CommandBarSeparator6 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.uxDocZoomManualLabel = New Telerik.WinControls.UI.CommandBarLabel()
        Me.uxDocZoomManual = New Telerik.WinControls.UI.CommandBarDropDownList()
        Me.CommandBarSeparator7 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.uxDocFitHeight = New Telerik.WinControls.UI.CommandBarButton()
        Me.uxDocFitWidth = New Telerik.WinControls.UI.CommandBarButton()
        Me.CommandBarSeparator8 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.uxDocRotateLeft = New Telerik.WinControls.UI.CommandBarButton()
        Me.uxDocRotateRight = New Telerik.WinControls.UI.CommandBarButton()
        Me.uxPdfViewer = New Spire.PdfViewer.Forms.PdfDocumentViewer()
        Me.uxDocViewer = New TXTextControl.TextControl()
        Me.uxGraphicViewer = New DTI.ImageMan.Winforms.Viewer()
        CType(Me.uxCommandBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'uxCommandBar
        '
        Me.uxCommandBar.Dock = System.Windows.Forms.DockStyle.Top
        Me.uxCommandBar.Location = New System.Drawing.Point(0, 0)
        Me.uxCommandBar.Name = "uxCommandBar"
        Me.uxCommandBar.Rows.AddRange(New Telerik.WinControls.UI.CommandBarRowElement() {Me.CommandBarRowElement1})
        Me.uxCommandBar.Size = New System.Drawing.Size(1019, 56)
        Me.uxCommandBar.TabIndex = 0
        Me.uxCommandBar.ThemeName = "Fluent"
        '
        'CommandBarRowElement1
        '
        Me.CommandBarRowElement1.MinSize = New System.Drawing.Size(25, 25)
        Me.CommandBarRowElement1.Name = "CommandBarRowElement1"
        Me.CommandBarRowElement1.Strips.AddRange(New Telerik.WinControls.UI.CommandBarStripElement() {Me.CommandBarStripElement1})
        '
        'CommandBarStripElement1
        '
        Me.CommandBarStripElement1.DisplayName = "CommandBarStripElement1"
        Me.CommandBarStripElement1.Grip.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        Me.CommandBarStripElement1.Items.AddRange(New Telerik.WinControls.UI.RadCommandBarBaseItem() {Me.uxDocPrint, Me.CommandBarSeparator1, Me.uxDocEmail, Me.CommandBarSeparator2, Me.uxDocPage1, Me.uxDocPreviousPage, Me.CommandBarSeparator3, Me.uxDocPageTotal, Me.CommandBarSeparator4, Me.uxDocNextPage, Me.uxDocLastPage, Me.CommandBarSeparator5, Me.uxDocZoomInPage, Me.uxDocZoomOutPage, Me.CommandBarSeparator6, Me.uxDocZoomManualLabel, Me.uxDocZoomManual, Me.CommandBarSeparator7, Me.uxDocFitHeight, Me.uxDocFitWidth, Me.CommandBarSeparator8, Me.uxDocRotateLeft, Me.uxDocRotateRight})
        Me.CommandBarStripElement1.Name = "CommandBarStripElement1"
        Me.CommandBarStripElement1.OverflowButton.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        Me.CommandBarStripElement1.StretchHorizontally = True
        CType(Me.CommandBarStripElement1.GetChildAt(0), Telerik.WinControls.UI.RadCommandBarGrip).Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        CType(Me.CommandBarStripElement1.GetChildAt(2), Telerik.WinControls.UI.RadCommandBarOverflowButton).Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        '
        'uxDocPrint
        '
        Me.uxDocPrint.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.uxDocPrint.DisplayName = "uxDocPrint1"
        Me.uxDocPrint.Image = My.Resources.Resources.print_button
        Me.uxDocPrint.Name = "uxDocPrint"
        Me.uxDocPrint.Text = ""
        Me.uxDocPrint.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.uxDocPrint.UseCompatibleTextRendering = False
        '
        'CommandBarSeparator1
        '
        Me.CommandBarSeparator1.DisplayName = "CommandBarSeparator1"
        Me.CommandBarSeparator1.Name = "CommandBarSeparator1"
        Me.CommandBarSeparator1.VisibleInOverflowMenu = False
        '
        'uxDocEmail
        '
        Me.uxDocEmail.BackColor = System.Drawing.Color.Transparent
        Me.uxDocEmail.DisplayName = "CommandBarDropDownButton1"
        Me.uxDocEmail.Image = My.Resources.Resources.emailicon
        Me.uxDocEmail.Items.AddRange(New Telerik.WinControls.RadItem() {Me.uxEmailDocument, Me.RadMenuSeparatorItem1, Me.uxEmailInSameFormat})
        Me.uxDocEmail.Name = "uxDocEmail"
        Me.uxDocEmail.Text = "CommandBarDropDownButton1"
        '
        'uxEmailDocument
        '
        Me.uxEmailDocument.Name = "uxEmailDocument"
        Me.uxEmailDocument.Text = "Email Document"
        '
        'RadMenuSeparatorItem1
        '
        Me.RadMenuSeparatorItem1.Name = "RadMenuSeparatorItem1"
        Me.RadMenuSeparatorItem1.Text = "RadMenuSeparatorItem1"
        Me.RadMenuSeparatorItem1.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        '
        'uxEmailInSameFormat
        '
        Me.uxEmailInSameFormat.Name = "uxEmailInSameFormat"
        Me.uxEmailInSameFormat.Text = "Email in Same Format"
        '
        'CommandBarSeparator2
        '
        Me.CommandBarSeparator2.DisplayName = "CommandBarSeparator2"
        Me.CommandBarSeparator2.Name = "CommandBarSeparator2"
        Me.CommandBarSeparator2.VisibleInOverflowMenu = False
        '
        'uxDocPage1
        '
        Me.uxDocPage1.DisplayName = "CommandBarButton1"
        Me.uxDocPage1.Image = My.Resources.Resources.FirstPage
        Me.uxDocPage1.MaxSize = New System.Drawing.Size(0, 0)
        Me.uxDocPage1.MinSize = New System.Drawing.Size(0, 0)
        Me.uxDocPage1.Name = "uxDocPage1"
        Me.uxDocPage1.Text = "CommandBarButton1"
        '
        'uxDocPreviousPage
        '
        Me.uxDocPreviousPage.DisplayName = "CommandBarButton1"
        Me.uxDocPreviousPage.Image = My.Resources.Resources.PreviousPage
        Me.uxDocPreviousPage.MaxSize = New System.Drawing.Size(0, 0)
        Me.uxDocPreviousPage.MinSize = New System.Drawing.Size(0, 0)
        Me.uxDocPreviousPage.Name = "uxDocPreviousPage"
        Me.uxDocPreviousPage.Text = "CommandBarButton1"
        '
        'CommandBarSeparator3
        '
        Me.CommandBarSeparator3.DisplayName = "CommandBarSeparator3"
        Me.CommandBarSeparator3.Name = "CommandBarSeparator3"
        Me.CommandBarSeparator3.VisibleInOverflowMenu = False
        '
        'uxDocPageTotal
        '
        Me.uxDocPageTotal.DisplayName = "CommandBarLabel1"
        Me.uxDocPageTotal.Name = "uxDocPageTotal"
        Me.uxDocPageTotal.Text = "of total pages"
        '
        'CommandBarSeparator4
        '
        Me.CommandBarSeparator4.DisplayName = "CommandBarSeparator4"
        Me.CommandBarSeparator4.Name = "CommandBarSeparator4"
        Me.CommandBarSeparator4.VisibleInOverflowMenu = False
        '
        'uxDocNextPage
        '
        Me.uxDocNextPage.DisplayName = "CommandBarButton1"
        Me.uxDocNextPage.Image = My.Resources.Resources.NextPage
        Me.uxDocNextPage.MaxSize = New System.Drawing.Size(0, 0)
        Me.uxDocNextPage.MinSize = New System.Drawing.Size(0, 0)
        Me.uxDocNextPage.Name = "uxDocNextPage"
        Me.uxDocNextPage.Text = "CommandBarButton1"
        '
        'uxDocLastPage
        '
        Me.uxDocLastPage.DisplayName = "CommandBarButton2"
        Me.uxDocLastPage.Image = My.Resources.Resources.LastPage
        Me.uxDocLastPage.MaxSize = New System.Drawing.Size(0, 0)
        Me.uxDocLastPage.MinSize = New System.Drawing.Size(0, 0)
        Me.uxDocLastPage.Name = "uxDocLastPage"
        Me.uxDocLastPage.Text = "CommandBarButton2"
        '
        'CommandBarSeparator5
        '
        Me.CommandBarSeparator5.DisplayName = "CommandBarSeparator5"
        Me.CommandBarSeparator5.Name = "CommandBarSeparator5"
        Me.CommandBarSeparator5.VisibleInOverflowMenu = False
        '
        'uxDocZoomInPage
        '
        Me.uxDocZoomInPage.DisplayName = "CommandBarButton1"
        Me.uxDocZoomInPage.Image = My.Resources.Resources.ZoomIn
        Me.uxDocZoomInPage.MaxSize = New System.Drawing.Size(0, 0)
        Me.uxDocZoomInPage.MinSize = New System.Drawing.Size(0, 0)
        Me.uxDocZoomInPage.Name = "uxDocZoomInPage"
        Me.uxDocZoomInPage.Text = "CommandBarButton1"
        '
        'uxDocZoomOutPage
        '
        Me.uxDocZoomOutPage.AutoSize = True
        Me.uxDocZoomOutPage.AutoSizeMode = Telerik.WinControls.RadAutoSizeMode.WrapAroundChildren
        Me.uxDocZoomOutPage.DisplayName = "CommandBarButton2"
        Me.uxDocZoomOutPage.Image = My.Resources.Resources.ZoomOut
        Me.uxDocZoomOutPage.MaxSize = New System.Drawing.Size(0, 0)
        Me.uxDocZoomOutPage.MinSize = New System.Drawing.Size(0, 0)
        Me.uxDocZoomOutPage.Name = "uxDocZoomOutPage"
        Me.uxDocZoomOutPage.Text = "CommandBarButton2"
        '
        'CommandBarSeparator6
        '
        Me.CommandBarSeparator6.DisplayName = "CommandBarSeparator6"
        Me.CommandBarSeparator6.Name = "CommandBarSeparator6"
        Me.CommandBarSeparator6.VisibleInOverflowMenu = False
        '
        'uxDocZoomManualLabel
        '
        Me.uxDocZoomManualLabel.DisplayName = "CommandBarLabel1"
        Me.uxDocZoomManualLabel.Name = "uxDocZoomManualLabel"
        Me.uxDocZoomManualLabel.Text = "Zoom %:"
        '
        'uxDocZoomManual
        '
        Me.uxDocZoomManual.DisplayName = "CommandBarDropDownList1"
        Me.uxDocZoomManual.DropDownAnimationEnabled = True
        RadListDataItem1.Text = "25"
        RadListDataItem2.Text = "50"
        RadListDataItem3.Text = "75"
        RadListDataItem4.Text = "100"
        RadListDataItem5.Text = "150"
        RadListDataItem6.Text = "200"
        RadListDataItem7.Text = "400"
        Me.uxDocZoomManual.Items.Add(RadListDataItem1)
        Me.uxDocZoomManual.Items.Add(RadListDataItem2)
        Me.uxDocZoomManual.Items.Add(RadListDataItem3)
        Me.uxDocZoomManual.Items.Add(RadListDataItem4)
        Me.uxDocZoomManual.Items.Add(RadListDataItem5)
        Me.uxDocZoomManual.Items.Add(RadListDataItem6)
        Me.uxDocZoomManual.Items.Add(RadListDataItem7)
        Me.uxDocZoomManual.MaxSize = New System.Drawing.Size(60, 0)
        Me.uxDocZoomManual.MinSize = New System.Drawing.Size(60, 22)
        Me.uxDocZoomManual.Name = "uxDocZoomManual"
        Me.uxDocZoomManual.Text = "100"
        '
        'CommandBarSeparator7
        '
        Me.CommandBarSeparator7.DisplayName = "CommandBarSeparator7"
        Me.CommandBarSeparator7.Name = "CommandBarSeparator7"
        Me.CommandBarSeparator7.VisibleInOverflowMenu = False
        '
        'uxDocFitHeight
        '
        Me.uxDocFitHeight.DisplayName = "CommandBarButton1"
        Me.uxDocFitHeight.Image = My.Resources.Resources.FitHeight
        Me.uxDocFitHeight.MaxSize = New System.Drawing.Size(0, 0)
        Me.uxDocFitHeight.MinSize = New System.Drawing.Size(0, 0)
        Me.uxDocFitHeight.Name = "uxDocFitHeight"
        Me.uxDocFitHeight.Text = "CommandBarButton1"
        '
        'uxDocFitWidth
        '
        Me.uxDocFitWidth.DisplayName = "CommandBarButton2"
        Me.uxDocFitWidth.Image = My.Resources.Resources.FitWidth
        Me.uxDocFitWidth.MaxSize = New System.Drawing.Size(0, 0)
        Me.uxDocFitWidth.MinSize = New System.Drawing.Size(0, 0)
        Me.uxDocFitWidth.Name = "uxDocFitWidth"
        Me.uxDocFitWidth.Text = "CommandBarButton2"
        '
        'CommandBarSeparator8
        '
        Me.CommandBarSeparator8.DisplayName = "CommandBarSeparator8"
        Me.CommandBarSeparator8.Name = "CommandBarSeparator8"
        Me.CommandBarSeparator8.VisibleInOverflowMenu = False
        '
        'uxDocRotateLeft
        '
        Me.uxDocRotateLeft.DisplayName = "CommandBarButton1"
        Me.uxDocRotateLeft.Image = My.Resources.Resources.RotateLeft
        Me.uxDocRotateLeft.MaxSize = New System.Drawing.Size(0, 0)
        Me.uxDocRotateLeft.MinSize = New System.Drawing.Size(0, 0)
        Me.uxDocRotateLeft.Name = "uxDocRotateLeft"
        Me.uxDocRotateLeft.Text = "CommandBarButton1"
        '
        'uxDocRotateRight
        '
        Me.uxDocRotateRight.DisplayName = "CommandBarButton2"
        Me.uxDocRotateRight.Image = My.Resources.Resources.RotateRight
        Me.uxDocRotateRight.MaxSize = New System.Drawing.Size(0, 0)
        Me.uxDocRotateRight.MinSize = New System.Drawing.Size(0, 0)
        Me.uxDocRotateRight.Name = "uxDocRotateRight"
        Me.uxDocRotateRight.Text = "CommandBarButton2"
        '
        'uxPdfViewer
        '
        Me.uxPdfViewer.AutoScroll = True
        Me.uxPdfViewer.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.uxPdfViewer.FormFillEnabled = False
        Me.uxPdfViewer.Location = New System.Drawing.Point(298, 160)
        Me.uxPdfViewer.MultiPagesThreshold = 60
        Me.uxPdfViewer.Name = "uxPdfViewer"
        Me.uxPdfViewer.OnRenderPageExceptionEvent = Nothing
        Me.uxPdfViewer.PageLayoutMode = Spire.PdfViewer.Forms.PageLayoutMode.OneColumn
        Me.uxPdfViewer.Size = New System.Drawing.Size(228, 200)
        Me.uxPdfViewer.TabIndex = 4
        Me.uxPdfViewer.Text = "PdfDocumentViewer1"
        Me.uxPdfViewer.Threshold = 60
        Me.uxPdfViewer.ViewerMode = Spire.PdfViewer.Forms.PdfViewerMode.PdfViewerMode.Normal
        Me.uxPdfViewer.Visible = False
        Me.uxPdfViewer.ZoomFactor = 1.0!
        Me.uxPdfViewer.ZoomMode = Spire.PdfViewer.Forms.ZoomMode.Default
        '
        'uxDocViewer
        '
        Me.uxDocViewer.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.uxDocViewer.Location = New System.Drawing.Point(0, 36)
        Me.uxDocViewer.Name = "uxDocViewer"
        Me.uxDocViewer.Size = New System.Drawing.Size(292, 189)
        Me.uxDocViewer.TabIndex = 5
        Me.uxDocViewer.Text = "TextControl1"
        Me.uxDocViewer.UserNames = Nothing
        Me.uxDocViewer.Visible = False
        '
        'uxGraphicViewer
        '
        Me.uxGraphicViewer.AdjustVerticalResolution = False
        Me.uxGraphicViewer.AntialiasDisplay = False
        Me.uxGraphicViewer.AsyncLoad = False
        Me.uxGraphicViewer.AutoCenter = True
        Me.uxGraphicViewer.AutoRefresh = True
        Me.uxGraphicViewer.AutoScaleMode = DTI.ImageMan.Winforms.ScaleMode.None
        Me.uxGraphicViewer.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.uxGraphicViewer.LeftButtonBehavior = DTI.ImageMan.Winforms.MouseFunctions.[False]
        Me.uxGraphicViewer.Location = New System.Drawing.Point(318, 36)
        Me.uxGraphicViewer.MouseWheelBehavior = DTI.ImageMan.Winforms.MouseWheelBehaviors.Normal
        Me.uxGraphicViewer.MouseWheelScrollDelta = 5
        Me.uxGraphicViewer.MouseZoomPercentage = 10
        Me.uxGraphicViewer.Name = "uxGraphicViewer"
        Me.uxGraphicViewer.RightButtonBehavior = DTI.ImageMan.Winforms.MouseFunctions.[False]
        Me.uxGraphicViewer.ScaleMouseEventCoordinates = True
        Me.uxGraphicViewer.ScrollableOrigin = New System.Drawing.Point(0, 0)
        Me.uxGraphicViewer.ScrollableRegion = New System.Drawing.Size(0, 0)
        Me.uxGraphicViewer.Scrollbars = DTI.ImageMan.Winforms.Scrollbars.None
        Me.uxGraphicViewer.ScrollOnMouseWheel = True
        Me.uxGraphicViewer.Size = New System.Drawing.Size(349, 118)
        Me.uxGraphicViewer.TabIndex = 7
        Me.uxGraphicViewer.Text = "Viewer1"
        Me.uxGraphicViewer.Visible = False
        Me.uxGraphicViewer.ZoomLevel = 100.0!
        '
        'DocumentViewer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1019, 690)
        Me.Controls.Add(Me.uxGraphicViewer)
        Me.Controls.Add(Me.uxDocViewer)
        Me.Controls.Add(Me.uxPdfViewer)
        Me.Controls.Add(Me.uxCommandBar)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "DocumentViewer"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Document Viewer"
        Me.ThemeName = "Fluent"
        CType(Me.uxCommandBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents uxCommandBar As Telerik.WinControls.UI.RadCommandBar
    Friend WithEvents CommandBarRowElement1 As Telerik.WinControls.UI.CommandBarRowElement
    Friend WithEvents CommandBarStripElement1 As Telerik.WinControls.UI.CommandBarStripElement
    Friend WithEvents uxDocPrint As Telerik.WinControls.UI.CommandBarButton
    Friend WithEvents CommandBarSeparator1 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents uxDocEmail As Telerik.WinControls.UI.CommandBarDropDownButton
    Friend WithEvents CommandBarSeparator2 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents uxDocPage1 As Telerik.WinControls.UI.CommandBarButton
    Friend WithEvents uxDocPreviousPage As Telerik.WinControls.UI.CommandBarButton
    Friend WithEvents CommandBarSeparator3 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents uxDocPageTotal As Telerik.WinControls.UI.CommandBarLabel
    Friend WithEvents CommandBarSeparator4 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents uxDocNextPage As Telerik.WinControls.UI.CommandBarButton
    Friend WithEvents uxDocLastPage As Telerik.WinControls.UI.CommandBarButton
    Friend WithEvents CommandBarSeparator5 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents uxDocZoomInPage As Telerik.WinControls.UI.CommandBarButton
    Friend WithEvents uxDocZoomOutPage As Telerik.WinControls.UI.CommandBarButton
    Friend WithEvents CommandBarSeparator6 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents uxDocZoomManualLabel As Telerik.WinControls.UI.CommandBarLabel
    Friend WithEvents uxDocZoomManual As Telerik.WinControls.UI.CommandBarDropDownList
    Friend WithEvents CommandBarSeparator7 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents uxDocFitHeight As Telerik.WinControls.UI.CommandBarButton
    Friend WithEvents uxDocFitWidth As Telerik.WinControls.UI.CommandBarButton
    Friend WithEvents CommandBarSeparator8 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents uxDocRotateLeft As Telerik.WinControls.UI.CommandBarButton
    Friend WithEvents uxDocRotateRight As Telerik.WinControls.UI.CommandBarButton
    Friend WithEvents uxPrintDocument As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents uxPrintDocumentAll As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents uxEmailDocument As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents RadMenuSeparatorItem1 As Telerik.WinControls.UI.RadMenuSeparatorItem
    Friend WithEvents uxEmailInSameFormat As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents uxPdfViewer As Spire.PdfViewer.Forms.PdfDocumentViewer
    Friend WithEvents uxDocViewer As TXTextControl.TextControl
    Friend WithEvents uxGraphicViewer As DTI.ImageMan.Winforms.Viewer
End Class
