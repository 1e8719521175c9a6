Imports Newtonsoft.Json
Imports Telerik.WinControls.UI

''' <summary>
''' Fidelity policy upload, opened by the Remit command of a Fidelity jacket in FidelityCPLJackets:
''' lists the documents already uploaded for the policy (the orders grid turns green once there is
''' one) and uploads a PDF the user picks for it, under the user's Fidelity token.
''' </summary>
Public Class FidelityRemit
    Inherits RadForm

    Public args() As String
    Public docsInCloud As Boolean = False
    Public ccMasterId As Long = 0
    Public clientId As Integer = 0
    Public policynumber As String = String.Empty
    Public policyType As String = String.Empty
    Public policyID As String = String.Empty
    Public userInfo As FidelityUserInfo = Nothing
    Public creds As Models.Credentials.LinkCredentials = Nothing
    Public dbEngine As DbRoutines = Nothing

    Private ReadOnly uxUploadedGridView As New RadGridView With {.Dock = DockStyle.Fill, .ReadOnly = True}
    Private WithEvents btnUpload As New RadButton With {.Text = "Upload Policy...", .Size = New Size(120, 28)}
    Private ReadOnly btnClose As New RadButton With {.Text = "Close", .Size = New Size(90, 28), .DialogResult = DialogResult.Cancel}

    Public Sub New()
        Dim buttons As New FlowLayoutPanel With {.Dock = DockStyle.Bottom, .Height = 40, .FlowDirection = FlowDirection.RightToLeft}
        buttons.Controls.AddRange(New Control() {btnClose, btnUpload})
        Controls.Add(uxUploadedGridView)
        Controls.Add(buttons)
        ClientSize = New Size(560, 320)
        StartPosition = FormStartPosition.CenterParent
        CancelButton = btnClose
    End Sub

    Private Sub FidelityRemit_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LoadUploadedDocuments()
    End Sub

    ''' <summary>
    ''' The documents uploaded for this policy number, as the orders grid's row check reads them.
    ''' </summary>
    Private Sub LoadUploadedDocuments()
        Dim policyIn As FidelityPolicyUploadResponse = JsonConvert.DeserializeObject(Of FidelityPolicyUploadResponse)(APIFunctions.CallBrariZaAPI(WebMethods.GETMethod, $"Fidelity/CPLJacket/GetPolicyUploadDocuments?PolicyNumber={policynumber}&ccMasterid={ccMasterId}&clientid={clientId}", ""))
        uxUploadedGridView.DataSource = Nothing
        If policyIn IsNot Nothing Then uxUploadedGridView.DataSource = policyIn.docs
    End Sub

    ''' <summary>
    ''' The picked PDF goes up with the policy's number, id and type; a refusal shows the service's
    ''' message and leaves the list as it was.
    ''' </summary>
    Private Sub btnUpload_Click(sender As Object, e As EventArgs) Handles btnUpload.Click
        Using pick As New OpenFileDialog With {.Filter = "PDF files (*.pdf)|*.pdf"}
            If Not docsInCloud Then pick.InitialDirectory = args(2) & "ARCHIVE DOCUMENTS\" & HelperFunctions.ValidFileName(args(1).Trim)
            If pick.ShowDialog(Me) <> DialogResult.OK Then Exit Sub
            Dim upload = New With {.PolicyNumber = policynumber, .PolicyId = policyID, .PolicyType = policyType, .userToken = userInfo.user_token,
                                   .emailAddress = creds.userName, .ClientID = clientId, .CCMasterID = ccMasterId,
                                   .documentName = IO.Path.GetFileName(pick.FileName), .documentBytes = Convert.ToBase64String(IO.File.ReadAllBytes(pick.FileName))}
            Dim result As Response
            Using New WaitCursor
                result = JsonConvert.DeserializeObject(Of Response)(APIFunctions.CallBrariZaAPI(WebMethods.POSTMethod, "Fidelity/CPLJacket/UploadPolicyDocument", JsonConvert.SerializeObject(upload)))
            End Using
            If result Is Nothing OrElse Not result.success Then
                MsgBox(If(result Is Nothing, "No response", result.ErrorMessage), MsgBoxStyle.Critical, Text)
                Exit Sub
            End If
        End Using
        LoadUploadedDocuments()
    End Sub

End Class
