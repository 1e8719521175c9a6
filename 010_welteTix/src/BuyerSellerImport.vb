' Declares the designer half of a Telerik RadForm with a file-number selector, a buyer/seller
' grid, and three numbered sets of signer, title, company, phone and email boxes. It also disposes
' the form and declares the private fields its other code uses: read-only buyer/seller, database
' and credential references, plus file, master and info objects that can be replaced.
Imports welteTix.Models.Credentials

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class BuyerSellerImport
    Inherits Telerik.WinControls.UI.RadForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base RadForm disposal runs even if releasing the
        ' designer components throws.
        Try
            ' Components are released only when Dispose is called explicitly with disposing True,
            ' not on the finalizer path; components stays Nothing when the designer created none.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses elsewhere in this partial class bind to these controls, and
    ''' assigning a new control to a field moves those handlers to it.
    ''' </summary>
    Friend WithEvents uxPropertyInformationLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxLenderNameTextBox As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel25 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxBuyerSellerDataPanel As Telerik.WinControls.UI.RadPanel
    Friend WithEvents uxBuyerSellerDataLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxFileSelectLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxFileNumberDropDown As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents uxSelectFilePanel As Telerik.WinControls.UI.RadPanel
    Friend WithEvents uxBuyerSellerPanel As Telerik.WinControls.UI.RadPanel
    Friend WithEvents uxBuyerSellerGrid As Telerik.WinControls.UI.RadGridView
    ''' <summary>
    ''' The suffixes 1 to 3 group the controls by signer, so uxSigner2TextBox goes with
    ''' uxTitle2TextBox and uxCompany2TextBox.
    ''' </summary>
    Friend WithEvents uxCompany3TextBox As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uxTitle3TextBox As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uxSigner3TextBox As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uxCompany2TextBox As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uxTitle2TextBox As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uxSigner2TextBox As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uxCompany1TextBox As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uxTitle1TextBox As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel22 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel21 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxSigner1TextBox As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel7 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxMaritalStatus As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel10 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents LayoutControlItem6 As Telerik.WinControls.UI.LayoutControlItem
    ''' <summary>
    ''' The phone and email boxes use the same 1 to 3 numbering as the signer boxes.
    ''' </summary>
    Friend WithEvents uxEmail3TextBox As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uxPhone3TextBox As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uxEmail2TextBox As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uxPhone2TextBox As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uxEmail1TextBox As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uxPhone1TextBox As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel30 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel31 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxAddFileNoteButton As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxBuyerSellerName As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel32 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxFileNumberLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxSelectButton As Telerik.WinControls.UI.RadButton

    ''' <summary>
    ''' Because these fields are ReadOnly, they can be assigned only in a declaration or in a
    ''' constructor of this class.
    ''' </summary>
    Private ReadOnly _buyersellerinfo As tblBuyerSellerInformationSheet
    Private ReadOnly _dbEngine As DbRoutines

    Private ReadOnly _creds As LinkCredentials

    ''' <summary>
    ''' These fields are not ReadOnly, so they can be reassigned after the form is constructed.
    ''' </summary>
    Private _files As FileByPropertyAddressResponse
    Private _ccMaster As ccLink.CCMASTER
    Private _bsInfo As ccLink.BSINFO

End Class
