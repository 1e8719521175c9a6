' Holds the AmTrustCplJackets state: public settings and credentials, the selected CPL jacket,
' private lists of documents, orders and void orders, the loaded master and property entities, and
' two background workers.
Imports System.ComponentModel
Imports System.Web.Script.Serialization
Imports System.Xml.Serialization
Imports welteTix.ccLink
Imports welteTix.Models.Credentials
Imports System.Net.Http.Formatting
Imports welteTix.Enums
Imports Telerik.WinControls.UI
Imports System.Net.Http
Imports Newtonsoft.Json
Imports LenderServices
Imports CclinkMailbee
Imports SKCLNET
Imports EASendMail


Partial Public Class AmTrustCplJackets

#Region "Variables"

    Public Args() As String
    Public Logo As Image = Nothing
    Public Creds As LinkCredentials = Nothing
    Public CredsCollab As StoredCredentialResponse = Nothing
    Public DocsInCloud As Boolean = False
    Public CcMasterId As Long = 0
    Public ClientId As Integer = 0
    Public DbEngine As DbRoutines = Nothing
    Public Partner As String = String.Empty
    Public CredsChanged As Boolean = False
    Public MRUBranch As String = String.Empty
    Public SelCPL As welteTix.ccLink.tblCPLJacket = Nothing
    ''' <summary>
    ''' The document, order and void-order lists are created empty with the instance, so they start
    ''' as empty lists, never Nothing.
    ''' </summary>
    Dim docs As New List(Of ccLink.tblDocument)
    Dim orders As New List(Of ccLink.tblCPLJacket)
    Dim voidorders As New List(Of ccLink.tblCPLJacket)
    Dim entCcMaster As ccLink.CCMASTER = Nothing
    Dim entProperty As ccLink.PROPERTY = Nothing
    ''' <summary>
    ''' Unlike the lists above, this field has no initializer, so it stays Nothing until it is
    ''' assigned.
    ''' </summary>
    Dim cplAdditionalFields As List(Of FormFieldModel)
    Dim selectedSuccessorLanguage As String

#End Region

#Region "Background Workers"

    ''' <summary>
    ''' Each task has its own BackgroundWorker, because RunWorkerAsync throws while a worker is
    ''' still busy.
    ''' </summary>
    Dim WithEvents CplJacketDocumentsThread As New System.ComponentModel.BackgroundWorker
    Dim WithEvents CplJacketsOrdersThread As New System.ComponentModel.BackgroundWorker

#End Region

    Public Sub New()
        InitializeComponent()
    End Sub

End Class
