' Holds the state of a Telerik RadForm: its string and number fields start empty or zero, and most
' of its lists start empty. The constructor builds the form's components, and Dispose frees the
' component container before the base form does its own cleanup.
Imports DTI.ImageMan
Imports Spire.Pdf
Imports Telerik.WinControls.UI
Imports System.ServiceModel.Activation

Imports Telerik.WinControls.UI.Localization
Imports System.Net.WebRequestMethods
Imports Newtonsoft.Json
Imports Telerik
Imports System.ComponentModel
Imports Microsoft.WindowsAzure.Storage

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class InvestorTitleDifferences
    Inherits Telerik.WinControls.UI.RadForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Public args() As String
    Public theXml As String = String.Empty
    Private xmlFile As String = String.Empty
    ''' <summary>
    ''' Starts as an empty list, so code that reads it needs no Nothing check before any item is
    ''' added.
    ''' </summary>
    Private differences As New List(Of DataDifferences)
    Private ccFile As ccLink.FullFile
    Public orderId As Long = 0
    Public TitleSearchID As Long = 0
    ''' <summary>
    ''' Both response fields stay Nothing until assigned, unlike the lists declared with New.
    ''' </summary>
    Public responses() As ccLink.tblTitlePartnerResponse
    Public curResponse As ccLink.tblTitlePartnerResponse
    Private fontName As String = String.Empty
    Private fontSize As String = String.Empty
    Private tabs As String = String.Empty
    Private tabStops As New List(Of Integer)
    Public dbEngine As DbRoutines = Nothing
    Private sellers As New List(Of ccLink.BSINFO)
    Private buyers As New List(Of ccLink.BSINFO)
    Private props As New List(Of ccLink.PROPERTY)
    Private legal As String = String.Empty
    Private requirements As String = String.Empty
    Private cExceptions As String = String.Empty
    Private oExceptions As String = String.Empty
    Private lExceptions As String = String.Empty
    Private pSubMatter As String = String.Empty
    Private insured As String = String.Empty
    Private insuredMtg As String = String.Empty
    ''' <summary>
    ''' Unlike the other lists, these two endorsement lists are declared without New and stay
    ''' Nothing until assigned.
    ''' </summary>
    Private saveendorsements As List(Of Model.Endorsement)
    Private saveTiEndorsements As List(Of ccLink.TIENDORSEMENT)
    Public docsInCloud As Boolean = False
    Public creds As Models.Credentials.LinkCredentials = Nothing
    Public ccMasterId As Long = 0
    Public clientId As Integer = 0
    ''' <summary>
    ''' These three flags start False on each new instance of the form.
    ''' </summary>
    Private tiLendersUpdated As Boolean = False
    Private tiCommitsUpdated As Boolean = False
    Private tiOwnersUpdated As Boolean = False

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' The container is freed only on an explicit Dispose call, not on the finalizer path
            ' where disposing is False, and only if it exists.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Finally makes the base form's cleanup run even when freeing the container throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
