Partial Class FileNumberInfo
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents uxMainFilePageView As Telerik.WinControls.UI.RadPageView
    Friend WithEvents uxTrackCritPageViewPage As Telerik.WinControls.UI.RadPageViewPage
    Friend WithEvents uxTrackingSplitContainer As Telerik.WinControls.UI.RadSplitContainer
    Friend WithEvents uxTrackingSplitPanel As Telerik.WinControls.UI.SplitPanel
    Friend WithEvents uxFileTrackingGridView As Telerik.WinControls.UI.RadGridView
    Friend WithEvents uxTrackingFileLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents SplitPanel1 As Telerik.WinControls.UI.SplitPanel
    Friend WithEvents uxTitleSearchDocumentsGridView As Telerik.WinControls.UI.RadGridView
    Friend WithEvents RadLabel2 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxRequiredItemsSplitPanel As Telerik.WinControls.UI.SplitPanel
    Friend WithEvents uxFileRequiredItemsGridView As Telerik.WinControls.UI.RadGridView
    Friend WithEvents uxCriticalItemsFileLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents SplitPanel2 As Telerik.WinControls.UI.SplitPanel
    Friend WithEvents uxLienSearchDocumentsGridView As Telerik.WinControls.UI.RadGridView
    Friend WithEvents RadLabel3 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxDocumentsPageViewPage As Telerik.WinControls.UI.RadPageViewPage
    Friend WithEvents uxDocumentsSplitContainer As Telerik.WinControls.UI.RadSplitContainer
    Friend WithEvents uxDocumentsSplitPanel As Telerik.WinControls.UI.SplitPanel
    Friend WithEvents uxDocsGrid As Telerik.WinControls.UI.RadGridView
    Friend WithEvents SplitPanel3 As Telerik.WinControls.UI.SplitPanel
    Friend WithEvents RadLabel4 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxEmailSplitPanel As Telerik.WinControls.UI.SplitPanel
    Friend WithEvents uxEmailsGrid As Telerik.WinControls.UI.RadGridView
    Friend WithEvents uxGatewayPageViewPage As Telerik.WinControls.UI.RadPageViewPage
    Friend WithEvents uxGatewaySplitContainer As Telerik.WinControls.UI.RadSplitContainer
    Friend WithEvents uxSurveyDocumentsGridView As Telerik.WinControls.UI.RadGridView
    Friend WithEvents uxDocsCommandBar As Telerik.WinControls.UI.RadCommandBar
    Friend WithEvents CommandBarRowElement1 As Telerik.WinControls.UI.CommandBarRowElement
    Friend WithEvents CommandBarStripElement1 As Telerik.WinControls.UI.CommandBarStripElement
    Friend WithEvents uxNewDocument As Telerik.WinControls.UI.CommandBarButton
    Friend WithEvents CommandBarSeparator1 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents uxBrowseButton As Telerik.WinControls.UI.CommandBarButton
    Friend WithEvents CommandBarSeparator14 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents uxOpenDocument As Telerik.WinControls.UI.CommandBarButton
    Friend WithEvents CommandBarSeparator2 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents uxDeleteDocument As Telerik.WinControls.UI.CommandBarButton
    Friend WithEvents CommandBarSeparator3 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents uxRenameDocument As Telerik.WinControls.UI.CommandBarButton
    Friend WithEvents CommandBarSeparator4 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents uxRefreshList As Telerik.WinControls.UI.CommandBarButton
    Friend WithEvents CommandBarSeparator13 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents uxDocumentCount As Telerik.WinControls.UI.CommandBarLabel
    Friend WithEvents RadCommandBar1 As Telerik.WinControls.UI.RadCommandBar
End Class
