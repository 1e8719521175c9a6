' Holds the shared state of the GarbeTix partial class: credentials, database routines, cached
' lookup lists, entity objects, order and document lists, and two background workers. Field
' initializers run before the constructor body, so InitializeComponent runs with every initialized
' field already in place.
Imports System.ComponentModel
Imports System.Drawing.Imaging
Imports System.Web.Script.Serialization
Imports welteTix.ccLink
Imports Microsoft.WindowsAzure.Storage
Imports Newtonsoft.Json
Imports Spire.Xls.Core
Imports Telerik.Windows.Documents.Fixed.Model.Resources
Imports DTI.ImageMan
Imports AgentNetInterfaceHelper.v2
Imports Telerik.WinControls
Imports Telerik.WinControls.UI
Imports System.Data.SqlClient
Imports DTI.ImageMan.Codecs
Imports dalreZa

Partial Public Class GarbeTix

#Region "LOCAL VARIABLES AND OBJECTS"
    Public Args() As String
    Public Partner As String = String.Empty

    ''' <summary>
    ''' Both credential fields start as Nothing and stay that way until something assigns them.
    ''' </summary>
    Public Creds As Models.Credentials.LinkCredentials = Nothing
    Public CredsCollab As Models.Credentials.StoredCredentialResponse = Nothing

    Public DocsInCloud As Boolean = False
    Public MRUBranch As String = String.Empty
    Public CcMasterId As Long = 0
    Public ClientId As Integer = 0
    Public DbEngine As DbRoutines = Nothing
    Public CredsChanged As Boolean = False
    Public Logo As Image = Nothing

    Private loading As Boolean = True
    Private prop As [PROPERTY] = Nothing

    ''' <summary>
    ''' docs starts as an empty list, so enumerating it is valid at once, but orders is Nothing
    ''' until assigned.
    ''' </summary>
    Dim docs As New List(Of tblDocument)
    Dim orders As List(Of tblCPLJacket) = Nothing

    Private garbeTixStateList As List(Of StateListDatum)
    Private garbeTixCountyList As List(Of CountyListDatum)
    Private garbeTixTransactionTypeList As List(Of TransactionTypeDatum)
    Private garbeTixAgentsList As List(Of AgAgent)
    Private garbeTixBranchList As List(Of AgBranch)
    Private garbeTixFileTypesList As List(Of FileTypeDatum)
    Private garbeTixProductCategoryList As List(Of ProductCategoryDatum)
    Private garbeTixProductTypeList As List(Of ProductTypeDatum)
    ''' <summary>
    ''' One serializer is created per instance and can't be replaced after construction.
    ''' </summary>
    Private ReadOnly jsonSerializer As New JavaScriptSerializer

    Private entTiOwner As TIOWNER = Nothing
    Private entTiLender As TILENDER = Nothing
    Private entccMaster As CCMASTER = Nothing

    Private widestFileType As Integer = 0
    Private selectedOrdersGridRowData As tblCPLJacket
    ''' <summary>
    ''' WithEvents lets methods attach to these workers' events through Handles clauses.
    ''' </summary>
    Private WithEvents CplJacketsOrdersThread As BackgroundWorker = New BackgroundWorker
    Private WithEvents CplJacketDocumentsThread As BackgroundWorker = New BackgroundWorker

#End Region

    Public Sub New()
        InitializeComponent()
    End Sub

End Class
