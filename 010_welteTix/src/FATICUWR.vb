' Partial designer class for a Telerik RadForm that declares its grids, buttons, labels, drop-down
' lists, text boxes, spin editor and waiting bar, along with the form-wide state the rest of the
' class shares. The constructor builds the controls, and Dispose releases the component container
' before the base form. Two BackgroundWorker fields and several public fields hold data and flags
' that other members of the class read and set.
Imports System.ComponentModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FATICUWR
    Inherits Telerik.WinControls.UI.RadForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses bind event handlers to these controls. They stay Nothing
    ''' until InitializeComponent creates them.
    ''' </summary>
    Friend WithEvents rgPolicies As Telerik.WinControls.UI.RadGridView
    Friend WithEvents pnlPage3 As Telerik.WinControls.UI.RadPanel
    Friend WithEvents uxDocsGridView As Telerik.WinControls.UI.RadGridView
    Friend WithEvents uxUploadDocumentsButton As Telerik.WinControls.UI.RadButton
    Friend WithEvents RadLabel24 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents RadGroupBox2 As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents RadLabel28 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel27 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel26 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel25 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxSubmitUWR As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxApprover As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents txtEmail As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents txtLastName As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents txtFirstName As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadGroupBox5 As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents RadLabel29 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents UxFirm As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents RadLabel30 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel31 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxUnderwriter As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents uxOffice As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents uxInitializeWaitingBar As Telerik.WinControls.UI.RadWaitingBar
    Friend WithEvents DotsRingWaitingBarIndicatorElement1 As Telerik.WinControls.UI.DotsRingWaitingBarIndicatorElement
    Friend WithEvents uxMaxLiablityAmount As Telerik.WinControls.UI.RadSpinEditor
    Friend WithEvents RadLabel11 As Telerik.WinControls.UI.RadLabel

	''' <summary>
	''' Paging starts at 1, not 0.
	''' </summary>
	Dim currentPage As Integer = 1
	Public args() As String
	Public refreshOrders As Boolean = False
	''' <summary>
	''' These public fields start as Nothing, False or 0, so any code that reads them before they
	''' are assigned must handle those defaults.
	''' </summary>
	Public creds As welteTix.Models.Credentials.LinkCredentials = Nothing
	Public credsCollab As welteTix.Models.Credentials.StoredCredentialResponse = Nothing
	Public docsInCloud As Boolean = False
	Public ccMasterId As Long = 0
	Public clientId As Integer = 0
	Public dbEngine As DbRoutines = Nothing
	Public prop As ccLink.PROPERTY = Nothing
	Public ccmaster As CCMASTERExtn = Nothing
	Private entTILENDER As ccLink.TILENDER = Nothing
	Private entTIOWNER As ccLink.TIOWNER = Nothing
	Private endorsements As List(Of ccLink.TIENDORSEMENT) = Nothing
    Private UWBLists As UWBTransResponse
    ''' <summary>
    ''' The worker is created along with the form, and WithEvents lets its DoWork and
    ''' RunWorkerCompleted events be bound with Handles.
    ''' </summary>
    Private WithEvents _initializeThread As New BackgroundWorker
	Dim propertyState As String = String.Empty
	''' <summary>
	''' Both lists start empty rather than Nothing, so items can be added without a null check.
	''' </summary>
	Private allDocs As New List(Of Models.Simplifile.Documents)
	Private policyTypes As New List(Of UWRPolicyType)
	Public bLoading As Boolean = False
    Private WithEvents _loadFirmOfficeThread As New BackgroundWorker

    Public req As UWRSubmitRequest = Nothing

    Public firms As JALROVIOBusTransResponse
    Public offices As JALROVIOBusTransResponse

    ''' <summary>
    ''' InitializeComponent must run before any control field is touched.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes sure the base form is disposed even if disposing the container throws.
        Try
            ' components can be Nothing when the designer needed no container. When disposing is
            ' False, as on the finalizer path, managed objects are left alone.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
