' Holds the state of an email form built on a Telerik RadForm: public fields that other code can
' set or read, such as subject, address, message, attachment lists and a result flag, plus private
' lists, option objects and helpers. The constructor builds the designer controls and Dispose
' releases them.
Imports Telerik.WinControls.UI
Imports CefSharp
Imports MailBee.Mime
Imports TXTextControl

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class EmailForm
    Inherits Telerik.WinControls.UI.RadForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' The args and Attachments arrays stay Nothing until assigned, while every List field is
    ''' created with the form and starts empty.
    ''' </summary>
    Public args() As String
    Public EmailDoc As String = String.Empty
    Public EmailType As Integer = 0
    Public Attachments() As String
    Public Atts As New List(Of Attachments)
    Public AttsBee As New List(Of MailBee.Mime.Attachment)
    Public DocsInCloud As Boolean = False
    Public MRUBranch As String = String.Empty
    Public UseCompanyInfo As Boolean = False
    Public Subject As String = String.Empty
    Public ToAddress As String = String.Empty
    Public Message As String = String.Empty
    Public retValue As Boolean = False
    Private activeCaller As RadAutoCompleteBox = Nothing
    Private Players As New List(Of Player)
    Private PlayersSaved As New List(Of Player)
    Private savePlayers As Boolean = False
    Private mailSent As Boolean = False
    Private companyOptions As dalreZa.CompanyOptions = Nothing
    Private branches As dalreZa.Branches = Nothing
    Private currentBranch As dalreZa.Branches.Branch = Nothing
    Private companyEmailOptions As dalreZa.CompanyOptionsEmail = Nothing
    Private context As New RadContextMenu
    Private confidential As String = String.Empty
    Private sig As String = String.Empty
    Private fontNames As New List(Of String)
    Private dbEngine As New DbRoutines
    ''' <summary>
    ''' isLoading starts True, so it reads True until some code clears it.
    ''' </summary>
    Private isLoading As Boolean = True
    Private ClientID As Integer = 0
    Private ccMasterID As Int64 = 0
    Private creds As welteTix.Models.Credentials.LinkCredentials
    Private ccData As New ccData
    Private _oauthWrapper As oAuthWrapper = Nothing

    ''' <summary>
    ''' InitializeComponent must run before any designer control is touched.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes the base Dispose run even if disposing the component container throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
