' Holds the state of a Telerik form for viewing and editing property records. The fields keep the
' property list and the current position in it, the tax, subdivision and legal data for the
' selected property, the state, county, city and township values, and loading flags. Dispose
' releases the designer components, and the constructor builds the controls.
Option Explicit On
Option Strict Off

Imports CALMENO.BLL.Service
Imports CALMENO.DAL.EDMX
Imports Telerik.WinControls
Imports System.Xml.XPath
Imports CALMENO.DAL.EDMX.Models
Imports CALMENO.BLL
Imports TXTextControl
Imports Microsoft.Azure.Storage

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmPropertyInfo
    Inherits Telerik.WinControls.UI.RadForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure the base Dispose always runs, even if disposing the components
        ' throws.
        Try
            ' Components are released only on an explicit Dispose, not during finalization, and
            ' only if the designer created the container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' The list starts empty rather than Nothing, so code can count or walk it before any
    ''' properties are loaded.
    ''' </summary>
    Dim props As System.Collections.Generic.List(Of [PROPERTY]) = New List(Of [PROPERTY])
    Dim prop As [PROPERTY] = Nothing
    Dim scTax As StateCounties = Nothing
    Dim xSubCondo As System.Collections.Generic.List(Of SUBCONDO) = Nothing
    Dim legal As IxmeFen.Model.ShortFormLegal = Nothing
    Dim propNumber As Dictionary(Of Integer, String)

    Dim workerrunning As Boolean = False
    Dim bFormLoaded As Boolean = False
    ''' <summary>
    ''' A value of -1 means no property has been shown yet.
    ''' </summary>
    Dim previousProperty As Integer = -1

    Dim response As New CALMENO.DAL.EDMX.Models.RetslyInfo
    Dim bLoadingData As Boolean
    Dim bMultiLineTextWithFocus As Boolean
    Dim sSystemComposedShortFormLegal As String
    Dim sZipLoadedBy As String
    Dim sZipLoadedString As String
    Dim sCurrentState As String
    Dim sCurrentCounty As String
    Dim sCurrentCity As String
    Dim sCurrentTwnshp As String
    Dim sPROPSTATE As String
    Dim sPROPCOUNTY As String
    Dim sPROPCITY As String
    Dim sPROPTWNSHP As String
    Dim ccMasterId As Long = 0
    Dim clientId As Integer = 0

    Public iWhichWay As Integer = 0    'iWhichWay = 1 (moving forward), iWhichWay = 0 (moving backward), iWhichWay =2 (On open).


    Public propIndex As Integer = 0 'current index in the list.
    Public ShowBackAndNext As Boolean = True


    Private addressSelected As Boolean = False
    Private bloading As Boolean = False
    Dim samePropAddress As Integer = 0
    Dim changeMessage As String = "WARNING : Property address is same as [Buyer] address. Do you want to continue?" & System.Environment.NewLine & " Yes - [Buyer]'s address will be changed automatically" & System.Environment.NewLine & " No  - Only Property Address will be changed" & System.Environment.NewLine & " Cancel - No change will be made"
    Dim updateBSAddress As Integer = 0

    ''' <summary>
    ''' InitializeComponent must run first so every designer control exists before other code
    ''' touches it.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
