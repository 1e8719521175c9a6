' Declares a Telerik RadForm with its grids, buttons, date pickers and waiting bars, plus the
' lists, credentials and three BackgroundWorker fields that hold its state. The constructor builds
' the controls through InitializeComponent, and Dispose releases the component container before
' handing off to the base form.
Imports System.ComponentModel
Imports System.Runtime.CompilerServices
Imports welteTix.Models.Credentials
Imports dalreZa
Imports Microsoft.VisualBasic.Devices
Imports Microsoft.VisualBasic.FileIO.FileSystem
Imports Newtonsoft.Json
Imports Telerik.WinControls
Imports Telerik.WinControls.UI
Imports TelerikExport
Imports TXTextControl

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class TheFundRemittance
    Inherits Telerik.WinControls.UI.RadForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents on each control lets handlers bind to it through Handles clauses; these fields
    ''' stay Nothing until assigned.
    ''' </summary>
    Friend WithEvents btnFaticpayment As Telerik.WinControls.UI.RadButton
    Friend WithEvents btnRemittanceHistory As Telerik.WinControls.UI.RadButton
    Friend WithEvents btnCredentials As Telerik.WinControls.UI.RadButton
    Friend WithEvents RadLabel1 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents rgMessage As Telerik.WinControls.UI.RadGridView
    Friend WithEvents uxFilesWaitingBar As Telerik.WinControls.UI.RadWaitingBar
    Friend WithEvents DotsRingWaitingBarIndicatorElement2 As Telerik.WinControls.UI.DotsRingWaitingBarIndicatorElement
    Friend WithEvents ResultWaitingBar As Telerik.WinControls.UI.RadWaitingBar
    Friend WithEvents DotsRingWaitingBarIndicatorElement1 As Telerik.WinControls.UI.DotsRingWaitingBarIndicatorElement
    Friend WithEvents btnClose As Telerik.WinControls.UI.RadButton
    Friend WithEvents btnExport As Telerik.WinControls.UI.RadButton
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents btnReview As Telerik.WinControls.UI.RadButton
    Friend WithEvents btnSubmit As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxFilesList As Telerik.WinControls.UI.RadGridView
    Friend WithEvents btnList As Telerik.WinControls.UI.RadButton
    Friend WithEvents RadLabel2 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxToDate As Telerik.WinControls.UI.RadDateTimePicker
    Friend WithEvents uxFromDate As Telerik.WinControls.UI.RadDateTimePicker

    Public args() As String
    Public partner As String
    ''' <summary>
    ''' Both credential fields start as Nothing, so any reader must allow for an unset value.
    ''' </summary>
    Public credsCollab As StoredCredentialResponse = Nothing
    Private docsInCloud As Boolean = False
    Public creds As LinkCredentials = Nothing
    Dim ClientID As Integer = 0
    Private remittanceFiles As List(Of RemittanceFile)
    Private partialFiles As List(Of RemittanceFile)
    Private data As List(Of ExportExcel)
    Private remits As List(Of remittance)
    Private cplremits As List(Of remittance)


    ''' <summary>
    ''' The three workers are created as the form object is built, before the constructor body runs,
    ''' and WithEvents lets their DoWork and completion events be handled through Handles clauses.
    ''' </summary>
    Private WithEvents _remittanceListThread As New BackgroundWorker
    Private WithEvents _submitremittanceThread As New BackgroundWorker
    Private WithEvents _submitremittancePartialThread As New BackgroundWorker

    Private dbEngine As DbRoutines = Nothing

    'My files list
    Dim policyDocs As List(Of Tuple(Of String, List(Of AttachDocuments)))

    Private dataSource As List(Of ExportExcel)
    Private cplStates As CPLStates
    Private cplFees As List(Of CPLFee)

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes sure the base RadForm is disposed even if disposing the container
        ' throws.
        Try
            ' The container is disposed only on an explicit Dispose call, not from a finalizer,
            ' and is skipped when no container exists.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
