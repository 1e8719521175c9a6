' Defines the stored state of a Telerik RadForm. Public fields start with defaults and can be
' assigned from outside. Private fields cache orders, documents, parties, firms and offices. Four
' BackgroundWorker fields are declared WithEvents so that their events can be bound with Handles
' clauses. Dispose frees the designer component container, and the constructor only runs
' InitializeComponent.
Imports Telerik.WinControls.UI
Imports System.ComponentModel
Imports Telerik.WinControls.Data
Imports System.Net.WebRequestMethods
Imports welteTix.ccLink
Imports System.Xml.Serialization
Imports Microsoft.Win32
Imports dalreZa
Imports Telerik.WinControls.UI.ElementEnums
Imports TXTextControl
Imports services.rennomex.com.entity.agentnet.v2._0
Imports Newtonsoft.Json
Imports welteTix.Models.Credentials
Imports System.Web.UI
Imports TXLNET
Imports welteTix.Models.Simplifile
Imports welteTix.Models.ML
Imports System.Web

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class JALROVIOCplJackets
    Inherits Telerik.WinControls.UI.RadForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' The container is disposed only when disposing is True and the container exists; a
            ' finalizer call leaves managed objects alone.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Placed in Finally so that the base RadForm disposal still runs even if disposing the
            ' container throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' The constructor sets none of these public fields, so each keeps its Nothing, empty, False or
    ''' 0 default until a caller assigns it after New.
    ''' </summary>
    Public args() As String
    Public partner As String = String.Empty
    Public creds As LinkCredentials = Nothing
    Public credsCollab As StoredCredentialResponse = Nothing
    Public docsInCloud As Boolean = False
    Public MRUBranch As String = String.Empty
    Public ccMasterId As Int64 = 0
    Public clientId As Integer = 0
    Public dbEngine As DbRoutines = Nothing
    Public prop As [PROPERTY] = Nothing
    Private orders As List(Of tblCPLJacket) = Nothing
    Private uwrOrders As tbluwRequest = Nothing
    Public credsChanged As Boolean = False
    Private UWBLists As UWBTransResponse

    Public bLoading As Boolean = False
    ''' <summary>
    ''' Created at declaration so the list starts empty rather than Nothing; docs is set up the same
    ''' way.
    ''' </summary>
    Dim allDocs As List(Of Models.Simplifile.Documents) = New List(Of Models.Simplifile.Documents)
    Private propertyState As String = String.Empty

    ''' <summary>
    ''' Each worker is created along with every form instance, before the constructor body runs.
    ''' </summary>
    Private WithEvents _cplJacketsOrdersThread As BackgroundWorker = New BackgroundWorker
    Private WithEvents _cplJacketDocumentsThread As BackgroundWorker = New BackgroundWorker
    Private WithEvents _cplInitializeThread As BackgroundWorker = New BackgroundWorker
    Private WithEvents _loadFirmOfficeThread As BackgroundWorker = New BackgroundWorker
    Private ccm As CCMASTER = Nothing
    Private entTIOWNER As TIOWNER = Nothing
    Private entTILENDER As TILENDER = Nothing
    Private docs As List(Of tblDocument) = New List(Of tblDocument)
    Private secondParty As secondPartyList
    Private approvedAttorney As secondPartyList
    Private defaultApprovedAtty As Integer = 0
    Private m_ClosingAttorney As String = String.Empty
    Private myLenders As List(Of AGENTNET_PARTY)
    Private closingAttorney As www.mismo.org.residential._2009.schemas.v32.PARTY
    Private firms As JALROVIOBusTransResponse
    Private offices As JALROVIOBusTransResponse

    Private cpljacketDocsLoaded As Boolean = False
    Private uwrReq As UWRSubmitRequest

    Public Sub New()
        InitializeComponent()
    End Sub

End Class
