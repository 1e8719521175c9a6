Partial Class DocsPanelControl
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents uxDocsGrid As DragAndDropRadGrid
    Friend WithEvents uxEmailsGrid As Telerik.WinControls.UI.RadGridView
    Friend WithEvents uxMainSplitter As Telerik.WinControls.UI.RadSplitContainer
    Friend WithEvents SplitPanel1 As Telerik.WinControls.UI.SplitPanel
    Friend WithEvents uxDocListsSplitter As Telerik.WinControls.UI.RadSplitContainer
    Friend WithEvents SplitPanel3 As Telerik.WinControls.UI.SplitPanel
    Friend WithEvents SplitPanel4 As Telerik.WinControls.UI.SplitPanel
    Friend WithEvents SplitPanel2 As Telerik.WinControls.UI.SplitPanel
    Friend WithEvents uxViewerPageView As Telerik.WinControls.UI.RadPageView
    Friend WithEvents RadCommandBar1 As Telerik.WinControls.UI.RadCommandBar
    Friend WithEvents CommandBarRowElement2 As Telerik.WinControls.UI.CommandBarRowElement
    Friend WithEvents CommandBarStripElement2 As Telerik.WinControls.UI.CommandBarStripElement
    Friend WithEvents uxNewEmails As Telerik.WinControls.UI.CommandBarButton
    Friend WithEvents CommandBarSeparator8 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents uxOpenEmail As Telerik.WinControls.UI.CommandBarButton
    Friend WithEvents CommandBarSeparator9 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents uxDeleteEmail As Telerik.WinControls.UI.CommandBarButton
    Friend WithEvents CommandBarSeparator10 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents xRefreshEmails As Telerik.WinControls.UI.CommandBarButton
    Friend WithEvents CommandBarSeparator12 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents uxDocsCommandBar As Telerik.WinControls.UI.RadCommandBar
    Friend WithEvents CommandBarRowElement1 As Telerik.WinControls.UI.CommandBarRowElement
    Friend WithEvents CommandBarStripElement1 As Telerik.WinControls.UI.CommandBarStripElement
    Friend WithEvents uxNewDocument As Telerik.WinControls.UI.CommandBarButton
    Friend WithEvents CommandBarSeparator1 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents uxOpenDocument As Telerik.WinControls.UI.CommandBarButton
    Friend WithEvents CommandBarSeparator2 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents uxDeleteDocument As Telerik.WinControls.UI.CommandBarButton
    Friend WithEvents CommandBarSeparator3 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents uxRenameDocument As Telerik.WinControls.UI.CommandBarButton
    Friend WithEvents CommandBarSeparator4 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents uxRefreshList As Telerik.WinControls.UI.CommandBarButton
    Friend WithEvents CommandBarSeparator5 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents CommandBarSeparator6 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents uxSimplifile As Telerik.WinControls.UI.CommandBarButton
    Friend WithEvents CommandBarSeparator7 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents uxCombineDocuments As Telerik.WinControls.UI.CommandBarButton
    Friend WithEvents CommandBarSeparator11 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents uxScanButton As Telerik.WinControls.UI.CommandBarButton
    Friend WithEvents uxBrowseButton As Telerik.WinControls.UI.CommandBarButton
    Friend WithEvents CommandBarSeparator14 As Telerik.WinControls.UI.CommandBarSeparator
End Class
