' Partial Telerik form class that holds shared state: launch arguments, a status string, a logo,
' partner credentials, record identifiers, a database helper, two e-mail strings, a document list
' and five background workers; its constructor only builds the controls.
Imports welteTix.ccLink
Imports welteTix.ccLink.CCMASTER
Imports TXTextControl
Imports EASendMail
Imports IxmeFen
Imports Spire.Pdf
Imports Telerik.WinControls.UI
Imports Telerik.WinControls
Imports welteTix.Models.Credentials
Imports System.IO.Packaging
Imports welteTix.Forms

Partial Public Class SkyLineLienSearch
    Inherits RadForm

    'application arguments
    Public args As String()
    Public errorDesc As String = "**SUCCESS**"
    Public logo As System.Drawing.Image = Nothing

    'Connectivity to partner data system
    Public partner As String = String.Empty
    Public creds As LinkCredentials = Nothing
    Public credsCollab As StoredCredentialResponse = Nothing
    ''' <summary>
    ''' Assigning Nothing to a Boolean gives False, so the flag starts off.
    ''' </summary>
    Public docsInCloud As Boolean = Nothing

    'Data
    Public ccMasterId As Long = Nothing
    ''' <summary>
    ''' Nothing on an Integer gives 0, so clientId starts at zero.
    ''' </summary>
    Public clientId As Integer = Nothing
    Public dbEngine As DbRoutines = Nothing
    Private bEmail As String = String.Empty
    Private sEmail As String = String.Empty
    ''' <summary>
    ''' Created with the form, so the list starts empty rather than Nothing.
    ''' </summary>
    Private _docs As New List(Of AttachDocuments)
    Private entCcMaster As CCMASTER = Nothing

    ''' <summary>
    ''' WithEvents lets Handles clauses bind to each worker's events.
    ''' </summary>
    Private WithEvents _orderTypesThread As New ComponentModel.BackgroundWorker
    Private WithEvents _lienSearchDocuments As New ComponentModel.BackgroundWorker
    Private WithEvents _savedDocumentsThread As New ComponentModel.BackgroundWorker
    Private WithEvents _propertyThread As New ComponentModel.BackgroundWorker
    Private WithEvents _bsThread As New ComponentModel.BackgroundWorker

    Public Sub New()
        InitializeComponent()
    End Sub

End Class
