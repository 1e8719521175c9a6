Partial Class EmailForm
    Inherits Telerik.WinControls.UI.RadForm

    Private WithEvents ItalicToggleButton As Telerik.WinControls.UI.CommandBarToggleButton
    Private WithEvents UnderlineToggleButton As Telerik.WinControls.UI.CommandBarToggleButton
    Private WithEvents StrikeThruToggleButton As Telerik.WinControls.UI.CommandBarToggleButton
    Friend WithEvents CommandBarSeparator5 As Telerik.WinControls.UI.CommandBarSeparator
    Private WithEvents FontColorDialogButton As Telerik.WinControls.UI.CommandBarButton
    Private WithEvents CommandBarSeparator19 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents FontBackColorDialogButton As Telerik.WinControls.UI.CommandBarButton
    Friend WithEvents CommandBarSeparator6 As Telerik.WinControls.UI.CommandBarSeparator
    Private WithEvents AlignLeftToggleButton As Telerik.WinControls.UI.CommandBarToggleButton
    Private WithEvents AlignCenterToggleButton As Telerik.WinControls.UI.CommandBarToggleButton
    Private WithEvents AlignRightToggleButton As Telerik.WinControls.UI.CommandBarToggleButton
    Private WithEvents AlignJustifyToggleButton As Telerik.WinControls.UI.CommandBarToggleButton
    Friend WithEvents CommandBarSeparator7 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents ImageButton As Telerik.WinControls.UI.CommandBarButton
    Friend WithEvents btnTemplate As Telerik.WinControls.UI.RadButton
    Friend WithEvents ckSecure As Telerik.WinControls.UI.RadCheckBox
End Class
