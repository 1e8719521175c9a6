' A Telerik form that keeps a client's number, name and id alongside six binding lists of
' open-file, billing and billing-detail records. The constructor builds the designer controls, and
' Dispose frees the designer container before the base form.
Imports System.ComponentModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ccBillingReport
    Inherits Telerik.WinControls.UI.RadForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Public clientNo As String = String.Empty
    Public clientName As String = String.Empty
    Private clientId As Integer
    ''' <summary>
    ''' Each record kind has an "all" list and a "sorted" list, and every list starts empty rather
    ''' than Nothing.
    ''' </summary>
    Private recordsAllFiles As New BindingList(Of OpenFilesReportByClientResponse)
    Private recordsSortedFiles As New BindingList(Of OpenFilesReportByClientResponse)
    Private recordsAllInvoicing As New BindingList(Of BillingData)
    Private recordsSortedInvoicing As New BindingList(Of BillingData)
    Private recordsAllInvoicingCurrent As New BindingList(Of BillingDetail)
    Private recordsSortedInvoicingCurrent As New BindingList(Of BillingDetail)

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The base Dispose sits in Finally, so it still runs if disposing the components throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
