' Declares the controls, public fields and background workers of a Telerik RadForm, and its
' constructor and disposal. Field initializers run before the constructor body, so the document
' list and the five workers already exist when InitializeComponent is called. Dispose releases the
' components container and then always calls the base Dispose.
Imports System.ComponentModel
Imports Telerik.WinControls.UI
Imports welteTix.Models.Credentials
Imports welteTix.ccLink

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class EPRSurvey
    Inherits Telerik.WinControls.UI.RadForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods attach to these controls' events through Handles clauses once
    ''' InitializeComponent assigns them.
    ''' </summary>
    Friend WithEvents RadLabelElement1 As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents uxVideo As Telerik.WinControls.UI.RadButtonElement
    Friend WithEvents pnlDocuments As Telerik.WinControls.UI.RadPanel
    Friend WithEvents uxUploadDocumentsButton As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxAttachDocumentsLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxAttachDocumentsGridView As Telerik.WinControls.UI.RadGridView
    Friend WithEvents OpenFileDialog1 As Windows.Forms.OpenFileDialog
    Friend WithEvents uxAssociationGroupBox As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents RadLabel1 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel2 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxTitleInsurance As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uxAddSurveyCheckBox As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents uxAddEstoppelCheckBox As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents uxSurveyType As Windows.Forms.ComboBox

    ''' <summary>
    ''' These public fields can be read and set from outside the form; errorDesc keeps "**SUCCESS**"
    ''' until code overwrites it.
    ''' </summary>
    Public args() As String
    Public errorDesc As String = "**SUCCESS**"
    Public logo As Image = Nothing
    Public partner As String = String.Empty
    Public creds As LinkCredentials = Nothing
    Public credsCollab As StoredCredentialResponse = Nothing
    Public docsInCloud As Boolean = False
    Public ccMasterId As Long = 0
    Public clientId As Integer = 0
    Public dbEngine As DbRoutines = Nothing

    Dim bEmail As String = String.Empty
    Dim sEmail As String = String.Empty

    ''' <summary>
    ''' Starts as an empty list rather than Nothing, so it can be added to without a null check.
    ''' </summary>
    Private _docs As New List(Of AttachDocuments)
    Private entCcMaster As CCMASTER = Nothing

    ''' <summary>
    ''' Each worker is a separate instance, and WithEvents lets DoWork and completion handlers bind
    ''' to it by Handles.
    ''' </summary>
    Private WithEvents _orderTypesThread As New BackgroundWorker
    Private WithEvents _lienSearchDocuments As New BackgroundWorker
    Private WithEvents _savedDocumentsThread As New BackgroundWorker
    Private WithEvents _propertyThread As New BackgroundWorker
    Private WithEvents _bsThread As New BackgroundWorker

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes the base Dispose run even if disposing the components throws.
        Try
            ' When disposing is False, only the base class cleanup runs.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
