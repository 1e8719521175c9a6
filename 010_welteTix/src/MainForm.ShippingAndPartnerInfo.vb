' Resolves a client and master id and opens the shipping dialog. The shipping-labels click gets
' the client id from Args(0) and, when Args(1) is not blank, a master id for that file number. It
' then loads credentials from Args(2) and opens a CaltetoAir dialog modally before closing this
' form. Another handler starts the tutorial page, and a private class holds three partner name
' fields.
Imports System.Data.SqlClient
Imports System.Net.Mail
Imports welteTix.Classes
Imports welteTix.ccLink
Imports welteTix.Classes.CaltetoLynx
Imports welteTix.ContactsHelper
Imports welteTix.Models
Imports System.Runtime.CompilerServices
Imports System.Windows.Forms
Imports ccBilling
Imports welteTix.AccruentHelper
Imports IxmeFen.Utilities
Imports DigiSign
Imports DigiSignModels
Imports DTI.ImageMan.Collections
Imports DTI.ImageMan.Core
Imports DTI.ImageMan.Scan
Imports DTI.ImageMan.Printing
Imports PrintManager.Classes
Imports Excel
Imports EASendMail
Imports TelerikExport
Imports Telerik.WinControls
Imports Telerik.WinControls.UI
Imports Telerik.WinControls.UI.Docking
Imports Newtonsoft.Json
Imports dalreZa

Partial Public Class MainForm
    Inherits RadForm

    Private Sub btnShippingLabels_Click(sender As Object, e As EventArgs)

        Dim clientId As Integer = 0
        ' Stays 0 when Args(1) is blank or whitespace, and that 0 is what CaltetoAir receives.
        Dim masterID As Long = 0

        Try

            Dim btn = CType(sender, CommandBarButton)
            If btn Is Nothing Then
                Return
            End If

            ' The tooltip text serves as the preference value handed to the dialog.
            Dim preference = btn.ToolTipText

            Using dac As New TelteNexClient
                clientId = dac.GetClientIDByClientNo(Args(0))
                If Args(1).Trim <> String.Empty Then
                    MasterId = dac.GetCCMasterIdByClientIdAndFileNo(clientId, Args(1).Trim)
                End If
            End Using

            Dim credentials = Classes.Credentials.GetLinkCredentials(Args(2))
            Using f As New CaltetoAir(Args, clientId, masterId, credentials, APIFunctions.AreDocsInCloudForAClient(Args(0)), preference)
                f.ShowDialog()
            End Using
            ' Runs only after the modal dialog returns; an exception anywhere above skips it and
            ' shows a message instead.
            Me.Close()

        Catch ex As Exception
            MessageBox.Show("ShippingLabel" + vbNewLine + vbNewLine + ex.Message)
        End Try

    End Sub

    Private Sub uxVideos_Click(sender As Object, e As EventArgs) Handles uxVideos.Click
        System.Diagnostics.Process.Start("http://webinar.teltenex.example/tutorial.html")
    End Sub

    Private Class PartnerInfo

        ''' <summary>
        ''' Each field starts as an empty string rather than Nothing.
        ''' </summary>
        Public Sub New()
            ShortName = String.Empty
            LongName = String.Empty
            Section = String.Empty
        End Sub

        Public ShortName As String

        Public LongName As String

        Public Section As String

    End Class

End Class
