' Holds the state for a Telerik form of title plant requests grouped by status: new, in progress,
' update, check-down, completed, rejected, canceled and review. Each status has its own request
' list and its own BackgroundWorker, and the class also keeps the database, credential and client
' settings.
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports welteTix.CCGridView
Imports Telerik.WinControls.UI
Imports Telerik.WinControls
Imports welteTix.Models

Partial Public Class OrderExpressOrders
    ''' <summary>
    ''' All eight status lists start empty rather than Nothing, so they can be read before anything
    ''' fills them.
    ''' </summary>
    Private newOrders As New List(Of tblTitlePlantRequest)
    Private inProgressOrders As New List(Of tblTitlePlantRequest)
    Private updateOrders As New List(Of tblTitlePlantRequest)
    Private checkDownOrders As New List(Of tblTitlePlantRequest)
    Private completedOrders As New List(Of tblTitlePlantRequest)
    Private rejectedOrders As New List(Of tblTitlePlantRequest)
    Private canceledOrders As New List(Of tblTitlePlantRequest)
    Private reviewOrders As New List(Of tblTitlePlantRequest)
    Private report As New List(Of tblTitlePlantRequest)
    Public args() As String
    Public isAdmin As Boolean = False
    ''' <summary>
    ''' The constructor never sets dbEngine or creds, so both stay Nothing until a caller assigns
    ''' these Public fields.
    ''' </summary>
    Public dbEngine As DbRoutines = Nothing
    Public creds As Models.Credentials.LinkCredentials = Nothing
    Private oeSponsorsOnly As Boolean = False
    Public clientId As Integer = 0
    Private _docsInCloud As Boolean = False
    Public fileToOpen As String = String.Empty
    Private reportName As String = String.Empty
    Private _clientFeatures As ClientFeaturesAndUpdatesOnLaunch = Nothing
    ''' <summary>
    ''' Each status has its own worker, and WithEvents lets Handles clauses bind to that worker's
    ''' events.
    ''' </summary>
    Private WithEvents _newOrdersThread As BackgroundWorker = New BackgroundWorker
    Private WithEvents _inProgressOrdersThread As BackgroundWorker = New BackgroundWorker
    Private WithEvents _updateOrdersThread As BackgroundWorker = New BackgroundWorker
    Private WithEvents _checkdownOrdersThread As BackgroundWorker = New BackgroundWorker
    Private WithEvents _completedOrdersThread As BackgroundWorker = New BackgroundWorker
    Private WithEvents _rejectedOrdersThread As BackgroundWorker = New BackgroundWorker
    Private WithEvents _canceledOrdersThread As BackgroundWorker = New BackgroundWorker
    Private WithEvents _reviewOrdersThread As BackgroundWorker = New BackgroundWorker
    Private _completedOrdersDict As New Dictionary(Of Integer, Boolean)

    ''' <summary>
    ''' Field initializers run before this body, so the lists and workers already exist when
    ''' InitializeComponent runs.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
