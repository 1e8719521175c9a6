' Designer-side half of a Telerik RadForm that declares its controls, the public fields callers
' set or read around the form, and five background workers. The constructor builds the controls
' first, and Dispose releases the components container before handing off to the base form.
Imports System.ComponentModel
Imports System.Runtime.CompilerServices
Imports welteTix.Extensions
Imports welteTix.Models
Imports welteTix.Models.Credentials
Imports welteTix.Enums
Imports welteTix.Tools.Networking
Imports dalreZa
Imports Newtonsoft.Json.Linq
Imports TelerikExport
Imports Telerik.WinControls.Data

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class PropLogixLienSearch
    Inherits Telerik.WinControls.UI.RadForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents uxOrderTypesDropDown As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents uxInstructionsLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxOrderTypesLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxNeedByDateLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxLienSearchDocumentsGroupBox As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents uxLienSearchDocumentsGridView As Telerik.WinControls.UI.RadGridView
    Friend WithEvents uxAdditionContactLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxInstructionsTextBox As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uxAttachDocumentsGroupBox As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents uxUploadDocumentsButton As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxAttachDocumentsGridView As Telerik.WinControls.UI.RadGridView
    Friend WithEvents btnCredentials As Telerik.WinControls.UI.RadButton

    Public args() As String
    ''' <summary>
    ''' Starts at "**SUCCESS**", so a caller reading it gets that value unless something overwrites
    ''' it.
    ''' </summary>
    Public errorDesc As String = "**SUCCESS**"
    Public logo As Image = Nothing
    Public partner As String = String.Empty
    Public creds As LinkCredentials = Nothing
    Public credsCollab As StoredCredentialResponse = Nothing
    Public docsInCloud As Boolean = False
    ''' <summary>
    ''' Created empty with the form, so it is never Nothing at the start.
    ''' </summary>
    Private _docs As New List(Of AttachDocuments)
    Public ccMasterId As Long = 0
    Public clientId As Integer = 0
    Public dbEngine As DbRoutines = Nothing

    Private bEmail As String = String.Empty
    Private sEmail As String = String.Empty

    Public PropLogixSelection As Integer = 0
    Public productTypes As Dictionary(Of String, String)

    ''' <summary>
    ''' Each worker is its own instance, declared WithEvents so Handles clauses can bind to its
    ''' events. One can run while another is busy, but a single BackgroundWorker throws if
    ''' RunWorkerAsync is called while it is still busy.
    ''' </summary>
    Private WithEvents _orderTypesPropLogix As New System.ComponentModel.BackgroundWorker
    Private WithEvents _lienSearchDocuments As New System.ComponentModel.BackgroundWorker
    Private WithEvents _savedDocumentsThread As New System.ComponentModel.BackgroundWorker
    Private WithEvents _propertyThread As New System.ComponentModel.BackgroundWorker
    Private WithEvents _bsThread As New System.ComponentModel.BackgroundWorker

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base form is disposed even if disposing the container
        ' throws.
        Try
            ' The container is disposed only on the explicit disposing path and only when it
            ' exists.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
