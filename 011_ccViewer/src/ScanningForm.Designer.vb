<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ScanningForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ScanningForm))
        Dim RadListDataItem1 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim RadListDataItem2 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim RadListDataItem3 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim RadListDataItem4 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim RadListDataItem5 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim RadListDataItem6 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim RadListDataItem7 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Me.TwainControl1 = New DTI.ImageMan.Twain.TwainControl()
        Me.viewer1 = New DTI.ImageMan.Winforms.Viewer()
        Me.RadCommandBar1 = New Telerik.WinControls.UI.RadCommandBar()
        Me.CommandBarRowElement1 = New Telerik.WinControls.UI.CommandBarRowElement()
        Me.CommandBarStripElement1 = New Telerik.WinControls.UI.CommandBarStripElement()
        Me.uxSelectScanner = New Telerik.WinControls.UI.CommandBarButton()
        Me.CommandBarSeparator7 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.uxScan = New Telerik.WinControls.UI.CommandBarButton()
        Me.CommandBarSeparator9 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.uxSaveImage = New Telerik.WinControls.UI.CommandBarButton()
        Me.CommandBarSeparator8 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.uxDocFirstPage = New Telerik.WinControls.UI.CommandBarButton()
        Me.uxDocPagePrevious = New Telerik.WinControls.UI.CommandBarButton()
        Me.CommandBarSeparator1 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.uxDocPageTotal = New Telerik.WinControls.UI.CommandBarLabel()
        Me.CommandBarSeparator2 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.uxDocNextPage = New Telerik.WinControls.UI.CommandBarButton()
        Me.uxDocLastPage = New Telerik.WinControls.UI.CommandBarButton()
        Me.CommandBarSeparator3 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.uxDocZoomInPage = New Telerik.WinControls.UI.CommandBarButton()
        Me.uxDocZoomOutPage = New Telerik.WinControls.UI.CommandBarButton()
        Me.CommandBarSeparator4 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.uxDocZoomManualLabel = New Telerik.WinControls.UI.CommandBarLabel()
        Me.uxDocZoomManual = New Telerik.WinControls.UI.CommandBarDropDownList()
        Me.CommandBarSeparator5 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.uxDocFitHeight = New Telerik.WinControls.UI.CommandBarButton()
        Me.uxDocFitWidth = New Telerik.WinControls.UI.CommandBarButton()
        Me.CommandBarSeparator6 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.uxDocRotateLeft = New Telerik.WinControls.UI.CommandBarButton()
        Me.uxDocRotateRight = New Telerik.WinControls.UI.CommandBarButton()
        CType(Me.TwainControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadCommandBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TwainControl1
        '
        Me.TwainControl1.RegistrationKey = Nothing
        Me.TwainControl1.UseTwainVersion = DTI.ImageMan.Twain.TwainVersion.TWVersion_1_9
        '
        'viewer1
        '
        Me.viewer1.AdjustVerticalResolution = False
        Me.viewer1.AntialiasDisplay = False
        Me.viewer1.AsyncLoad = False
        Me.viewer1.AutoCenter = True
        Me.viewer1.AutoRefresh = True
        Me.viewer1.AutoScaleMode = DTI.ImageMan.Winforms.ScaleMode.ScaleToFit
        Me.viewer1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.viewer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.viewer1.LeftButtonBehavior = DTI.ImageMan.Winforms.MouseFunctions.Default
        Me.viewer1.Location = New System.Drawing.Point(0, 30)
        Me.viewer1.MouseWheelBehavior = DTI.ImageMan.Winforms.MouseWheelBehaviors.Scroll
        Me.viewer1.MouseWheelScrollDelta = 5
        Me.viewer1.MouseZoomPercentage = 10
        Me.viewer1.Name = "viewer1"
        Me.viewer1.RightButtonBehavior = DTI.ImageMan.Winforms.MouseFunctions.Default
        Me.viewer1.ScaleMouseEventCoordinates = True
        Me.viewer1.ScrollableOrigin = New System.Drawing.Point(0, 0)
        Me.viewer1.ScrollableRegion = New System.Drawing.Size(0, 0)
        Me.viewer1.Scrollbars = DTI.ImageMan.Winforms.Scrollbars.Both
        Me.viewer1.ScrollOnMouseWheel = True
        Me.viewer1.Size = New System.Drawing.Size(683, 500)
        Me.viewer1.TabIndex = 3
        Me.viewer1.Text = "viewer1"
        Me.viewer1.ZoomLevel = 100.0!
        '
        'RadCommandBar1
        '
        Me.RadCommandBar1.Dock = System.Windows.Forms.DockStyle.Top
        Me.RadCommandBar1.Location = New System.Drawing.Point(0, 0)
        Me.RadCommandBar1.Name = "RadCommandBar1"
        Me.RadCommandBar1.Rows.AddRange(New Telerik.WinControls.UI.CommandBarRowElement() {Me.CommandBarRowElement1})
        Me.RadCommandBar1.Size = New System.Drawing.Size(683, 30)
        Me.RadCommandBar1.TabIndex = 4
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
        Me.CommandBarStripElement1.Items.AddRange(New Telerik.WinControls.UI.RadCommandBarBaseItem() {Me.uxSelectScanner, Me.CommandBarSeparator7, Me.uxScan, Me.CommandBarSeparator9, Me.uxSaveImage, Me.CommandBarSeparator8, Me.uxDocFirstPage, Me.uxDocPagePrevious, Me.CommandBarSeparator1, Me.uxDocPageTotal, Me.CommandBarSeparator2, Me.uxDocNextPage, Me.uxDocLastPage, Me.CommandBarSeparator3, Me.uxDocZoomInPage, Me.uxDocZoomOutPage, Me.CommandBarSeparator4, Me.uxDocZoomManualLabel, Me.uxDocZoomManual, Me.CommandBarSeparator5, Me.uxDocFitHeight, Me.uxDocFitWidth, Me.CommandBarSeparator6, Me.uxDocRotateLeft, Me.uxDocRotateRight})
        Me.CommandBarStripElement1.Name = "CommandBarStripElement1"
        Me.CommandBarStripElement1.OverflowButton.Enabled = False
        Me.CommandBarStripElement1.OverflowButton.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        Me.CommandBarStripElement1.StretchHorizontally = True
        CType(Me.CommandBarStripElement1.GetChildAt(0), Telerik.WinControls.UI.RadCommandBarGrip).Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        CType(Me.CommandBarStripElement1.GetChildAt(2), Telerik.WinControls.UI.RadCommandBarOverflowButton).Enabled = False
        CType(Me.CommandBarStripElement1.GetChildAt(2), Telerik.WinControls.UI.RadCommandBarOverflowButton).Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        '
        'uxSelectScanner
        '
        Me.uxSelectScanner.DisplayName = "CommandBarButton2"
        Me.uxSelectScanner.DrawText = True
        Me.uxSelectScanner.Image = Nothing
        Me.uxSelectScanner.Name = "uxSelectScanner"
        Me.uxSelectScanner.Text = "Select Scanner..."
        '
        'CommandBarSeparator7
        '
        Me.CommandBarSeparator7.DisplayName = "CommandBarSeparator7"
        Me.CommandBarSeparator7.Name = "CommandBarSeparator7"
        Me.CommandBarSeparator7.VisibleInOverflowMenu = False
        '
        'uxScan
        '
        Me.uxScan.DisplayName = "CommandBarButton1"
        Me.uxScan.Image = CType(resources.GetObject("uxScan.Image"), System.Drawing.Image)
        Me.uxScan.Name = "uxScan"
        Me.uxScan.Text = "CommandBarButton1"
        '
        'CommandBarSeparator9
        '
        Me.CommandBarSeparator9.DisplayName = "CommandBarSeparator9"
        Me.CommandBarSeparator9.Name = "CommandBarSeparator9"
        Me.CommandBarSeparator9.VisibleInOverflowMenu = False
        '
        'uxSaveImage
        '
        Me.uxSaveImage.DisplayName = "CommandBarButton1"
        Me.uxSaveImage.Image = CType(resources.GetObject("uxSaveImage.Image"), System.Drawing.Image)
        Me.uxSaveImage.Name = "uxSaveImage"
        Me.uxSaveImage.Text = "Save Image"
        '
        'CommandBarSeparator8
        '
        Me.CommandBarSeparator8.DisplayName = "CommandBarSeparator8"
        Me.CommandBarSeparator8.Name = "CommandBarSeparator8"
        Me.CommandBarSeparator8.VisibleInOverflowMenu = False
        '
        'uxDocFirstPage
        '
        Me.uxDocFirstPage.DisplayName = "CommandBarButton1"
        Me.uxDocFirstPage.Image = My.Resources.Resources.FirstPage
        Me.uxDocFirstPage.Name = "uxDocFirstPage"
        Me.uxDocFirstPage.Text = "First Page"
        '
        'uxDocPagePrevious
        '
        Me.uxDocPagePrevious.DisplayName = "CommandBarButton1"
        Me.uxDocPagePrevious.Image = My.Resources.Resources.PreviousPage
        Me.uxDocPagePrevious.Name = "uxDocPagePrevious"
        Me.uxDocPagePrevious.Text = "Previous Page"
        '
        'CommandBarSeparator1
        '
        Me.CommandBarSeparator1.DisplayName = "CommandBarSeparator1"
        Me.CommandBarSeparator1.Name = "CommandBarSeparator1"
        Me.CommandBarSeparator1.VisibleInOverflowMenu = False
        '
        'uxDocPageTotal
        '
        Me.uxDocPageTotal.DisplayName = "CommandBarLabel1"
        Me.uxDocPageTotal.Name = "uxDocPageTotal"
        Me.uxDocPageTotal.Text = "of 0 pages"
        '
        'CommandBarSeparator2
        '
        Me.CommandBarSeparator2.DisplayName = "CommandBarSeparator2"
        Me.CommandBarSeparator2.Name = "CommandBarSeparator2"
        Me.CommandBarSeparator2.VisibleInOverflowMenu = False
        '
        'uxDocNextPage
        '
        Me.uxDocNextPage.DisplayName = "CommandBarButton1"
        Me.uxDocNextPage.Image = My.Resources.Resources.NextPage
        Me.uxDocNextPage.Name = "uxDocNextPage"
        Me.uxDocNextPage.Text = "Next Page"
        '
        'uxDocLastPage
        '
        Me.uxDocLastPage.DisplayName = "CommandBarButton1"
        Me.uxDocLastPage.Image = My.Resources.Resources.LastPage
        Me.uxDocLastPage.Name = "uxDocLastPage"
        Me.uxDocLastPage.Text = "Last Page"
        '
        'CommandBarSeparator3
        '
        Me.CommandBarSeparator3.DisplayName = "CommandBarSeparator3"
        Me.CommandBarSeparator3.Name = "CommandBarSeparator3"
        Me.CommandBarSeparator3.VisibleInOverflowMenu = False
        '
        'uxDocZoomInPage
        '
        Me.uxDocZoomInPage.DisplayName = "CommandBarButton1"
        Me.uxDocZoomInPage.Image = My.Resources.Resources.ZoomIn
        Me.uxDocZoomInPage.Name = "uxDocZoomInPage"
        Me.uxDocZoomInPage.Text = "Zoom In"
        '
        'uxDocZoomOutPage
        '
        Me.uxDocZoomOutPage.DisplayName = "CommandBarButton1"
        Me.uxDocZoomOutPage.Image = My.Resources.Resources.ZoomOut
        Me.uxDocZoomOutPage.Name = "uxDocZoomOutPage"
        Me.uxDocZoomOutPage.Text = "Zoom Out"
        '
        'CommandBarSeparator4
        '
        Me.CommandBarSeparator4.DisplayName = "CommandBarSeparator4"
        Me.CommandBarSeparator4.Name = "CommandBarSeparator4"
        Me.CommandBarSeparator4.VisibleInOverflowMenu = False
        '
        'uxDocZoomManualLabel
        '
        Me.uxDocZoomManualLabel.DisplayName = "CommandBarLabel1"
        Me.uxDocZoomManualLabel.Name = "uxDocZoomManualLabel"
        Me.uxDocZoomManualLabel.Text = "Zoom %:"
        '
        'uxDocZoomManual
        '
        Me.uxDocZoomManual.AutoSize = False
        Me.uxDocZoomManual.Bounds = New System.Drawing.Rectangle(0, 0, 50, 22)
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
        Me.uxDocZoomManual.MaxDropDownItems = 0
        Me.uxDocZoomManual.Name = "uxDocZoomManual"
        Me.uxDocZoomManual.Text = "100"
        '
        'CommandBarSeparator5
        '
        Me.CommandBarSeparator5.DisplayName = "CommandBarSeparator5"
        Me.CommandBarSeparator5.Name = "CommandBarSeparator5"
        Me.CommandBarSeparator5.VisibleInOverflowMenu = False
        '
        'uxDocFitHeight
        '
        Me.uxDocFitHeight.DisplayName = "CommandBarButton1"
        Me.uxDocFitHeight.Image = My.Resources.Resources.FitHeight
        Me.uxDocFitHeight.Name = "uxDocFitHeight"
        Me.uxDocFitHeight.Text = "Fit to Height"
        '
        'uxDocFitWidth
        '
        Me.uxDocFitWidth.DisplayName = "CommandBarButton1"
        Me.uxDocFitWidth.Image = My.Resources.Resources.FitWidth
        Me.uxDocFitWidth.Name = "uxDocFitWidth"
        Me.uxDocFitWidth.Text = "Fit to Width"
        '
        'CommandBarSeparator6
        '
        Me.CommandBarSeparator6.DisplayName = "CommandBarSeparator6"
        Me.CommandBarSeparator6.Name = "CommandBarSeparator6"
        Me.CommandBarSeparator6.VisibleInOverflowMenu = False
        '
        'uxDocRotateLeft
        '
        Me.uxDocRotateLeft.DisplayName = "CommandBarButton1"
        Me.uxDocRotateLeft.Image = My.Resources.Resources.RotateLeft
        Me.uxDocRotateLeft.Name = "uxDocRotateLeft"
        Me.uxDocRotateLeft.Text = "Rotate Left"
        '
        'uxDocRotateRight
        '
        Me.uxDocRotateRight.DisplayName = "CommandBarButton1"
        Me.uxDocRotateRight.Image = My.Resources.Resources.RotateRight
        Me.uxDocRotateRight.Name = "uxDocRotateRight"
        Me.uxDocRotateRight.Text = "Rotate Right"
        '
        'ScanningForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(683, 530)
        Me.Controls.Add(Me.viewer1)
        Me.Controls.Add(Me.RadCommandBar1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "ScanningForm"
        Me.RootElement.ApplyShapeToControl = True
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Scanning"
        CType(Me.TwainControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadCommandBar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TwainControl1 As DTI.ImageMan.Twain.TwainControl
    Private WithEvents viewer1 As DTI.ImageMan.Winforms.Viewer
    Friend WithEvents RadCommandBar1 As Telerik.WinControls.UI.RadCommandBar
    Friend WithEvents CommandBarRowElement1 As Telerik.WinControls.UI.CommandBarRowElement
    Friend WithEvents CommandBarStripElement1 As Telerik.WinControls.UI.CommandBarStripElement
    Friend WithEvents uxDocFirstPage As Telerik.WinControls.UI.CommandBarButton
    Friend WithEvents uxDocPagePrevious As Telerik.WinControls.UI.CommandBarButton
    Friend WithEvents CommandBarSeparator1 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents uxDocPageTotal As Telerik.WinControls.UI.CommandBarLabel
    Friend WithEvents CommandBarSeparator2 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents uxDocNextPage As Telerik.WinControls.UI.CommandBarButton
    Friend WithEvents uxDocLastPage As Telerik.WinControls.UI.CommandBarButton
    Friend WithEvents CommandBarSeparator3 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents uxDocZoomInPage As Telerik.WinControls.UI.CommandBarButton
    Friend WithEvents uxDocZoomOutPage As Telerik.WinControls.UI.CommandBarButton
    Friend WithEvents CommandBarSeparator4 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents uxDocZoomManualLabel As Telerik.WinControls.UI.CommandBarLabel
    Friend WithEvents uxDocZoomManual As Telerik.WinControls.UI.CommandBarDropDownList
    Friend WithEvents CommandBarSeparator5 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents uxDocFitHeight As Telerik.WinControls.UI.CommandBarButton
    Friend WithEvents uxDocFitWidth As Telerik.WinControls.UI.CommandBarButton
    Friend WithEvents CommandBarSeparator6 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents uxDocRotateLeft As Telerik.WinControls.UI.CommandBarButton
    Friend WithEvents uxDocRotateRight As Telerik.WinControls.UI.CommandBarButton
    Friend WithEvents uxScan As Telerik.WinControls.UI.CommandBarButton
    Friend WithEvents CommandBarSeparator7 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents uxSelectScanner As Telerik.WinControls.UI.CommandBarButton
    Friend WithEvents CommandBarSeparator8 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents CommandBarSeparator9 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents uxSaveImage As Telerik.WinControls.UI.CommandBarButton
End Class
