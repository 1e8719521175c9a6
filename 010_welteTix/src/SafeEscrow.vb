' A Telerik RadForm whose designer-generated half declares the form's grids, buttons, check boxes,
' waiting bars and page views, plus the state that the form's logic works with. That state
' includes the public inputs (file numbers, link credentials, master and client ids, a database
' engine and a branch string) and five background workers for long-running work off the UI thread.
' Construction runs the field initializers and then builds the controls. Disposal releases the
' designer's component container before the base form.
Imports System.Web
Imports System.Web.Script.Serialization
Imports welteTix.ccDBRoutines
Imports System.ComponentModel
Imports Telerik.WinControls
Imports Telerik.WinControls.UI
Imports TXTextControl
Imports welteTix.ccDBRoutines.DbRoutines
Imports DocuSign
Imports welteTix.Classes
Imports Newtonsoft.Json
Imports System.Windows.Forms.VisualStyles

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class SafeEscrow
    Inherits RadForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declaring the controls WithEvents lets any method with a Handles clause bind to their
    ''' events, and re-binds those handlers whenever a field is reassigned.
    ''' </summary>
    Friend WithEvents btnReleaseHold As Telerik.WinControls.UI.RadButton
    Friend WithEvents RadGroupBox2 As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents TableLayoutPanel7 As TableLayoutPanel
    Friend WithEvents RadGroupBox4 As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents TableLayoutPanel9 As TableLayoutPanel
    Friend WithEvents btnUploadDocs As Telerik.WinControls.UI.RadButton
    Friend WithEvents TableLayoutPanel8 As TableLayoutPanel
    Friend WithEvents btnSubmitDocs As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxDocs As Telerik.WinControls.UI.RadGridView
    Friend WithEvents RadGroupBox3 As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents ckFinalLedger As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents RadLabel4 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxAvailableActions As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents btnActionSubmit As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxExceptionsWaitingBar As Telerik.WinControls.UI.RadWaitingBar
    Friend WithEvents DotsRingWaitingBarIndicatorElement1 As Telerik.WinControls.UI.DotsRingWaitingBarIndicatorElement
    Friend WithEvents uxDocsWaitingBar As Telerik.WinControls.UI.RadWaitingBar
    Friend WithEvents DotsRingWaitingBarIndicatorElement4 As Telerik.WinControls.UI.DotsRingWaitingBarIndicatorElement
    Friend WithEvents TableLayoutPanel10 As TableLayoutPanel
    Friend WithEvents uxHoldsGrid As Telerik.WinControls.UI.RadGridView
    Friend WithEvents uxHoldsWaitingBar As Telerik.WinControls.UI.RadWaitingBar
    Friend WithEvents DotsRingWaitingBarIndicatorElement3 As Telerik.WinControls.UI.DotsRingWaitingBarIndicatorElement
    Friend WithEvents uxOrderswaitingBar As Telerik.WinControls.UI.RadWaitingBar
    Friend WithEvents DotsRingWaitingBarIndicatorElement5 As Telerik.WinControls.UI.DotsRingWaitingBarIndicatorElement
    Friend WithEvents RadPageView2 As Telerik.WinControls.UI.RadPageView
    Friend WithEvents Proceeds As Telerik.WinControls.UI.RadPageViewPage
    Friend WithEvents uxReceipts As Telerik.WinControls.UI.RadGridView
    Friend WithEvents Disbursements As Telerik.WinControls.UI.RadPageViewPage
    Friend WithEvents TableLayoutPanel2 As TableLayoutPanel
    Friend WithEvents btnPrintAll As Telerik.WinControls.UI.RadButton
    Friend WithEvents btnReleaseAllHolds As Telerik.WinControls.UI.RadButton
    Friend WithEvents ckSubmitFinalLedger As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents btnRefresh As Telerik.WinControls.UI.RadButton
    Friend WithEvents OpenFileDialog2 As OpenFileDialog
    Friend WithEvents lblFundsRelease As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadButton1 As Telerik.WinControls.UI.RadButton

    ''' <summary>
    ''' These public fields start as Nothing, 0, False or an empty string, so code that reads them
    ''' must cope with values the caller never set.
    ''' </summary>
    Public args() As String
    Public filenos As List(Of String)
    ''' <summary>
    ''' Created together with the form, so this list starts empty rather than Nothing.
    ''' </summary>
    Private _docs As New List(Of AttachDocuments)
    Public creds As Models.Credentials.LinkCredentials = Nothing
    Public credsCollab As Models.Credentials.StoredCredentialResponse = Nothing
    Public docsInCloud As Boolean = False
    Public ccMasterId As Long = 0
    Public clientId As Integer = 0
    Public dbEngine As DbRoutines = Nothing
    Public MRUBranch As String = String.Empty
    Private req As New TransactionRequest
    ''' <summary>
    ''' Each worker is created by its field initializer and declared WithEvents, so its DoWork,
    ''' ProgressChanged and RunWorkerCompleted events can be handled by name. These workers are not
    ''' added to components.
    ''' </summary>
    Private WithEvents _savedDocumentsThread As New BackgroundWorker
    Private WithEvents _SubmitThread As New BackgroundWorker
    Private WithEvents _GenerateXMLThread As New BackgroundWorker
    Private WithEvents _OrderDetailsThread As New BackgroundWorker
    Private WithEvents _LoadLendersUWThread As New BackgroundWorker
    Private branches As LendersUnderwritersResponse
    Private SEModel As Classes.SafeEscrowModel.Transaction
    Private ccMaster As ccLink.CCMASTER
    Private fileUnderwriter As String = String.Empty
    Private isPageLoaded As Boolean = False
    Private proceedsFromDB As List(Of tblSafeEscrowProceed)

    ''' <summary>
    ''' In VB the field initializers above run before this body, so the lists, request and workers
    ''' already exist when InitializeComponent builds the controls.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block ensures the base form is always disposed, even if disposing the
        ' container throws.
        Try
            ' When disposing is False the call comes from finalization, so the managed container
            ' is left alone. The container is also Nothing when the designer never created one.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
