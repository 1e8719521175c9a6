' Declares the designer-side part of a Telerik RadForm: it holds the form's state fields, builds
' its controls in the constructor and releases its component container on disposal.
Imports welteTix.Models.Credentials
Imports Telerik.WinControls
Imports Telerik.WinControls.UI
Imports CALMENO.BLL
Imports CC.Data.Dbf
Imports CALMENO.DAL.EDMX.Models
Imports CALMENO.DAL.EDMX
Imports System.Drawing.Printing
Imports IxmeFen.Enums
Imports System.Data.Entity
Imports CALMENO.DAL.Dbf.Enums
Imports CALMENO.COM.Model.Request
Imports IxmeFen.Model.Response
Imports Newtonsoft.Json
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmErnstRates
    Inherits Telerik.WinControls.UI.RadForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' These are public fields, so code holding the form can assign them; they start as Nothing and
    ''' 0.
    ''' </summary>
    Public creds As LinkCredentials = Nothing
    Public ccMasterId As Long = 0
    Public discItems As List(Of DISCITEM)
    Private endorsements As List(Of EndoresementArray)
    Private bLoading As Boolean = False
    Private bSaveData As Boolean = True
    Private ernstResponse As Model.Response.Response
    Private CellFormatting As Boolean = False
    Private SavesetlChrgs As List(Of SetlChrgs)
    Private SaveDiscItems As List(Of DISCITEM)
    Private SaveDisclosure As DISCLOSURE
    Dim MaxLineNo As Integer = 0
    Private credsCollab As StoredCredentialResponse

    ''' <summary>
    ''' InitializeComponent runs first so the designer-created controls exist before other form code
    ''' touches them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block ensures the base RadForm is disposed even if releasing the component
        ' container throws.
        Try
            ' The container is released only on explicit disposal, not finalization, and is
            ' skipped when it is Nothing.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
