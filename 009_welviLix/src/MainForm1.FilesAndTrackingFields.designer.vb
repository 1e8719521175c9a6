Partial Class MainForm1
    Inherits Telerik.WinControls.UI.RadForm

    Friend WithEvents uxMainSplitContainer As Telerik.WinControls.UI.RadSplitContainer
    Friend WithEvents SplitPanel1 As Telerik.WinControls.UI.SplitPanel
    Friend WithEvents SplitPanel2 As Telerik.WinControls.UI.SplitPanel
    Friend WithEvents uxMainPageView As Telerik.WinControls.UI.RadPageView
    Friend WithEvents uxAllTrackingPage As Telerik.WinControls.UI.RadPageViewPage
    Friend WithEvents uxAllRequiredItemsPage As Telerik.WinControls.UI.RadPageViewPage
    Friend WithEvents uxCriticalItemsGridView As Telerik.WinControls.UI.RadGridView
    Friend WithEvents uxFileNumberGridView As Telerik.WinControls.UI.RadGridView
    Friend WithEvents uxTrackingGridView As Telerik.WinControls.UI.RadGridView
    Friend WithEvents uxTrackingAllLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxTrackingSortDropdown As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents uxTrackingUserDropdown As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents uxTrackingStatusDropdown As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents RadLabel5 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel4 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel3 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxCriticalItemsAllLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxCriticalItemsSortDropdown As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents uxCriticalItemsStatusDropdown As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents RadLabel7 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel6 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxFilesLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxFileNumberUserDropdown As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents uxFileNumberTextBox As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel2 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel1 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxTrackingAllTimer As System.Windows.Forms.Timer
    Friend WithEvents uxCriticalItemsAllTimer As System.Windows.Forms.Timer
    Friend WithEvents uxTrackingWaitingBar As Telerik.WinControls.UI.RadWaitingBar
    Friend WithEvents DotsRingWaitingBarIndicatorElement2 As Telerik.WinControls.UI.DotsRingWaitingBarIndicatorElement
    Friend WithEvents uxRequiredItemsWaitingBar As Telerik.WinControls.UI.RadWaitingBar
    Friend WithEvents DotsRingWaitingBarIndicatorElement1 As Telerik.WinControls.UI.DotsRingWaitingBarIndicatorElement
    Friend WithEvents ImageList1 As ImageList
    Friend WithEvents uxAddTracking As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxAddCriticalItem As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxFilesWaitingBar As Telerik.WinControls.UI.RadWaitingBar
    Friend WithEvents DotsRingWaitingBarIndicatorElement3 As Telerik.WinControls.UI.DotsRingWaitingBarIndicatorElement
    Friend WithEvents uxFileTypes As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents uxCriticalCheckbox As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents PictureBox1 As PictureBox
End Class
