' Sets up a Telerik RadForm. The constructor builds the controls through InitializeComponent, and
' Dispose releases the component container before the base form. The fields hold the form's
' dropdowns, buttons, spinner, checkbox and waiting bars, plus public values that other code can
' set. Two background workers and private lists of documents and jacket records hold state shared
' across the form's logic.
Imports System.ComponentModel

#Disable Warning BC42105 ' Function doesn't return a value on all code paths - don't check exception handling or global error handling return values
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class SytatoCplJacket
    Inherits Telerik.WinControls.UI.RadForm

    ''' <summary>
    ''' The control fields stay Nothing until InitializeComponent creates them, so it must run
    ''' before anything uses them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes MyBase.Dispose run even if disposing the container throws, so
        ' the base form is still released.
        Try
            ' The container is released only on an explicit Dispose (disposing True) and skipped
            ' during finalization.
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
    ''' WithEvents lets handlers attach through Handles clauses, and reassigning a field moves those
    ''' handlers to the new control.
    ''' </summary>
    Friend WithEvents uxVoidReason As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents btnCancelVoid As Telerik.WinControls.UI.RadButton
    Friend WithEvents btnVoid As Telerik.WinControls.UI.RadButton
    Friend WithEvents RadLabel7 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents documentsWaitingBar As Telerik.WinControls.UI.RadWaitingBar
    Friend WithEvents DotsRingWaitingBarIndicatorElement2 As Telerik.WinControls.UI.DotsRingWaitingBarIndicatorElement
    Friend WithEvents ordersWaitingBar As Telerik.WinControls.UI.RadWaitingBar
    Friend WithEvents DotsRingWaitingBarIndicatorElement1 As Telerik.WinControls.UI.DotsRingWaitingBarIndicatorElement
    Friend WithEvents uxJacketGroupBox As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents RadLabel5 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxJType As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents uxSuccessorTextBox As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uxSuccessorDropDown As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents uxSelectSuccessor As Telerik.WinControls.UI.RadButton
    Friend WithEvents RadLabel6 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxFromFileButton As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxFormSelection As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents uxFormSelectionLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxLiabilityAmount As Telerik.WinControls.UI.RadSpinEditor
    Friend WithEvents lblLiabilityAmount As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxMunicipalCodesDropdown As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents uxMunicipalCodeLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxPrintAttorney As CheckBox

    ''' <summary>
    ''' These public fields default to Nothing, zero, False or an empty string, so code that reads
    ''' them must allow for the unset value.
    ''' </summary>
    Public args() As String
    Public logo As Drawing.Image = Nothing
    Public creds As Models.Credentials.LinkCredentials = Nothing
    Public credsCollab As Models.Credentials.StoredCredentialResponse = Nothing
    Public docsInCloud As Boolean = False
    Public ccMasterId As Long = 0
    Public clientId As Integer = 0
    Public dbEngine As DbRoutines = Nothing
    Public partner As String = String.Empty
    Public credsChanged As Boolean = False
    Public MRUBranch As String = String.Empty
    Dim _widestLocation As Integer = 0
    Public selCPL As ccLink.tblCPLJacket = Nothing

    Dim entCcMaster As ccLink.CCMASTER = Nothing
    Dim entProperty As ccLink.PROPERTY = Nothing
    Dim entTiOwner As ccLink.TIOWNER = Nothing
    ''' <summary>
    ''' The lists are created empty here, so code can add to them or loop over them without a
    ''' Nothing check.
    ''' </summary>
    Private docs As List(Of ccLink.tblDocument) = New List(Of ccLink.tblDocument)
    Private orders As List(Of ccLink.tblCPLJacket) = New List(Of ccLink.tblCPLJacket)
    ''' <summary>
    ''' Each worker is created with the form and declared WithEvents so its handlers can bind by
    ''' Handles. A BackgroundWorker throws if RunWorkerAsync is called while it is still busy.
    ''' </summary>
    Private WithEvents _cplJacketDocumentsThread As New BackgroundWorker
    Private WithEvents _cplJacketsOrdersThread As New BackgroundWorker
    ''' <summary>
    ''' These selections stay Nothing until code in this class assigns them.
    ''' </summary>
    Private selApprovedAttorney As sytatoApprovedAttorney
    Private selSecondAgency As sytatoSecondaryAgency
    Private selSettlementCompany As sytatoSettlementCompany
    Private metadata As sytatoMetaDataResponse
End Class
#Enable Warning BC42105 ' Function doesn't return a value on all code paths - don't check exception handling or global error handling return values
