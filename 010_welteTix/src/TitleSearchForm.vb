Imports welteTix.ccLink
Imports Telerik.WinControls.UI

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class TitleSearchForm
    Inherits Telerik.WinControls.UI.RadForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents uxEscrowDeadlineApplicable As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents lblLoanComitDeadlineDate As Telerik.WinControls.UI.RadLabel
    Friend WithEvents lblEscrowDeadline As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxEscrowDeadlineDate As Telerik.WinControls.UI.RadDateTimePicker

    ''' <summary>
    ''' Nothing until a caller assigns it.
    ''' </summary>
    Public Args() As String
    ''' <summary>
    ''' Starts as the success marker, so a caller that reads it before any error text is stored sees
    ''' success.
    ''' </summary>
    Public ErrorDesc As String = "**SUCCESS**"                  'need a public variable to return function call as "success"
    Public Logo As Image = Nothing                              'returns my ability login logo if my ability login was used
    Public Partner As String = String.Empty                     'show my ability account info.. origin, token, etc.
    Public Creds As Models.Credentials.LinkCredentials = Nothing     'partner embedded credential info for getting to the 3rd party site
    Public CredsCollab As Models.Credentials.StoredCredentialResponse = Nothing     'collaborator credential info (in order to update stored credentials)
    Public DocsInCloud As Boolean = False
    Public CcMasterId As Long = 0       'ccmaster.ccmasterid
    Public ClientId As Integer = 0      'Application.ClientID
    ''' <summary>
    ''' Stays Nothing until assigned from outside, so database work must wait until a caller sets
    ''' it.
    ''' </summary>
    Public DbEngine As DbRoutines = Nothing
    ''' <summary>
    ''' Each form instance gets its own empty list.
    ''' </summary>
    Dim docs As New List(Of AttachDocuments)()
    Dim widestOrderTypes As Integer = 0
    Dim refreshResponses As welteTix.ccLink.tblTitlePartnerResponse() = Nothing
    Private clientFeatures As ClientFeaturesAndUpdatesOnLaunch = Nothing
    ''' <summary>
    ''' Nothing until assigned, so reads before then must check for Nothing.
    ''' </summary>
    Private entCcMaster As CCMASTER

    ''' <summary>
    ''' Field initializers run before New calls InitializeComponent, so all four workers already
    ''' exist when the designer code and any Handles-bound event handlers run.
    ''' </summary>
    Private WithEvents SavedDocumentsThread As New System.ComponentModel.BackgroundWorker
    Private WithEvents TitleSearchDocsThread As New System.ComponentModel.BackgroundWorker
    Private WithEvents ChangeDocsThread As New System.ComponentModel.BackgroundWorker()
    Private WithEvents TitleInitializeThread As New System.ComponentModel.BackgroundWorker
    ''' <summary>
    ''' Holds Date.MinValue until a value is assigned.
    ''' </summary>
    Dim _closingDate As Date

    ''' <summary>
    ''' InitializeComponent must run before any control on the form is touched.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes sure the base RadForm dispose always runs, even if disposing the
        ' component container throws.
        Try
            ' Components are released only on an explicit Dispose, not from the finalizer; the
            ' Nothing check covers a form whose designer added nothing to the container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
