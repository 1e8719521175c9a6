' Holds the state for one order in a Telerik RadForm: public fields that callers fill (order
' number, email, credentials, client ids, flags) and private lists for notes and critical items.
' The constructor builds the controls, and Dispose frees the component container before disposing
' the base form.
Imports Card = CALMENO.DAL.EDMX.Models.Card
Imports System.Data.SqlClient
Imports Spire.Pdf
Imports Telerik.WinControls
Imports Telerik.WinControls.Enumerations
Imports Telerik.WinControls.UI
Imports TXTextControl

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class OrderExpress
    Inherits Telerik.WinControls.UI.RadForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Public orderNumber As String = String.Empty
    Public email As String = String.Empty
    Public creds As Models.Credentials.LinkCredentials = Nothing
    Public uwClientId As Int32 = -1
    Public clientId As Int32 = -1
    Public ccMasterId As Int64 = 0
    Public isTitleRequest As Boolean = False
    Public args As String()
    Private criticalItems As New List(Of CriticalItemsClass)
    Public dbEngine As DbRoutines = Nothing
    Public docsInCloud As Boolean = False

    Public myResponse As TitlePlantCreate = Nothing
    Public closingSoftware As Integer = 0
    Private bNotes As New List(Of String) 'BNotes entered by user
    Private sNotes As New List(Of String) 'SNotes entered by user
    Private searcherCard As Card = Nothing
    Public TitleRequestPropertyCount As Integer = 0
    Public requestOnBehalfof As String = String.Empty
    Public bTelviliaOrder As Boolean = False

    ''' <summary>
    ''' InitializeComponent has to run first, so the controls exist before any other code uses them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes sure the base RadForm is always disposed, even if disposing the
        ' container throws.
        Try
            ' Managed components are released only on an explicit Dispose, and only if the
            ' container was ever created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
