<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MainForm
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

    Friend WithEvents uxMainPageView As Telerik.WinControls.UI.RadPageView
    Friend WithEvents uxMainCommandBar As Telerik.WinControls.UI.RadCommandBar
    Friend WithEvents uxMainRowElement As Telerik.WinControls.UI.CommandBarRowElement
    Friend WithEvents uxMainStripElement As Telerik.WinControls.UI.CommandBarStripElement
    Friend WithEvents CommandBarSeparator4 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents ImageList1 As ImageList
    Friend WithEvents RadStatusStrip1 As Telerik.WinControls.UI.RadStatusStrip
    Friend WithEvents uxLocalCompanyName As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents uxPrinterName As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents CommandBarSeparator2 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents CommandBarLabel1 As Telerik.WinControls.UI.CommandBarLabel
    Friend WithEvents uxImportPath As Telerik.WinControls.UI.CommandBarDropDownList
    Friend WithEvents CommandBarLabel2 As Telerik.WinControls.UI.CommandBarLabel
    Friend WithEvents uxFileNumbers As Telerik.WinControls.UI.CommandBarDropDownList
    Friend WithEvents uxSimplifileButton As Telerik.WinControls.UI.CommandBarButton
    Friend WithEvents RadGridView1 As Telerik.WinControls.UI.RadGridView
    Friend WithEvents uxSearchButton As Telerik.WinControls.UI.CommandBarButton
    Friend WithEvents CommandBarSeparator1 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents RadLabel8 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents uxUserLabel As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents uxUserName As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents uxAuthenticatedLabel As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents uxAuthenticated As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents CommandBarSeparator3 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents uxDocsInCloudLabel As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents uxDocsInCloud As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents CommandBarSeparator5 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents uxLocalCompanyLabel As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents CommandBarSeparator6 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents uxPrinterLabel As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents PdfDocumentThumbnail1 As Spire.PdfViewer.Forms.PdfThumbnails.PdfDocumentThumbnail
    Friend WithEvents CommandBarSeparator7 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents uxDownloadAllDocuments As Telerik.WinControls.UI.CommandBarButton
    Friend WithEvents CommandBarSeparator8 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents uxRefreshFileList As Telerik.WinControls.UI.CommandBarButton
    Friend WithEvents ServerTextControl1 As TXTextControl.ServerTextControl
    Friend WithEvents ServerTextControl2 As TXTextControl.ServerTextControl
End Class
