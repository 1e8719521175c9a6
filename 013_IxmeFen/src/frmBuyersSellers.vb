Imports System.ComponentModel
Imports CALMENO.BLL.Contact
Imports CALMENO.BLL.Walkthrough
Imports CALMENO.BLL.Business
Imports CALMENO.BLL.Utils
Imports welteTix.DataAccess
Imports Newtonsoft.Json
Imports System.Data.SqlClient
Imports CALMENO.BLL.BusinessLogic
Imports CALMENO.DAL.EDMX
Imports CALMENO.BLL.Transaction.Files


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Friend Class frmBuyersSellers
    Inherits Telerik.WinControls.UI.RadForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents uxSellersButton As Telerik.WinControls.UI.RadToggleButton
    Friend WithEvents uxBorrowersButton As Telerik.WinControls.UI.RadToggleButton
    Friend WithEvents MainMenu1 As Telerik.WinControls.UI.RadMenu
    Friend WithEvents cmdPrevious As Telerik.WinControls.UI.RadButton
    Friend WithEvents cmdUp As Telerik.WinControls.UI.RadButton
    Friend WithEvents cmdDown As Telerik.WinControls.UI.RadButton

    '// global variables to pass to the datacontroller class
    '//
    Public iStartTabNumber As Integer
    ''' <summary>
    ''' These are public, so callers can set them after construction and before the form is shown.
    ''' </summary>
    Public iStartBSNumber As Integer
    Private bSkipClick As Boolean

    ''' <summary>
    ''' These parallel lists are typed on the BSINFO, BSCORP and FILENOTE entities and start empty,
    ''' never Nothing. bsInfo takes the file's parties in LoadScreenValues, for the street popup.
    ''' </summary>
    Private bsInfo As New List(Of BSINFO)
    Private bsCorp As New List(Of BSCORP)
    Private bNotes As New List(Of FILENOTE)
    Private sNotes As New List(Of FILENOTE)

    ''' <summary>
    ''' These start as empty strings, so reading them before any notes are loaded gives "" rather
    ''' than Nothing.
    ''' </summary>
    Private sBNotes As String = String.Empty
    Private sSNotes As String = String.Empty

    ''' <summary>
    ''' A BindingList raises ListChanged on add, remove and item reset, so a grid bound to it
    ''' refreshes by itself. The corporate lists beside it are plain List objects and raise no such
    ''' events.
    ''' </summary>
    Private buyers As New System.ComponentModel.BindingList(Of BSINFO)
    Private buyersCorp As New List(Of BSCORP)
    Private sellers As New System.ComponentModel.BindingList(Of BSINFO)
    Private sellersCorp As New List(Of BSCORP)

    ''' <summary>
    ''' These start as Nothing until a party or corporate record is picked, so code that reads them
    ''' must check for that first.
    ''' </summary>
    Private bs As BSINFO
    Private corp As BSCORP

    ''' <summary>
    ''' Buyers and sellers each keep their own count.
    ''' </summary>
    Private iBInitialCount As Integer
    Private iSInitialCount As Integer

    Private refreshGrids As Boolean
    Private bFormActivated As Boolean

    Private bTaxIDNumberHasFocus As Boolean

    Private sBNamesSignHUDToolTipText As String
    Private sSNamesSignHUDToolTipText As String
    ''' <summary>
    ''' This starts False and is only meaningful once some code sets it.
    ''' </summary>
    Private bFormLoaded As Boolean = False

    ''' <summary>
    ''' This starts True, so any handler that checks it treats the form as loading from construction
    ''' until it is cleared.
    ''' </summary>
    Private bDataLoading As Boolean = True

    ''' <summary>
    ''' The default 0 is neither of the listed tab values, so it stands for no tab chosen yet.
    ''' </summary>
    Private iCurrentTab As Integer = 0       '// tracks the current tab i.e. 1 = addres book tab, 2 = walkthrough tab
    Private iCurrentBsType As Integer = 0        '// tracks the current selected page i.e. 0 = Borrowers, 1 = Sellers
    ''' <summary>
    ''' Starting at -1 keeps this outside every zero-based list position until a real position is
    ''' assigned.
    ''' </summary>
    Private iCurrentBSOrder As Integer = -1
    Private bMultiLineTextWithFocus As Boolean
    Private bCtrlPressed As Boolean

    Private bAddMode As Boolean

    Private controlProperties As New ResizeControls()

    ''' <summary>
    ''' The designer attribute on the class requires InitializeComponent to run here. Any control
    ''' field touched before this call is still Nothing.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' With Disposing False the call comes from the finalizer, so only unmanaged cleanup may run
    ''' and components is left alone.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        ' components stays Nothing when the designer adds no container-owned components, so it is
        ' checked before disposal.
        If Disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call always runs, whether or not components existed, so the form's own window
        ' handle and child controls are released.
        MyBase.Dispose(Disposing)
    End Sub

End Class
