' Handles the remittance list's loading and its review step for the JALROVIO and WestCor partners.
' On load, the form adjusts logo, title, columns and buttons to the partner, fills the shared
' client ID, credentials, cloud-document flag and default date range, and fetches CPL rate states
' for JALROVIO. Review gathers the checked rows and passes them, with that shared state, to a
' modal JALROVIORemittance dialog. If the dialog confirms, it starts the submit handler.
Imports System.Net.Http
Imports System.Net.Http.Headers
Imports welteTix.ccLink
Imports welteTix.Classes
Imports welteTix.Models.Credentials
Imports dalreZa
Imports Microsoft.WindowsAzure.Storage
Imports Newtonsoft.Json
Imports TelerikExport

Partial Public Class JALROVIORemittanceList
    Inherits Telerik.WinControls.UI.RadForm

    Private Sub btnReview_Click(sender As Object, e As EventArgs) Handles btnReview.Click
        If partner = "JALROVIO" Then
            btnFaticpayment.Visible = True
        Else
            btnFaticpayment.Visible = False
        End If
        ' Keys count only checked rows, starting at 1: if the first and third rows are checked,
        ' they get keys 1 and 2.
        Dim fileNos As New Dictionary(Of Integer, Tuple(Of Long, String))
        Dim c As Integer = 1

        For Each roww As Telerik.WinControls.UI.GridViewRowInfo In uxFilesList.Rows
            ' The first cell holds the row's check box, and a nonzero value is treated as checked.
            If roww.Cells(0).Value <> 0 Then
                Dim fileJack As ExportExcel = roww.DataBoundItem
                fileNos.Add(c, New Tuple(Of Long, String)(fileJack.ccMasterID, fileJack.FileNo))
                c = c + 1
            End If

        Next

        ' Nothing opens when no row is checked.
        If fileNos.Count > 0 Then
            Dim f As New JALROVIORemittance
            f.fileNos = fileNos
            f.args = Me.args
            f.dbEngine = dbEngine
            f.clientNo = args(0)
            f.ClientID = ClientID
            f.creds = creds
            f.docsInCloud = docsInCloud
            f.StartPosition = FormStartPosition.CenterParent
            f.ShowDialog()
            ' Submission needs both conditions, so closing the dialog any other way leaves the
            ' list as it is.
            If f.bCancel = False AndAlso f.bSubmit = True Then
                btnSubmit_Click(btnSubmit, New EventArgs)
            End If
        End If
    End Sub

    Private Sub JALROVIORemittanceList_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' An empty partner falls back to JALROVIO. Any value other than JALROVIO or WestCor keeps the
        ' designer defaults.
        If String.IsNullOrEmpty(partner) Then
            partner = "JALROVIO"
        End If
        ' Recreated on every load, so documents gathered earlier do not carry over.
        policyDocs = New List(Of Tuple(Of String, List(Of AttachDocuments)))
        If partner = "JALROVIO" Then
            PictureBox1.Image = My.Resources.jalsalor_250
            Me.Text = "JalsaLor Remittance"
            uxFilesList.Columns("Docs").IsVisible = False
            uxFilesList.Columns("DocsCount").IsVisible = False
            btnFaticpayment.Visible = True
        ElseIf partner = "WestCor" Then
            PictureBox1.Image = My.Resources.westcor_logo_250
            Me.Text = "WestCor Remittance"
            uxFilesList.Columns("Docs").IsVisible = True
            uxFilesList.Columns("DocsCount").IsVisible = True
            btnFaticpayment.Visible = False
        End If
        If partner = "WestCor" Then
            ' For WestCor there is no header check box, so rows can only be checked one at a time.
            CType(uxFilesList.Columns(0), Telerik.WinControls.UI.GridViewCheckBoxColumn).EnableHeaderCheckBox = False
        End If
        ' A caller may pass in an engine; one is built from args(2) only when none is supplied.
        If dbEngine Is Nothing Then
            dbEngine = New DbRoutines
            dbEngine.InitializeCodebase(args(2))
        End If
        Using c As New TelteNexClient
            ClientID = c.GetClientIDByClientNo(args(0))
        End Using
        creds = Classes.Credentials.GetLinkCredentials(args(2))
        docsInCloud = APIFunctions.AreDocsInCloudForAClient(args(0))
        ' The default range runs from the first of the current month through today.
        uxFromDate.Value = New Date(Date.Today.Year, Date.Today.Month, 1)
        uxToDate.Value = Date.Today
        If partner = "JALROVIO" Then
            ' This needs ClientID and creds, so it must run after they are loaded above. The rate
            ' states are fetched only for JALROVIO.
            cplStates = JsonConvert.DeserializeObject(Of CPLStates)(APIFunctions.CallBrariZaAPI(WebMethods.GETMethod, "Remittance/JALROVIOGetCPLRateStates?email=" & Uri.EscapeDataString(creds.userName) & "&ClientID=" & ClientID, ""))
        End If

    End Sub

End Class
