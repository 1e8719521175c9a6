' Designer half of a Telerik RadForm that holds import inputs and ccLink records and lists, all
' created empty with the form, plus disposal of its components container.
Imports Telerik.WinControls
Imports Telerik.WinControls.UI

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class OrderExpressClassicImport
    Inherits Telerik.WinControls.UI.RadForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Public ImportFile As String = String.Empty
    Public args() As String
    ''' <summary>
    ''' Starts at -1 until a client value is assigned.
    ''' </summary>
    Public uwClientId As Integer = -1
    Public dbEngine As DbRoutines = Nothing
    Private myResponse As TitlePlantCreate = Nothing
    Private ccMaster As New ccLink.CCMASTER
    ''' <summary>
    ''' These lists and records are built with each form instance, so they start empty rather than
    ''' Nothing.
    ''' </summary>
    Private buyers As New List(Of ccLink.BSINFO)
    Private sellers As New List(Of ccLink.BSINFO)
    Private props As New List(Of ccLink.PROPERTY)
    Private parcels As New List(Of ccLink.PARCEL)
    Private deeds As New List(Of ccLink.DEED)
    Private tiCommits As New ccLink.TICOMMIT
    Private tiOwners As New ccLink.TIOWNER
    Private tiLenders As New ccLink.TILENDER

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base RadForm dispose run even if disposing the components
        ' container throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
