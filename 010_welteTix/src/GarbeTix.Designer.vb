<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GarbeTix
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

    Friend WithEvents uxControlPanel As Telerik.WinControls.UI.RadPanel
    Friend WithEvents uxRefreshOrders As Telerik.WinControls.UI.RadButton
    Friend WithEvents btnCredentials As Telerik.WinControls.UI.RadButton
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents uxGetCplJacket As Telerik.WinControls.UI.RadButton
    Friend WithEvents RadStatusStrip1 As Telerik.WinControls.UI.RadStatusStrip
    Friend WithEvents uxUserLabel As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents uxUser As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents CommandBarSeparator1 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents s As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents uxDocsInCloud As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents uxPartnerLoginSep As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents uxPartnerLoginLabel As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents uxPartnerLogin As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents RadLabelElement1 As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents ImageList1 As ImageList
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents OpenFileDialog1 As OpenFileDialog
    Friend WithEvents RadGroupBox4 As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents uxPendingCompletedGroupBox As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents RadGroupBox1 As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents uxDocumentsGarbeTixGridView As Telerik.WinControls.UI.RadGridView
    Friend WithEvents uxDocumentsGroupBox As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents RadGroupBox3 As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents uxOrdersGridView As Telerik.WinControls.UI.RadGridView
    Friend WithEvents uxOrdersWaitingBar As Telerik.WinControls.UI.RadWaitingBar
    Friend WithEvents DotsRingWaitingBarIndicatorElement3 As Telerik.WinControls.UI.DotsRingWaitingBarIndicatorElement
    Friend WithEvents uxDocumentsGarbeTixWaitingBar As Telerik.WinControls.UI.RadWaitingBar
    Friend WithEvents DotsRingWaitingBarIndicatorElement5 As Telerik.WinControls.UI.DotsRingWaitingBarIndicatorElement
    Friend WithEvents waitingBar As Telerik.WinControls.UI.RadWaitingBar
    Friend WithEvents DotsRingWaitingBarIndicatorElement7 As Telerik.WinControls.UI.DotsRingWaitingBarIndicatorElement
    Friend WithEvents uxStateCountyGroupBox As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents RadLabel16 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel15 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxCountyDropDown As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents uxStateDropDown As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents RadLabel17 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxTransactionTypeDropDown As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents RadLabel2 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxProductCategoryDropDown As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents RadLabel3 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel4 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxProductTypeDropDown As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents uxFileTypeDropDown As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents RadLabel1 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxAgentDropDown As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents RadLabel5 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxBranchesDropDown As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents popupVoid As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents uxVoidReason As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents btnCancelVoid As Telerik.WinControls.UI.RadButton
    Friend WithEvents btnVoid As Telerik.WinControls.UI.RadButton
    Friend WithEvents RadLabel7 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxInvestorCPLAddress As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uxInvestorUseCPL As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents uxJacketEndorsementsRadLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxJacketEndorsementsRadGridView As Telerik.WinControls.UI.RadGridView
End Class
