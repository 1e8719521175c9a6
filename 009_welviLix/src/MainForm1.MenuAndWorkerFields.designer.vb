Partial Class MainForm1
    Inherits Telerik.WinControls.UI.RadForm

    Friend WithEvents rgMyAssignFiles As Telerik.WinControls.UI.RadGridView
    Friend WithEvents GridViewTemplate1 As Telerik.WinControls.UI.GridViewTemplate
    Friend WithEvents uxReassignFiles As Telerik.WinControls.UI.RadRadioButton
    Friend WithEvents uxSupervisorWaitingBar As Telerik.WinControls.UI.RadWaitingBar
    Friend WithEvents DotsRingWaitingBarIndicatorElement7 As Telerik.WinControls.UI.DotsRingWaitingBarIndicatorElement
    Friend WithEvents RadMenu1 As Telerik.WinControls.UI.RadMenu
    Friend WithEvents RadMenuItem2 As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents mnuExit As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents mnuoptions As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents mnuRemittance As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents mnuDownloaddocsfromCloud As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents mnuImportFiles As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents mnuMoveDocs As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents mnuRONAck As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents mnuEscrowTrax As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents mnuAddressBook As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents mnuePay As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents uxAllTasks As Telerik.WinControls.UI.RadRadioButton
    Friend WithEvents btnExport As Telerik.WinControls.UI.RadButton
    Friend WithEvents mnuReport As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents mnuEscrowOffReport As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents mnuCustTracker As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents TwainControl1 As DTI.ImageMan.Twain.TwainControl
    Friend WithEvents RadMenuItem3 As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents RadLabel28 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxRequiredFilter As Telerik.WinControls.UI.RadDropDownList
    Private WithEvents FilesOpenThread As System.ComponentModel.BackgroundWorker
    Private WithEvents NotificationsThread As System.ComponentModel.BackgroundWorker
    Private WithEvents BringdownsThread As System.ComponentModel.BackgroundWorker
    Private WithEvents _supervisorViewThread As System.ComponentModel.BackgroundWorker
#Disable Warning IDE1006 ' Naming Styles
    Private _CalendarItems As New List(Of CalendarItemsClass)
#Enable Warning IDE1006 ' Naming Styles
    Public Property CalendarItems As List(Of CalendarItemsClass)
        Get
            Return _CalendarItems
        End Get
        Set(value As List(Of CalendarItemsClass))
            _CalendarItems = value
        End Set
    End Property

End Class
