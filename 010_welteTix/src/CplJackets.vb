' Holds the state of a Telerik RadForm: eight BackgroundWorker fields declared WithEvents, public
' fields open to other code, private flags, and lookup collections grouped by underwriter name.
' The constructor builds the designer controls, and Dispose frees the component container before
' the base form does its own cleanup.
Imports welteTix.ccLink

Partial Public Class CplJackets
    Inherits Telerik.WinControls.UI.RadForm

#Region "Properties"

    ' BackgroundWorker's
    Private WithEvents _cplJacketsOrdersThread As New System.ComponentModel.BackgroundWorker
    Private WithEvents _cplJacketDocumentsThread As New System.ComponentModel.BackgroundWorker
    Private WithEvents _cplJacketOrdersGarbeTix As New System.ComponentModel.BackgroundWorker
    Private WithEvents _optionsFirstNationalThread As New System.ComponentModel.BackgroundWorker
    Private WithEvents _optionsCaticThread As New System.ComponentModel.BackgroundWorker
    Private WithEvents _optionsWestcorThread As New System.ComponentModel.BackgroundWorker
    Private WithEvents _branchesPRIBETORThread As New System.ComponentModel.BackgroundWorker
    Private WithEvents _optionsAlliantNationalThread As New System.ComponentModel.BackgroundWorker

    Public partner As String = String.Empty
    Public docsInCloud As Boolean = False
    Public MRUBranch As String = String.Empty
    Public ccMasterId As Long = 0
    Public clientId As Integer = 0

    Public credsChanged As Boolean = False
    Private _widestOrderTypes As Integer = 0
    Private _widestBranch As Integer = 0
    ''' <summary>
    ''' Starts True, so the form begins in its loading state.
    ''' </summary>
    Private loading As Boolean = True
    Private prop As ccLink.PROPERTY = Nothing

    ''' <summary>
    ''' Lookup collections start empty rather than Nothing, so reading them before they are filled
    ''' yields no entries instead of failing.
    ''' </summary>
    Private branchesFirstNational As New Dictionary(Of String, String)
    Private cplTypesFirstNational As New Dictionary(Of String, String)
    Private policyTypesFirstNational As New Dictionary(Of String, String)

    Private policyTypesCatic As New List(Of CATICJacketTypesWithDetails)
    Private coverageTypesCatic As New List(Of XRefCoverageTypesDto)
    Private propertyTypesCatic As New List(Of XRefPropertyTypesDto)
    Private cplTypesCatic As New List(Of latestCATICAvailableCPLTypes)
    Private cplTypesWestcor As New List(Of NVPair)
    Private policyTypesWestcor As New List(Of NVPair)
    Private docs As New List(Of tblDocument)
    Private IsNCTIlp As Boolean = False
    Private IsNCTIop As Boolean = False

#End Region

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Managed components are released only when disposing is True. When a finalizer calls
            ' this, disposing is False and they are left alone.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Sits in Finally so the base form is disposed even if releasing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer

End Class
