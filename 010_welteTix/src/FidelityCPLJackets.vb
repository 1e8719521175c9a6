' Holds the state of a Telerik RadForm: public fields a caller can set before showing it, and
' private fields for orders, agents, documents, jacket types and policies. Three background
' workers are declared WithEvents, so their events can be bound with Handles clauses. The
' constructor builds the controls, and Dispose frees the component container before the base form.
Imports welteTix.ccLink
Imports Telerik.WinControls.UI

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FidelityCPLJackets
    Inherits Telerik.WinControls.UI.RadForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Public fields start at Nothing, zero, False or an empty string until a caller assigns them.
    ''' </summary>
    Public args As String()
    Public partner As String = String.Empty
    Public creds As welteTix.Models.Credentials.LinkCredentials = Nothing
    Public credsCollab As welteTix.Models.Credentials.StoredCredentialResponse = Nothing
    Public docsInCloud As Boolean = False
    Public MRUBranch As String = String.Empty
    Public ccMasterId As Long = 0
    Public clientId As Integer = 0
    Public dbEngine As DbRoutines = Nothing
    Public prop As [PROPERTY] = Nothing
    Private orders As List(Of tblCPLJacket) = Nothing
    Public credsChanged As Boolean = False
    Private userInfo As FidelityUserInfo
    Private cplAgents As List(Of FidelityAgentInfo)
    Public dynamicForm As RadForm
    Private _widestOrderTypes As Integer = 0
    Private jwtToken As String
    Private inputFields As List(Of NameValue)
    Private openFields As List(Of FormField)
    ''' <summary>
    ''' Each worker is created along with the form instance, so it is never Nothing when its events
    ''' fire.
    ''' </summary>
    Private WithEvents _cplJacketsOrdersThread As New System.ComponentModel.BackgroundWorker
    Private WithEvents _cplJacketDocumentsThread As New System.ComponentModel.BackgroundWorker
    Private WithEvents _cplJacketInitialize As New System.ComponentModel.BackgroundWorker

    Private bLoaded As Boolean = False
    Private docs As New List(Of tblDocument)
    Private selectedSettlmentAgent As FidelityAgentInfo = Nothing
    ''' <summary>
    ''' Date.MinValue is the default until a jacket effective date is assigned.
    ''' </summary>
    Private jacketEffDate As Date = Date.MinValue

    Private jacketAgents As GetJacketAgentsResponse

    Private entTIOWNER As TIOWNER = Nothing
    Private types As CPLJacketTypes = Nothing
    Private entTILENDER As TILENDER = Nothing
    Private ccm As CCMASTER = Nothing

    Private ORallpolicies As List(Of welteTix.OldRepublic.wsPolicyType) = Nothing
    Private ORownerPolicyEffectiveDate As Date
    Private ORloanPolicyEffectiveDate As Date
    Private ORJacketsPolicies As welteTix.OldRepublic.OldRepublicGetJacketTypesResponse
    Private fidelityApprovedAttorney As FidelityAgentInfo

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes MyBase.Dispose run even if disposing the components throws.
        Try
            ' AndAlso skips the call when components was never created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
