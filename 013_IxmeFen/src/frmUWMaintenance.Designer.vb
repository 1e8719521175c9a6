Partial Friend Class frmUWMaintenance
    Inherits Telerik.WinControls.UI.RadForm

    Public WithEvents mnuFileDeleteRateTable As Telerik.WinControls.UI.RadMenuItem
    Public WithEvents mnuFileExitSep As Telerik.WinControls.UI.RadMenuSeparatorItem
    Public WithEvents mnuFileExit As Telerik.WinControls.UI.RadMenuItem
    Public WithEvents mnuFile As Telerik.WinControls.UI.RadMenuItem
    Public WithEvents mnuEditRemittance As Telerik.WinControls.UI.RadMenuItem
    Public WithEvents mnuEditEndorsements As Telerik.WinControls.UI.RadMenuItem
    Public WithEvents mnuEditInventory As Telerik.WinControls.UI.RadMenuItem
    Public WithEvents mnuEdit As Telerik.WinControls.UI.RadMenuItem
    Public WithEvents mnuHelpContents As Telerik.WinControls.UI.RadMenuItem
    Public WithEvents mnuHelpIndex As Telerik.WinControls.UI.RadMenuItem
    Public WithEvents mnuHelpSearch As Telerik.WinControls.UI.RadMenuItem
    Public WithEvents mnuHelp As Telerik.WinControls.UI.RadMenuItem
    Public WithEvents MainMenu1 As Telerik.WinControls.UI.RadMenu
    Public WithEvents cmbUWStates As Telerik.WinControls.UI.RadDropDownList
    Public WithEvents cmbUWStateAreas As Telerik.WinControls.UI.RadDropDownList
    Public WithEvents lstUWNames As Telerik.WinControls.UI.RadListView
    Public WithEvents chkMakeRemittanceCheckToUW As Telerik.WinControls.UI.RadCheckBox
    Public WithEvents cboAddState As Telerik.WinControls.UI.RadDropDownList
    Public WithEvents cboUWStateAddress As Telerik.WinControls.UI.RadDropDownList
    Public WithEvents lstUWStateAreas As Telerik.WinControls.UI.RadListView
    Public WithEvents fraAreasOfOperation As Telerik.WinControls.UI.RadGroupBox
    Public WithEvents lstUWStates As Telerik.WinControls.UI.RadListView
    Public WithEvents fraStatesOfOperation As Telerik.WinControls.UI.RadGroupBox
    Public WithEvents fraUnderwriters As Telerik.WinControls.UI.RadGroupBox
End Class
