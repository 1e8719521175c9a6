' Partial form class that holds state for an email settings window: company and branch email
' options, font lists, signature and confidentiality text, a Microsoft OAuth wrapper with its
' requested scopes, and button elements for the password text boxes. The designer-generated
' Dispose frees the component container and then the base form.
Imports Telerik.WinControls.UI
Imports TXTextControl
Imports System.ServiceModel.Channel
Imports System.Net.Mail
Imports System.Security

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class EmailConfiguration
    Inherits Telerik.WinControls.UI.RadForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base form is disposed even if disposing the components
        ' throws.
        Try
            ' Components are released only on an explicit dispose, and only when the designer
            ' created a container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

#Region "Member Variables"
    Public Const MailBeeLicenseKey As String = "YOUR-MAILBEE-LICENSE-KEY"
    Public Const EASendMailLicenseKey As String = "YOUR-EASENDMAIL-LICENSE-KEY"
    Public BranchName As String = String.Empty
    Public ClientNo As String = String.Empty
    Dim ClientID As Integer
    Dim companyOptions As dalreZa.CompanyOptions = Nothing
    Dim branches As dalreZa.Branches = Nothing
    Dim currentBranch As dalreZa.Branches.Branch = Nothing
    Dim companyEmailOptions As dalreZa.CompanyOptionsEmail = Nothing
    Dim fontNames As New List(Of String)
    Dim fontNamesBody As New List(Of String)
    Dim signatureText As String = String.Empty
    Dim confidentialityText As String = String.Empty
#End Region

#Region "Constructor"
    Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.       

    End Sub
#End Region

    ' for ms outlook authentication
    Dim _oauthWrapper As oAuthWrapper = Nothing
    Const graphAPIEndpoint As String = "https://graph.microsoft.com/v1.0/me"
    ''' <summary>
    ''' Shared, so every instance requests the same permissions: profile read, mail send, and SMTP
    ''' and IMAP access.
    ''' </summary>
    Shared scopes As String() = {"user.read", "Mail.Send", "https://outlook.office.com/SMTP.Send", "https://outlook.office.com/IMAP.AccessAsUser.All"}

    Dim bLoading As Boolean = True
    Dim ccData As New ccData

    ''' <summary>
    ''' Field initializers run before the constructor body, so these elements exist before
    ''' InitializeComponent.
    ''' </summary>
    Dim uxAuthenticationPasswordPersonalTextBoxButtonElement As New Telerik.WinControls.UI.RadButtonElement
    Dim uxAuthenticationPasswordCompanyTextBoxButtonElement As New Telerik.WinControls.UI.RadButtonElement

    Dim fontItalics As Font = Nothing
    Dim fontNormal As Font = Nothing
End Class
