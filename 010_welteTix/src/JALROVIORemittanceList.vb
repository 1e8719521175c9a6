' Declares a Telerik form's controls and working state: date pickers, grids, buttons and waiting
' bars, plus lists of remittance files, export rows, remittances and fee data, and three
' BackgroundWorker fields. The constructor builds the controls through InitializeComponent, and
' Dispose releases the component container before the base form is disposed.
Imports IxmeFen
Imports TelerikExport
Imports welteTix.JALROVIOService
Imports System.ServiceModel.Channels
Imports System.ServiceModel
Imports welteTix.Models.Credentials
Imports Newtonsoft.Json
Imports Spire.Pdf.Fields
Imports System.Security.Cryptography.X509Certificates
Imports System.Net.Security
Imports System.IO.IsolatedStorage
Imports welteTix.SubmitService
Imports Newtonsoft.Json.Linq
Imports AgentNetInterfaceHelper.v2

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class JALROVIORemittanceList
    Inherits Telerik.WinControls.UI.RadForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes MyBase.Dispose run even when disposing the components container
        ' throws.
        Try
            ' Managed components are released only on explicit disposal (disposing True) and only
            ' if the container was created; the finalizer path with disposing False skips them.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents uxFromDate As Telerik.WinControls.UI.RadDateTimePicker
    Friend WithEvents uxToDate As Telerik.WinControls.UI.RadDateTimePicker
    Friend WithEvents RadLabel2 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxFilesList As Telerik.WinControls.UI.RadGridView
    Friend WithEvents btnSubmit As Telerik.WinControls.UI.RadButton
    Friend WithEvents btnReview As Telerik.WinControls.UI.RadButton
    Friend WithEvents btnList As Telerik.WinControls.UI.RadButton
    Friend WithEvents rgMessage As Telerik.WinControls.UI.RadGridView
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents btnExport As Telerik.WinControls.UI.RadButton
    Friend WithEvents ResultWaitingBar As Telerik.WinControls.UI.RadWaitingBar
    Friend WithEvents DotsRingWaitingBarIndicatorElement1 As Telerik.WinControls.UI.DotsRingWaitingBarIndicatorElement
    Friend WithEvents uxFilesWaitingBar As Telerik.WinControls.UI.RadWaitingBar
    Friend WithEvents DotsRingWaitingBarIndicatorElement2 As Telerik.WinControls.UI.DotsRingWaitingBarIndicatorElement
    Friend WithEvents RadLabel1 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents btnCredentials As Telerik.WinControls.UI.RadButton
    Friend WithEvents btnRemittanceHistory As Telerik.WinControls.UI.RadButton
    Friend WithEvents btnClose As Telerik.WinControls.UI.RadButton
    Friend WithEvents btnFaticpayment As Telerik.WinControls.UI.RadButton

    Public args() As String
    Public partner As String
    ''' <summary>
    ''' Starts False.
    ''' </summary>
    Dim docsInCloud As Boolean = False

    ''' <summary>
    ''' Stays Nothing until something assigns credentials.
    ''' </summary>
    Private creds As LinkCredentials = Nothing

    ''' <summary>
    ''' Starts at 0.
    ''' </summary>
    Dim ClientID As Integer = 0
    ''' <summary>
    ''' These lists are not created here and stay Nothing until assigned, so reading them first
    ''' raises a NullReferenceException.
    ''' </summary>
    Dim remittanceFiles As List(Of RemittanceFile)
    Dim partialFiles As List(Of RemittanceFile)
    Dim data As List(Of ExportExcel)
    Dim remits As List(Of remittance)
    Dim cplremits As List(Of remittance)

    ''' <summary>
    ''' The three workers are created by field initializers, which run before the constructor body;
    ''' WithEvents lets methods declared with Handles receive their events.
    ''' </summary>
    Private WithEvents _remittanceListThread As New System.ComponentModel.BackgroundWorker
    Private WithEvents _submitremittanceThread As New System.ComponentModel.BackgroundWorker
    Private WithEvents _submitremittancePartialThread As New System.ComponentModel.BackgroundWorker
    ''' <summary>
    ''' Nothing until assigned.
    ''' </summary>
    Private dbEngine As DbRoutines = Nothing
    Private policyDocs As List(Of Tuple(Of String, List(Of AttachDocuments)))
    Dim dataSource As List(Of ExportExcel)
    Private cplStates As CPLStates
    Private cplFees As List(Of CPLFee)

    ''' <summary>
    ''' InitializeComponent must run before any control field is used, because the WithEvents
    ''' control fields stay Nothing until it assigns them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub
End Class
