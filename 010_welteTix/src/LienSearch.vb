' Declares the controls and state of a Telerik RadForm: association contact text boxes, survey and
' estoppel check boxes, and a grid with an upload button for attaching documents. Public fields
' carry inputs and a status string into and out of the form. Five background workers are held as
' fields so that work can run off the UI thread. Dispose releases the component container before
' the base form.
Imports welteTix.ccLink
Imports Telerik.WinControls.UI
Imports Telerik.WinControls.UI.Export
Imports dalreZa.Helpers.Configuration
Imports System.ComponentModel
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class LienSearch
    Inherits Telerik.WinControls.UI.RadForm

    'Required by the Telerik Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents RadLabelElement1 As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents uxVideo As Telerik.WinControls.UI.RadButtonElement
    Friend WithEvents uxUploadDocumentsButton As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxAttachDocumentsGridView As Telerik.WinControls.UI.RadGridView
    Friend WithEvents OpenFileDialog1 As OpenFileDialog
    Friend WithEvents uxAssociationGroupBox As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents uxAssociationPhone As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uxAssociationName As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel5 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel1 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxAssociationEmail As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel2 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel4 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxAssociationNumber As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uxAssociationContact As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel3 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxAddSurveyCheckBox As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents uxAddEstoppelCheckBox As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents uxAttachDocumentsGroupBox As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents ImageList1 As ImageList

    Public args() As String
    ''' <summary>
    ''' Starts as the success marker, so it reads as success unless other code replaces it.
    ''' </summary>
    Public errorDesc As String = "**SUCCESS**"
    Public logo As Image = Nothing
    Public partner As String = String.Empty
    Public creds As Models.Credentials.LinkCredentials = Nothing
    Public credsCollab As Models.Credentials.StoredCredentialResponse = Nothing
    Public docsInCloud As Boolean = False
    Public ccMasterId As Long = 0
    Public clientId As Integer = 0
    Public dbEngine As DbRoutines = Nothing

    ''' <summary>
    ''' Both start empty rather than Nothing, so string operations need no null check.
    ''' </summary>
    Private bEmail As String = String.Empty
    Private sEmail As String = String.Empty

    ''' <summary>
    ''' Created with the form, so the list is never Nothing, only empty.
    ''' </summary>
    Private _docs As New List(Of AttachDocuments)
    Private entCcMaster As ccLink.CCMASTER = Nothing
    ''' <summary>
    ''' Declared WithEvents so Handles clauses can receive each worker's events; a worker throws if
    ''' started again while still busy.
    ''' </summary>
    Private WithEvents _orderTypesThread As New BackgroundWorker
    Private WithEvents _lienSearchDocuments As New BackgroundWorker
    Private WithEvents _savedDocumentsThread As New BackgroundWorker
    Private WithEvents _propertyThread As New BackgroundWorker
    Private WithEvents _bsThread As New BackgroundWorker      'buyerseller

    ''' <summary>
    ''' InitializeComponent must run first, since it creates the controls the WithEvents fields
    ''' refer to.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes sure the base form is disposed even if disposing the container throws.
        Try
            ' The container is disposed only on an explicit Dispose call, not during finalization.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
