' Lets the user set a jacket's liability amount and issue it through Sytato, then stores and
' records what comes back. Load fills in the amount from the file's owner and lender records.
' Issue posts the request with the values the opener passed in. On success it uploads the returned
' document, adds a PolicyJacket row, attaches the request data to that row and closes with OK. On
' failure it shows the error and leaves the form open.
Imports Newtonsoft.Json
Imports Telerik.WinControls.UI

''' <summary>
''' Sytato jacket order, opened by SytatoCplJacket for every jacket type but Commitment with the
''' agency, location, branch, jacket type and successor language chosen there. The liability amount
''' is set here (it starts at the larger of the file's owner and lender coverage); Issue sends the
''' jacket to Sytato/CPLJacket/JacketIssueOrRevise, stores the returned document and records the
''' jacket as the commitment path of SytatoCplJacket does.
''' </summary>
Public Class SytatoJacket
    Inherits RadForm

    ''' <summary>
    ''' The opener must set these before the form loads. Load reads args(1), args(2) and dbEngine,
    ''' so args needs at least three entries. Issue reads creds.userName, so creds must not be
    ''' Nothing.
    ''' </summary>
    Public args() As String
    Public ccMasterId As Long = 0
    Public clientId As Integer = 0
    Public creds As Models.Credentials.LinkCredentials = Nothing
    Public credsCollab As Models.Credentials.StoredCredentialResponse = Nothing
    Public docsInCloud As Boolean = False
    Public dbEngine As DbRoutines = Nothing
    Public agencyId As String = String.Empty
    Public agencyName As String = String.Empty
    Public jacketType As String = String.Empty
    Public location1 As String = String.Empty
    Public branch As String = String.Empty
    Public sucessorLanguage As String = String.Empty

    Private ReadOnly uxJacketLabel As New RadLabel With {.Location = New Point(12, 12), .AutoSize = True}
    Private ReadOnly uxLiabilityAmount As New RadSpinEditor With {.Location = New Point(130, 44), .Width = 160, .DecimalPlaces = 2, .Maximum = 99999999999.99D, .ThousandsSeparator = True}
    Private WithEvents btnIssue As New RadButton With {.Text = "Issue Jacket", .Location = New Point(200, 84), .Size = New Size(100, 28)}
    Private ReadOnly btnCancel As New RadButton With {.Text = "Cancel", .Location = New Point(306, 84), .Size = New Size(90, 28), .DialogResult = DialogResult.Cancel}

    Public Sub New()
        Controls.AddRange(New Control() {uxJacketLabel, New RadLabel With {.Text = "Liability Amount:", .Location = New Point(12, 46), .AutoSize = True}, uxLiabilityAmount, btnIssue, btnCancel})
        ClientSize = New Size(410, 124)
        StartPosition = FormStartPosition.CenterParent
        ' Esc or Cancel closes the form with DialogResult.Cancel through btnCancel's own
        ' DialogResult, so no handler is needed.
        CancelButton = btnCancel
    End Sub

    Private Sub SytatoJacket_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Text = "Sytato Jacket - " & args(1).Trim
        uxJacketLabel.Text = jacketType & " - " & agencyName & " / " & location1
        Dim owner = New TiOwnersDAL(args(2), dbEngine).GetRecord(args(1))
        Dim lender = New TiLendersDAL(args(2), dbEngine).GetRecord(args(1))
        ' The amount starts at 0, takes the owner coverage, and then the lender coverage only if
        ' it is larger. For example, owner 250,000 and lender 300,000 gives 300,000. If only the
        ' owner has a value, that value is used. If neither has a value, the amount stays 0.
        Dim amount As Decimal = 0
        If owner IsNot Nothing AndAlso owner.COVERAGE.HasValue Then amount = owner.COVERAGE.Value
        If lender IsNot Nothing AndAlso lender.COVERAGE.HasValue AndAlso lender.COVERAGE.Value > amount Then amount = lender.COVERAGE.Value
        uxLiabilityAmount.Value = amount
    End Sub

    Private Sub btnIssue_Click(sender As Object, e As EventArgs) Handles btnIssue.Click
        ' An issue request carries no endorsements, no question answers, and an empty covered
        ' party and CPL form.
        Dim jacketStr As New sytatoJacketRequest With {
            .AgencyID = agencyId,
            .Agencyname = agencyName,
            .Branch = branch,
            .CCMasterID = ccMasterId,
            .ClientID = clientId,
            .coveredPartyStr = String.Empty,
            .emailAddress = creds.userName,
            .jacketFormName = jacketType,
            .productActionStr = "Issue",
            .Location = location1,
            .lenderSuccessorLanguage = sucessorLanguage,
            .cplFormStr = String.Empty,
            .liabilityamount = uxLiabilityAmount.Value,
            .endorsementsList = New List(Of EndorsementData),
            .questionAnswerList = New List(Of questionAnswer)
        }
        Dim jacketRes As SytatoAccessIntegrationNewJacketResponse
        Using New WaitCursor
            jacketRes = JsonConvert.DeserializeObject(Of SytatoAccessIntegrationNewJacketResponse)(APIFunctions.CallBrariZaAPI(WebMethods.POSTMethod, "Sytato/CPLJacket/JacketIssueOrRevise", JsonConvert.SerializeObject(jacketStr)))
        End Using
        ' Returning here leaves the form open, so the user can change the amount and press Issue
        ' again.
        If jacketRes Is Nothing OrElse Not jacketRes.success Then
            MsgBox(If(jacketRes Is Nothing, "No response", jacketRes.errorMessage), MsgBoxStyle.Critical, Text)
            Exit Sub
        End If

        ' With no document bytes, nothing is uploaded or recorded, but the form still closes with
        ' OK below.
        If Not String.IsNullOrEmpty(jacketRes.bytesReturned) Then
            Dim docId As Long = HelperFunctions.UploadDocumentToCloud(args, clientId, ccMasterId, creds, "Jacket_" + jacketRes.FileName + "." + jacketRes.FileType.ToLower, "PolicyJacket", jacketRes.bytesReturned, docsInCloud)
            Dim targetJacket As ccLink.tblCPLJacket
            Using closWS As New ccLink.TelteNexClient
                closWS.insertIntoTblCPLJacketWithRequestResponse("PolicyJacket", ccMasterId, clientId, docId, "SytatoCPLJacket", creds.userName, jacketRes.policyNumber, jacketType, jacketRes.orderNumber, jacketRes.xml, "", "", "")
                ' The insert does not hand back the new row's Id, so the row is looked up again.
                ' It is taken to be the PolicyJacket row with the highest Id for this file under
                ' "SytatoCPLJacket".
                targetJacket = closWS.GetJacketsByUnderwriterAndCCMasterID(ccMasterId, clientId, "SytatoCPLJacket").Where(Function(i) i.CPLorJacket = "PolicyJacket").OrderByDescending(Function(i) i.Id).FirstOrDefault()
            End Using
            If targetJacket IsNot Nothing Then
                ' The request stored here is the same one sent to Sytato, tagged with OrderType
                ' "Issue". The call's reply is not read.
                Dim paramGroup = New With {.cplJacktID = targetJacket.Id, .emailAddress = creds.userName, .requestData = JsonConvert.SerializeObject(jacketStr), .OrderType = "Issue"}
                APIFunctions.CallBrariZaAPI(WebMethods.POSTMethod, "CPLJacket/AddRequestData", JsonConvert.SerializeObject(paramGroup))
            End If
        End If
        ' Setting DialogResult to OK tells the opener the issue went through.
        DialogResult = DialogResult.OK
        Close()
    End Sub

End Class
