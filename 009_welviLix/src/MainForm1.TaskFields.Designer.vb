Partial Class MainForm1
    Inherits Telerik.WinControls.UI.RadForm

    Friend WithEvents btnRefreshLastfiles As Telerik.WinControls.UI.RadButton
    Friend WithEvents btnFileNumRefresh As Telerik.WinControls.UI.RadButton
    Friend WithEvents txtFileNum As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents uxPreviousFiles As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents uxRefreshLastFiles As Telerik.WinControls.UI.RadButton
    Friend WithEvents RadLabel22 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxAssignedTasks As Telerik.WinControls.UI.RadPageViewPage
    Friend WithEvents RadGroupBox2 As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents btnRefreshMyAssignedTasks As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxSupervisorView As Telerik.WinControls.UI.RadPageViewPage
    Friend WithEvents uxSupervisorgrid As Telerik.WinControls.UI.RadGridView
    Friend WithEvents templateSupervisorAreas As Telerik.WinControls.UI.GridViewTemplate
    Friend WithEvents RadGroupBox3 As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents uxShowAssignedFiles As Telerik.WinControls.UI.RadRadioButton
    Friend WithEvents uxShowUnassignedFiles As Telerik.WinControls.UI.RadRadioButton
    Friend WithEvents btnRefreshSupervisorView As Telerik.WinControls.UI.RadButton
    Friend WithEvents RadLabel23 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxMyAssignedFilesWaitingBar As Telerik.WinControls.UI.RadWaitingBar
    Friend WithEvents DotsRingWaitingBarIndicatorElement8 As Telerik.WinControls.UI.DotsRingWaitingBarIndicatorElement
    Friend WithEvents btnWorkflowAdmin As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxByFile As Telerik.WinControls.UI.RadRadioButton
    Friend WithEvents uxByTask As Telerik.WinControls.UI.RadRadioButton
    Friend WithEvents uxMyAssignedTasks As Telerik.WinControls.UI.RadGridView
    Friend WithEvents popUpAddTask As Telerik.WinControls.UI.RadPopupContainer
    Friend WithEvents uxAddTask As Telerik.WinControls.UI.RadPopupEditor
    Friend WithEvents RadLabel27 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel26 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel25 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents txtTaskDescOthertask As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel24 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents btnAddOtherTask As Telerik.WinControls.UI.RadButton
    Friend WithEvents txtFileNumOtherTask As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uxAssignedToOtherTask As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents uxONeedBy As Telerik.WinControls.UI.RadDateTimePicker
    Friend WithEvents uxTasksCreatedbyme As Telerik.WinControls.UI.RadRadioButton
    Friend WithEvents uxDaysFilter As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents uxSVCompletedFiles As Telerik.WinControls.UI.RadRadioButton
    Friend WithEvents uxMyCompletedFiles As Telerik.WinControls.UI.RadRadioButton
    Friend WithEvents btnExporttoExcel As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxMyAssignedFiles As Telerik.WinControls.UI.RadGridView
End Class
