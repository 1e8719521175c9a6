<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BrariZaMenu
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BrariZaMenu))
        Me.CommandBarRowElement1 = New Telerik.WinControls.UI.CommandBarRowElement()
        Me.CommandBarStripElement1 = New Telerik.WinControls.UI.CommandBarStripElement()
        Me.uxServicesGateway = New Telerik.WinControls.UI.CommandBarButton()
        Me.CommandBarSeparator1 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.uxTitleSearch = New Telerik.WinControls.UI.CommandBarButton()
        Me.CommandBarSeparator2 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.uxCplJackets = New Telerik.WinControls.UI.CommandBarButton()
        Me.CommandBarSeparator3 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.uxLienSearch = New Telerik.WinControls.UI.CommandBarButton()
        Me.CommandBarSeparator4 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.uxSurvey = New Telerik.WinControls.UI.CommandBarButton()
        Me.CommandBarSeparator5 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.uxErecording = New Telerik.WinControls.UI.CommandBarButton()
        Me.CommandBarSeparator6 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.uxInformant = New Telerik.WinControls.UI.CommandBarButton()
        Me.CommandBarSeparator7 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.uxOrderExpress = New Telerik.WinControls.UI.CommandBarButton()
        Me.CommandBarSeparator8 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.uxNotaryLoop = New Telerik.WinControls.UI.CommandBarButton()
        Me.CommandBarSeparator10 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.uxPayoffTracking = New Telerik.WinControls.UI.CommandBarButton()
        Me.CommandBarSeparator9 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.uxTitleCurative = New Telerik.WinControls.UI.CommandBarButton()
        Me.CommandBarSeparator11 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.uxShippingLabels = New Telerik.WinControls.UI.CommandBarButton()
        Me.CommandBarSeparator15 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.uxFlHomestead = New Telerik.WinControls.UI.CommandBarButton()
        Me.CommandBarSeparator16 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.uxSpeedText = New Telerik.WinControls.UI.CommandBarButton()
        Me.CommandBarSeparator17 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.uxPreDocs = New Telerik.WinControls.UI.CommandBarButton()
        Me.CommandBarSeparator18 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.uxDigitalDocs = New Telerik.WinControls.UI.CommandBarButton()
        Me.CommandBarSeparator19 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.uxTaxCert = New Telerik.WinControls.UI.CommandBarButton()
        Me.CommandBarSeparator12 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.uxHoaID = New Telerik.WinControls.UI.CommandBarButton()
        Me.CommandBarSeparator13 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.RadCommandBar1 = New Telerik.WinControls.UI.RadCommandBar()
        Me.CommandBarRowElement2 = New Telerik.WinControls.UI.CommandBarRowElement()
        CType(Me.RadCommandBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CommandBarRowElement1
        '
        Me.CommandBarRowElement1.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.CommandBarRowElement1.MinSize = New System.Drawing.Size(11, 13)
        Me.CommandBarRowElement1.Name = "CommandBarRowElement1"
        Me.CommandBarRowElement1.Strips.AddRange(New Telerik.WinControls.UI.CommandBarStripElement() {Me.CommandBarStripElement1})
        Me.CommandBarRowElement1.Text = ""
        Me.CommandBarRowElement1.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        '
        'CommandBarStripElement1
        '
        Me.CommandBarStripElement1.AutoSize = False
        Me.CommandBarStripElement1.Bounds = New System.Drawing.Rectangle(0, 0, 1097, 66)
        Me.CommandBarStripElement1.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.CommandBarStripElement1.DisplayName = "CommandBarStripElement1"
        Me.CommandBarStripElement1.FitToSizeMode = Telerik.WinControls.RadFitToSizeMode.FitToParentContent
        Me.CommandBarStripElement1.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.CommandBarStripElement1.Items.AddRange(New Telerik.WinControls.UI.RadCommandBarBaseItem() {Me.uxServicesGateway, Me.CommandBarSeparator1, Me.uxTitleSearch, Me.CommandBarSeparator2, Me.uxCplJackets, Me.CommandBarSeparator3, Me.uxLienSearch, Me.CommandBarSeparator4, Me.uxSurvey, Me.CommandBarSeparator5, Me.uxErecording, Me.CommandBarSeparator6, Me.uxInformant, Me.CommandBarSeparator7, Me.uxOrderExpress, Me.CommandBarSeparator8, Me.uxNotaryLoop, Me.CommandBarSeparator10, Me.uxPayoffTracking, Me.CommandBarSeparator9, Me.uxTitleCurative, Me.CommandBarSeparator11, Me.uxShippingLabels, Me.CommandBarSeparator15, Me.uxFlHomestead, Me.CommandBarSeparator16, Me.uxSpeedText, Me.CommandBarSeparator17, Me.uxPreDocs, Me.CommandBarSeparator18, Me.uxDigitalDocs, Me.CommandBarSeparator19, Me.uxTaxCert, Me.CommandBarSeparator12, Me.uxHoaID, Me.CommandBarSeparator13})
        Me.CommandBarStripElement1.Margin = New System.Windows.Forms.Padding(0)
        Me.CommandBarStripElement1.Name = "CommandBarStripElement1"
        Me.CommandBarStripElement1.OverflowMenuMaxSize = New System.Drawing.Size(114, 0)
        Me.CommandBarStripElement1.OverflowMenuMinSize = New System.Drawing.Size(21, 13)
        Me.CommandBarStripElement1.Padding = New System.Windows.Forms.Padding(2)
        Me.CommandBarStripElement1.StretchHorizontally = True
        Me.CommandBarStripElement1.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        '
        'uxServicesGateway
        '
        Me.uxServicesGateway.AutoSize = False
        Me.uxServicesGateway.AutoSizeMode = Telerik.WinControls.RadAutoSizeMode.FitToAvailableSize
        Me.uxServicesGateway.Bounds = New System.Drawing.Rectangle(0, 0, 70, 62)
        Me.uxServicesGateway.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.uxServicesGateway.DisplayName = "CommandBarButton1"
        Me.uxServicesGateway.DrawText = True
        Me.uxServicesGateway.Image = CType(resources.GetObject("uxServicesGateway.Image"), System.Drawing.Image)
        Me.uxServicesGateway.MinSize = New System.Drawing.Size(21, 33)
        Me.uxServicesGateway.Name = "uxServicesGateway"
        Me.uxServicesGateway.Text = "Gateway"
        Me.uxServicesGateway.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.uxServicesGateway.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        '
        'CommandBarSeparator1
        '
        Me.CommandBarSeparator1.DisplayName = "CommandBarSeparator1"
        Me.CommandBarSeparator1.Name = "CommandBarSeparator1"
        Me.CommandBarSeparator1.VisibleInOverflowMenu = False
        '
        'uxTitleSearch
        '
        Me.uxTitleSearch.AutoSize = False
        Me.uxTitleSearch.AutoSizeMode = Telerik.WinControls.RadAutoSizeMode.FitToAvailableSize
        Me.uxTitleSearch.Bounds = New System.Drawing.Rectangle(0, 0, 70, 62)
        Me.uxTitleSearch.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.uxTitleSearch.DisplayName = "CommandBarButton1"
        Me.uxTitleSearch.DrawText = True
        Me.uxTitleSearch.Image = CType(resources.GetObject("uxTitleSearch.Image"), System.Drawing.Image)
        Me.uxTitleSearch.MinSize = New System.Drawing.Size(30, 15)
        Me.uxTitleSearch.Name = "uxTitleSearch"
        Me.uxTitleSearch.Text = "TitleSearch"
        Me.uxTitleSearch.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.uxTitleSearch.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        '
        'CommandBarSeparator2
        '
        Me.CommandBarSeparator2.DisplayName = "CommandBarSeparator2"
        Me.CommandBarSeparator2.Name = "CommandBarSeparator2"
        Me.CommandBarSeparator2.VisibleInOverflowMenu = False
        '
        'uxCplJackets
        '
        Me.uxCplJackets.AutoSize = False
        Me.uxCplJackets.AutoSizeMode = Telerik.WinControls.RadAutoSizeMode.FitToAvailableSize
        Me.uxCplJackets.Bounds = New System.Drawing.Rectangle(0, 0, 70, 62)
        Me.uxCplJackets.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.uxCplJackets.DisplayName = "CommandBarButton1"
        Me.uxCplJackets.DrawText = True
        Me.uxCplJackets.Image = CType(resources.GetObject("uxCplJackets.Image"), System.Drawing.Image)
        Me.uxCplJackets.Name = "uxCplJackets"
        Me.uxCplJackets.Text = "CPL / Jackets"
        Me.uxCplJackets.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.uxCplJackets.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        '
        'CommandBarSeparator3
        '
        Me.CommandBarSeparator3.DisplayName = "CommandBarSeparator3"
        Me.CommandBarSeparator3.Name = "CommandBarSeparator3"
        Me.CommandBarSeparator3.VisibleInOverflowMenu = False
        '
        'uxLienSearch
        '
        Me.uxLienSearch.AutoSize = False
        Me.uxLienSearch.AutoSizeMode = Telerik.WinControls.RadAutoSizeMode.FitToAvailableSize
        Me.uxLienSearch.Bounds = New System.Drawing.Rectangle(0, 0, 70, 62)
        Me.uxLienSearch.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.uxLienSearch.DisplayName = "CommandBarButton1"
        Me.uxLienSearch.DrawText = True
        Me.uxLienSearch.Image = CType(resources.GetObject("uxLienSearch.Image"), System.Drawing.Image)
        Me.uxLienSearch.Name = "uxLienSearch"
        Me.uxLienSearch.Text = "Lien Search"
        Me.uxLienSearch.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.uxLienSearch.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        '
        'CommandBarSeparator4
        '
        Me.CommandBarSeparator4.DisplayName = "CommandBarSeparator4"
        Me.CommandBarSeparator4.Name = "CommandBarSeparator4"
        Me.CommandBarSeparator4.VisibleInOverflowMenu = False
        '
        'uxSurvey
        '
        Me.uxSurvey.AutoSize = False
        Me.uxSurvey.AutoSizeMode = Telerik.WinControls.RadAutoSizeMode.FitToAvailableSize
        Me.uxSurvey.Bounds = New System.Drawing.Rectangle(0, 0, 70, 62)
        Me.uxSurvey.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.uxSurvey.DisplayName = "CommandBarButton1"
        Me.uxSurvey.DrawText = True
        Me.uxSurvey.Image = CType(resources.GetObject("uxSurvey.Image"), System.Drawing.Image)
        Me.uxSurvey.Name = "uxSurvey"
        Me.uxSurvey.Text = "Survey"
        Me.uxSurvey.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.uxSurvey.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        '
        'CommandBarSeparator5
        '
        Me.CommandBarSeparator5.DisplayName = "CommandBarSeparator5"
        Me.CommandBarSeparator5.Name = "CommandBarSeparator5"
        Me.CommandBarSeparator5.VisibleInOverflowMenu = False
        '
        'uxErecording
        '
        Me.uxErecording.AutoSize = False
        Me.uxErecording.AutoSizeMode = Telerik.WinControls.RadAutoSizeMode.FitToAvailableSize
        Me.uxErecording.Bounds = New System.Drawing.Rectangle(0, 0, 70, 62)
        Me.uxErecording.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.uxErecording.DisplayName = "eRecording"
        Me.uxErecording.DrawText = True
        Me.uxErecording.Image = CType(resources.GetObject("uxErecording.Image"), System.Drawing.Image)
        Me.uxErecording.Name = "uxErecording"
        Me.uxErecording.Text = "eRecording"
        Me.uxErecording.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.uxErecording.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        '
        'CommandBarSeparator6
        '
        Me.CommandBarSeparator6.DisplayName = "CommandBarSeparator6"
        Me.CommandBarSeparator6.Name = "CommandBarSeparator6"
        Me.CommandBarSeparator6.VisibleInOverflowMenu = False
        '
        'uxInformant
        '
        Me.uxInformant.AutoSize = False
        Me.uxInformant.AutoSizeMode = Telerik.WinControls.RadAutoSizeMode.FitToAvailableSize
        Me.uxInformant.Bounds = New System.Drawing.Rectangle(0, 0, 70, 62)
        Me.uxInformant.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.uxInformant.DisplayName = "CommandBarButton1"
        Me.uxInformant.DrawFill = True
        Me.uxInformant.DrawImage = True
        Me.uxInformant.DrawText = True
        Me.uxInformant.Image = CType(resources.GetObject("uxInformant.Image"), System.Drawing.Image)
        Me.uxInformant.Name = "uxInformant"
        Me.uxInformant.Text = "Informant"
        Me.uxInformant.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.uxInformant.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        '
        'CommandBarSeparator7
        '
        Me.CommandBarSeparator7.DisplayName = "CommandBarSeparator7"
        Me.CommandBarSeparator7.Name = "CommandBarSeparator7"
        Me.CommandBarSeparator7.VisibleInOverflowMenu = False
        '
        'uxOrderExpress
        '
        Me.uxOrderExpress.AutoSize = False
        Me.uxOrderExpress.AutoSizeMode = Telerik.WinControls.RadAutoSizeMode.FitToAvailableSize
        Me.uxOrderExpress.Bounds = New System.Drawing.Rectangle(0, 0, 75, 62)
        Me.uxOrderExpress.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.uxOrderExpress.DisplayName = "CommandBarButton2"
        Me.uxOrderExpress.DrawText = True
        Me.uxOrderExpress.Image = CType(resources.GetObject("uxOrderExpress.Image"), System.Drawing.Image)
        Me.uxOrderExpress.Name = "uxOrderExpress"
        Me.uxOrderExpress.Text = "Order Express"
        Me.uxOrderExpress.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.uxOrderExpress.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        '
        'CommandBarSeparator8
        '
        Me.CommandBarSeparator8.DisplayName = "CommandBarSeparator8"
        Me.CommandBarSeparator8.Name = "CommandBarSeparator8"
        Me.CommandBarSeparator8.VisibleInOverflowMenu = False
        '
        'uxNotaryLoop
        '
        Me.uxNotaryLoop.AutoSize = False
        Me.uxNotaryLoop.AutoSizeMode = Telerik.WinControls.RadAutoSizeMode.FitToAvailableSize
        Me.uxNotaryLoop.Bounds = New System.Drawing.Rectangle(0, 0, 70, 62)
        Me.uxNotaryLoop.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.uxNotaryLoop.DisplayName = "CommandBarButton3"
        Me.uxNotaryLoop.DrawText = True
        Me.uxNotaryLoop.Image = CType(resources.GetObject("uxNotaryLoop.Image"), System.Drawing.Image)
        Me.uxNotaryLoop.Name = "uxNotaryLoop"
        Me.uxNotaryLoop.Text = "Notary Loop"
        Me.uxNotaryLoop.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.uxNotaryLoop.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        '
        'CommandBarSeparator10
        '
        Me.CommandBarSeparator10.DisplayName = "CommandBarSeparator10"
        Me.CommandBarSeparator10.Name = "CommandBarSeparator10"
        Me.CommandBarSeparator10.VisibleInOverflowMenu = False
        '
        'uxPayoffTracking
        '
        Me.uxPayoffTracking.AutoSize = False
        Me.uxPayoffTracking.AutoSizeMode = Telerik.WinControls.RadAutoSizeMode.FitToAvailableSize
        Me.uxPayoffTracking.Bounds = New System.Drawing.Rectangle(0, 0, 70, 62)
        Me.uxPayoffTracking.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.uxPayoffTracking.DisplayName = "CommandBarButton4"
        Me.uxPayoffTracking.DrawText = True
        Me.uxPayoffTracking.Image = CType(resources.GetObject("uxPayoffTracking.Image"), System.Drawing.Image)
        Me.uxPayoffTracking.Name = "uxPayoffTracking"
        Me.uxPayoffTracking.Text = "Payoff"
        Me.uxPayoffTracking.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.uxPayoffTracking.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        '
        'CommandBarSeparator9
        '
        Me.CommandBarSeparator9.DisplayName = "CommandBarSeparator9"
        Me.CommandBarSeparator9.Name = "CommandBarSeparator9"
        Me.CommandBarSeparator9.VisibleInOverflowMenu = False
        '
        'uxTitleCurative
        '
        Me.uxTitleCurative.AutoSize = False
        Me.uxTitleCurative.Bounds = New System.Drawing.Rectangle(0, 0, 70, 62)
        Me.uxTitleCurative.DisplayName = "CommandBarButton1"
        Me.uxTitleCurative.DrawText = True
        Me.uxTitleCurative.Image = My.Resources.Resources.Titlecurative
        Me.uxTitleCurative.Name = "uxTitleCurative"
        Me.uxTitleCurative.Text = "Title Curative"
        Me.uxTitleCurative.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'CommandBarSeparator11
        '
        Me.CommandBarSeparator11.DisplayName = "CommandBarSeparator11"
        Me.CommandBarSeparator11.Name = "CommandBarSeparator11"
        Me.CommandBarSeparator11.VisibleInOverflowMenu = False
        '
        'uxShippingLabels
        '
        Me.uxShippingLabels.AutoSize = False
        Me.uxShippingLabels.Bounds = New System.Drawing.Rectangle(0, 0, 70, 62)
        Me.uxShippingLabels.DisplayName = "CommandBarButton1"
        Me.uxShippingLabels.DrawText = True
        Me.uxShippingLabels.Image = My.Resources.Resources.shippinglabels
        Me.uxShippingLabels.Name = "uxShippingLabels"
        Me.uxShippingLabels.Text = "Shipping"
        Me.uxShippingLabels.TextAlignment = System.Drawing.ContentAlignment.BottomCenter
        Me.uxShippingLabels.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'CommandBarSeparator15
        '
        Me.CommandBarSeparator15.DisplayName = "CommandBarSeparator15"
        Me.CommandBarSeparator15.Name = "CommandBarSeparator15"
        Me.CommandBarSeparator15.VisibleInOverflowMenu = False
        '
        'uxFlHomestead
        '
        Me.uxFlHomestead.AutoSize = False
        Me.uxFlHomestead.Bounds = New System.Drawing.Rectangle(0, 0, 70, 62)
        Me.uxFlHomestead.DisplayName = "CommandBarButton1"
        Me.uxFlHomestead.DrawText = True
        Me.uxFlHomestead.Image = My.Resources.Resources.homestead
        Me.uxFlHomestead.Name = "uxFlHomestead"
        Me.uxFlHomestead.Text = "FL Homestead"
        Me.uxFlHomestead.TextAlignment = System.Drawing.ContentAlignment.BottomCenter
        Me.uxFlHomestead.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'CommandBarSeparator16
        '
        Me.CommandBarSeparator16.DisplayName = "CommandBarSeparator16"
        Me.CommandBarSeparator16.Name = "CommandBarSeparator16"
        Me.CommandBarSeparator16.VisibleInOverflowMenu = False
        '
        'uxSpeedText
        '
        Me.uxSpeedText.AutoSize = False
        Me.uxSpeedText.Bounds = New System.Drawing.Rectangle(0, 0, 70, 62)
        Me.uxSpeedText.DisplayName = "CommandBarButton5"
        Me.uxSpeedText.DrawText = True
        Me.uxSpeedText.Image = My.Resources.Resources.speedtext
        Me.uxSpeedText.Name = "uxSpeedText"
        Me.uxSpeedText.Text = "SpeedText"
        Me.uxSpeedText.TextAlignment = System.Drawing.ContentAlignment.BottomCenter
        Me.uxSpeedText.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'CommandBarSeparator17
        '
        Me.CommandBarSeparator17.DisplayName = "CommandBarSeparator17"
        Me.CommandBarSeparator17.Name = "CommandBarSeparator17"
        Me.CommandBarSeparator17.VisibleInOverflowMenu = False
        '
        'uxPreDocs
        '
        Me.uxPreDocs.AutoSize = False
        Me.uxPreDocs.Bounds = New System.Drawing.Rectangle(0, 0, 70, 62)
        Me.uxPreDocs.DisplayName = "CommandBarButton1"
        Me.uxPreDocs.DrawText = True
        Me.uxPreDocs.Image = My.Resources.Resources.predocs
        Me.uxPreDocs.Name = "uxPreDocs"
        Me.uxPreDocs.Text = "Predocs"
        Me.uxPreDocs.TextAlignment = System.Drawing.ContentAlignment.BottomCenter
        Me.uxPreDocs.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'CommandBarSeparator18
        '
        Me.CommandBarSeparator18.DisplayName = "CommandBarSeparator18"
        Me.CommandBarSeparator18.Name = "CommandBarSeparator18"
        Me.CommandBarSeparator18.VisibleInOverflowMenu = False
        '
        'uxDigitalDocs
        '
        Me.uxDigitalDocs.AutoSize = False
        Me.uxDigitalDocs.Bounds = New System.Drawing.Rectangle(0, 0, 70, 62)
        Me.uxDigitalDocs.DisplayName = "CommandBarButton2"
        Me.uxDigitalDocs.DrawText = True
        Me.uxDigitalDocs.Image = My.Resources.Resources.wiresafe
        Me.uxDigitalDocs.Name = "uxDigitalDocs"
        Me.uxDigitalDocs.Text = "Digital Docs"
        Me.uxDigitalDocs.TextAlignment = System.Drawing.ContentAlignment.BottomCenter
        Me.uxDigitalDocs.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'CommandBarSeparator19
        '
        Me.CommandBarSeparator19.DisplayName = "CommandBarSeparator19"
        Me.CommandBarSeparator19.Name = "CommandBarSeparator19"
        Me.CommandBarSeparator19.VisibleInOverflowMenu = False
        '
        'uxTaxCert
        '
        Me.uxTaxCert.AutoSize = False
        Me.uxTaxCert.Bounds = New System.Drawing.Rectangle(0, 0, 70, 62)
        Me.uxTaxCert.DisplayName = "CommandBarButton2"
        Me.uxTaxCert.DrawText = True
        Me.uxTaxCert.Image = My.Resources.Resources.taxcert
        Me.uxTaxCert.Name = "uxTaxCert"
        Me.uxTaxCert.Text = "Tax Cert."
        Me.uxTaxCert.TextAlignment = System.Drawing.ContentAlignment.BottomCenter
        Me.uxTaxCert.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'CommandBarSeparator12
        '
        Me.CommandBarSeparator12.DisplayName = "CommandBarSeparator12"
        Me.CommandBarSeparator12.Name = "CommandBarSeparator12"
        Me.CommandBarSeparator12.VisibleInOverflowMenu = False
        '
        'uxHoaID
        '
        Me.uxHoaID.AutoSize = False
        Me.uxHoaID.Bounds = New System.Drawing.Rectangle(0, 0, 70, 62)
        Me.uxHoaID.DisplayName = "CommandBarButton3"
        Me.uxHoaID.DrawText = True
        Me.uxHoaID.Image = CType(resources.GetObject("uxHoaID.Image"), System.Drawing.Image)
        Me.uxHoaID.Name = "uxHoaID"
        Me.uxHoaID.Text = "HOAID"
        Me.uxHoaID.TextAlignment = System.Drawing.ContentAlignment.BottomCenter
        Me.uxHoaID.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'CommandBarSeparator13
        '
        Me.CommandBarSeparator13.DisplayName = "CommandBarSeparator13"
        Me.CommandBarSeparator13.Name = "CommandBarSeparator13"
        Me.CommandBarSeparator13.VisibleInOverflowMenu = False
        '
        'RadCommandBar1
        '
        Me.RadCommandBar1.Dock = System.Windows.Forms.DockStyle.Top
        Me.RadCommandBar1.Location = New System.Drawing.Point(0, 0)
        Me.RadCommandBar1.Margin = New System.Windows.Forms.Padding(2)
        Me.RadCommandBar1.Name = "RadCommandBar1"
        Me.RadCommandBar1.Rows.AddRange(New Telerik.WinControls.UI.CommandBarRowElement() {Me.CommandBarRowElement1, Me.CommandBarRowElement2})
        Me.RadCommandBar1.Size = New System.Drawing.Size(1097, 121)
        Me.RadCommandBar1.TabIndex = 0
        '
        'CommandBarRowElement2
        '
        Me.CommandBarRowElement2.MinSize = New System.Drawing.Size(11, 13)
        Me.CommandBarRowElement2.Name = "CommandBarRowElement2"
        '
        'BrariZaMenu
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.Controls.Add(Me.RadCommandBar1)
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.Name = "BrariZaMenu"
        Me.Size = New System.Drawing.Size(1097, 121)
        CType(Me.RadCommandBar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CommandBarRowElement1 As Telerik.WinControls.UI.CommandBarRowElement
    Friend WithEvents CommandBarStripElement1 As Telerik.WinControls.UI.CommandBarStripElement
    Friend WithEvents uxServicesGateway As Telerik.WinControls.UI.CommandBarButton
    Friend WithEvents uxTitleSearch As Telerik.WinControls.UI.CommandBarButton
    Friend WithEvents uxCplJackets As Telerik.WinControls.UI.CommandBarButton
    Friend WithEvents uxLienSearch As Telerik.WinControls.UI.CommandBarButton
    Friend WithEvents uxSurvey As Telerik.WinControls.UI.CommandBarButton
    Friend WithEvents uxErecording As Telerik.WinControls.UI.CommandBarButton
    Friend WithEvents uxInformant As Telerik.WinControls.UI.CommandBarButton
    Friend WithEvents uxOrderExpress As Telerik.WinControls.UI.CommandBarButton
    Friend WithEvents uxNotaryLoop As Telerik.WinControls.UI.CommandBarButton
    Friend WithEvents uxPayoffTracking As Telerik.WinControls.UI.CommandBarButton
    Friend WithEvents RadCommandBar1 As Telerik.WinControls.UI.RadCommandBar
    Friend WithEvents CommandBarRowElement2 As Telerik.WinControls.UI.CommandBarRowElement
    Friend WithEvents CommandBarSeparator1 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents CommandBarSeparator2 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents CommandBarSeparator3 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents CommandBarSeparator4 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents CommandBarSeparator5 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents CommandBarSeparator6 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents CommandBarSeparator7 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents CommandBarSeparator8 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents CommandBarSeparator10 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents CommandBarSeparator9 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents uxTitleCurative As Telerik.WinControls.UI.CommandBarButton
    Friend WithEvents CommandBarSeparator11 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents uxTaxCert As Telerik.WinControls.UI.CommandBarButton
    Friend WithEvents CommandBarSeparator12 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents uxHoaID As Telerik.WinControls.UI.CommandBarButton
    Friend WithEvents CommandBarSeparator13 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents uxSpeedText As Telerik.WinControls.UI.CommandBarButton
    Friend WithEvents CommandBarSeparator15 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents uxShippingLabels As Telerik.WinControls.UI.CommandBarButton
    Friend WithEvents CommandBarSeparator16 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents uxFlHomestead As Telerik.WinControls.UI.CommandBarButton
    Friend WithEvents CommandBarSeparator17 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents uxPreDocs As Telerik.WinControls.UI.CommandBarButton
    Friend WithEvents CommandBarSeparator18 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents uxDigitalDocs As Telerik.WinControls.UI.CommandBarButton
    Friend WithEvents CommandBarSeparator19 As Telerik.WinControls.UI.CommandBarSeparator
End Class
