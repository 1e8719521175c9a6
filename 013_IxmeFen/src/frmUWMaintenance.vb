' Holds the designer-managed half of a Telerik RadForm partial class, plus the form-level state
' fields that the rest of the class shares. The constructor builds the controls through
' InitializeComponent, and Dispose releases the components container before handing off to the
' base form. Menu items, grids, edit boxes and buttons are declared WithEvents so that Handles
' clauses elsewhere in the class can attach to them.
Option Strict Off
Option Explicit On

Imports System.Configuration
Imports System.Data.SqlClient
Imports CALMENO.BLL.User
Imports CALMENO.DAL.EDMX
Imports CALMENO.DAL.EDMX.Models
Imports IxmeFen.modFiles
Imports SKCLNET_Encryption
Imports Telerik.WinControls
Imports Telerik.WinControls.Data
Imports Telerik.WinControls.Primitives
Imports Telerik.WinControls.UI
Imports Telerik.WinControls.Enumerations
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frmUWMaintenance
	Inherits Telerik.WinControls.UI.RadForm
#Region "Windows Form Designer generated code "
	''' <summary>
	''' Base RadForm construction has to finish before InitializeComponent runs, because that call
	''' is what creates and lays out the controls declared below.
	''' </summary>
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		' Disposing is True only on an explicit Dispose call, not during finalization, and the
		' managed components are released only in that case.
		If Disposing Then
			' The container may never have been created, so the check avoids disposing Nothing.
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		' The base form is disposed whether or not Disposing is True.
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	''' <summary>
	''' Because these fields are WithEvents, assigning a new control to one moves any Handles-bound
	''' event handlers onto the new instance.
	''' </summary>
	Public WithEvents mnuFileAddUnderwriter As Telerik.WinControls.UI.RadMenuItem
	Public WithEvents mnuFileDeleteUnderwriter As Telerik.WinControls.UI.RadMenuItem
	Public WithEvents mnuFilePrintSep As Telerik.WinControls.UI.RadMenuSeparatorItem
	Public WithEvents mnuFilePrintPremiumCalculationsTable As Telerik.WinControls.UI.RadMenuItem
	Public WithEvents mnuFilePrintRemittanceCalculations As Telerik.WinControls.UI.RadMenuItem
	Public WithEvents mnuFileDeleteSep As Telerik.WinControls.UI.RadMenuSeparatorItem
	Friend WithEvents rpvEndorsements As Telerik.WinControls.UI.RadPageViewPage
	Friend WithEvents EndorseGrid As Telerik.WinControls.UI.RadGridView
	Friend WithEvents rpvInventory As Telerik.WinControls.UI.RadPageViewPage
	Friend WithEvents txtNextOwnerPolicyNumber As Telerik.WinControls.UI.RadMaskedEditBox
	Friend WithEvents Label11 As Telerik.WinControls.UI.RadLabel
	Friend WithEvents txtNextLoanPolicyNumber As Telerik.WinControls.UI.RadMaskedEditBox
	Friend WithEvents Label8 As Telerik.WinControls.UI.RadLabel
	Friend WithEvents txtNextCommitmentNumber As Telerik.WinControls.UI.RadMaskedEditBox
	Friend WithEvents Label7 As Telerik.WinControls.UI.RadLabel
	Friend WithEvents txtEmailAddr As Telerik.WinControls.UI.RadMaskedEditBox
	Friend WithEvents RadLabel9 As Telerik.WinControls.UI.RadLabel
	Friend WithEvents cmdSelectCopyFromEndorsements As Telerik.WinControls.UI.RadButton
	Friend WithEvents cmdApply As Telerik.WinControls.UI.RadButton
	Friend WithEvents cmdClose As Telerik.WinControls.UI.RadButton
	Friend WithEvents cmdOk As Telerik.WinControls.UI.RadButton
	Friend WithEvents lblState As Telerik.WinControls.UI.RadLabel
    Friend WithEvents lblPremiumRateFileMsg As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents lblRemittanceRateFileMsg As Telerik.WinControls.UI.RadTextBox
#End Region

	''' <summary>
	''' A public field, so code outside the form can read or set it.
	''' </summary>
	Public bCancelledCopyFrom As Boolean
	
    'Used when setting standard underwriters
    Private selectedUWCode As String
    Private selectedUWState As String
    Private selectedUWArea As String

    'Used to save everything from the form
    Dim entItemUWCode As CALMENO.DAL.EDMX.Models.UWCodes
    Dim entItemCards As CALMENO.DAL.EDMX.CARD
    Dim entItemEndo As CALMENO.DAL.EDMX.Models.Endorsement

    'Used to save everything from the Endorsements grid
    Private endorseDocuments As List(Of CALMENO.DAL.EDMX.DOCTYPE)
    Private endorsements As List(Of CALMENO.DAL.EDMX.Models.Endorsement)
    Private endorseDelete As List(Of String)

    ''' <summary>
    ''' The Short fields hold values up to 32767; larger indexes need the Integer type, as colNdx
    ''' uses.
    ''' </summary>
    Dim ndx As Short
    Dim colNdx As Integer
    Dim colLB As Short
    Dim colUB As Short
    Dim gridHasFocus As Boolean
    Dim bApexControlArrayFocus As Boolean
    Dim bAllowActivate As Boolean

    ''' <summary>
    ''' Both flags start as False until code in the class sets them.
    ''' </summary>
    Dim bLoading As Boolean
    Dim bChanged As Boolean
    ''' <summary>
    ''' Public Single fields that callers can set or read directly.
    ''' </summary>
    Public nLeft As Single
    Public nTop As Single
    Public uwCopyFromCodes As UWCopyFromCodes

End Class
