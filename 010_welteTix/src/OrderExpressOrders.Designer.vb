<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class OrderExpressOrders
    Inherits Telerik.WinControls.UI.RadForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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

    Friend WithEvents uxManageUsers As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxMainPageView As Telerik.WinControls.UI.RadPageView
    Friend WithEvents uxNewOrdersPageViewPage As Telerik.WinControls.UI.RadPageViewPage
    Friend WithEvents uxInProgressOrdersPageViewPage As Telerik.WinControls.UI.RadPageViewPage
    Friend WithEvents uxInProgressOrdersGrid As Telerik.WinControls.UI.RadGridView
    Friend WithEvents uxUpdateOrdersPageViewPage As Telerik.WinControls.UI.RadPageViewPage
    Friend WithEvents uxCheckDownOrderPageViewPage As Telerik.WinControls.UI.RadPageViewPage
    Friend WithEvents uxCompletedOrdersPageViewPage As Telerik.WinControls.UI.RadPageViewPage
    Friend WithEvents uxRejectedOrdersPageViewPage As Telerik.WinControls.UI.RadPageViewPage
    Friend WithEvents uxRejectedOrdersGrid As Telerik.WinControls.UI.RadGridView
    Friend WithEvents uxRefreshData As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxCompletedOrdersGrid As Telerik.WinControls.UI.RadGridView
    Friend WithEvents uxUpdateOrdersGrid As Telerik.WinControls.UI.RadGridView
    Friend WithEvents uxCheckDownOrdersGrid As Telerik.WinControls.UI.RadGridView
    Friend WithEvents uxCanceledOrdersPageViewPage As Telerik.WinControls.UI.RadPageViewPage
    Friend WithEvents uxReportsPageViewPage As Telerik.WinControls.UI.RadPageViewPage
    Friend WithEvents uxCanceledOrdersGrid As Telerik.WinControls.UI.RadGridView
    Friend WithEvents uxReportsGridView As Telerik.WinControls.UI.RadGridView
    Friend WithEvents RadPanel1 As Telerik.WinControls.UI.RadPanel
    Friend WithEvents uxRunReportButton As Telerik.WinControls.UI.RadButton
    Friend WithEvents RadLabel2 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel1 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxThruDate As Telerik.WinControls.UI.RadDateTimePicker
    Friend WithEvents uxFromDate As Telerik.WinControls.UI.RadDateTimePicker
    Friend WithEvents uxCheckDownOrdersReportRadio As Telerik.WinControls.UI.RadRadioButton
    Friend WithEvents uxUpdateOrdersReportRadio As Telerik.WinControls.UI.RadRadioButton
    Friend WithEvents uxPrintReport As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxExport As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxCompletedOrdersReportRadio As Telerik.WinControls.UI.RadRadioButton
    Friend WithEvents uxCanceledOrdersReportRadio As Telerik.WinControls.UI.RadRadioButton
    Friend WithEvents uxReviewCancelationPageViewPage As Telerik.WinControls.UI.RadPageViewPage
    Friend WithEvents uxReviewCancelationGrid As Telerik.WinControls.UI.RadGridView
    Friend WithEvents uxNewOrdersGrid As Telerik.WinControls.UI.RadGridView
    Friend WithEvents RadPanel2 As Telerik.WinControls.UI.RadPanel
    Friend WithEvents uxImport As Telerik.WinControls.UI.RadButton
    Friend WithEvents btnClosingCostEst As Telerik.WinControls.UI.RadButton
End Class
