Imports Newtonsoft.Json
Imports Telerik.WinControls.UI
Imports welteTix.ccLink

Partial Public Class SytatoCplJacket
    Inherits Telerik.WinControls.UI.RadForm

    ''' <summary>The CPL being revised while uxGetCplJacket_Click sends it again (Revise), else Nothing.</summary>
    Private revising As tblCPLJacket = Nothing

    ''' <summary>
    ''' Void shows the void popup with the agency's void reasons for the order's kind; the row is
    ''' kept in selCPL for btnVoid. Revise sends a CPL again with the form's values as Sytato's
    ''' revision of it, and a jacket as its revision with the file's liability.
    ''' </summary>
    Private Sub uxOrdersGridView_CommandCellClick(sender As Object, e As GridViewCellEventArgs) Handles uxOrdersGridView.CommandCellClick
        Dim row As tblCPLJacket = CType(e.Row.DataBoundItem, tblCPLJacket)
        Select Case e.Column.Name
            Case "Void"
                selCPL = row
                Dim agency = If(metadata?.lAgency, New List(Of sytatoAgency)).FirstOrDefault()
                uxVoidReason.DataSource = If(agency Is Nothing, Nothing, If(row.CPLorJacket = "CPL", agency.lProductsCPLVoidReasons, agency.lProductsJacketVoidReasons))
                popupVoid.BringToFront()
                popupVoid.Show()
            Case "Revise"
                If row.CPLorJacket = "CPL" Then
                    revising = row
                    Try
                        uxGetCplJacket_Click(uxGetCplJacket, EventArgs.Empty)
                    Finally
                        revising = Nothing
                    End Try
                Else
                    ReviseJacket(row)
                End If
        End Select
    End Sub

    Private Sub btnCancelVoid_Click(sender As Object, e As EventArgs) Handles btnCancelVoid.Click
        popupVoid.Hide()
    End Sub

    ''' <summary>
    ''' Voids the order picked with the reason chosen; a void Sytato takes marks the order Void and
    ''' its document inactive, and the lists load again.
    ''' </summary>
    Private Sub btnVoid_Click(sender As Object, e As EventArgs) Handles btnVoid.Click
        popupVoid.Hide()
        If selCPL Is Nothing Then Exit Sub
        Dim request = New With {.emailAddress = creds.userName, .ClientID = clientId, .CCMasterID = ccMasterId, .orderID = selCPL.PolicyNumber, .orderNumber = selCPL.PolicyId,
            .cpljacketID = selCPL.Id, .productType = If(selCPL.CPLorJacket = "CPL", "CPL", "Jacket"), .voidReason = uxVoidReason.Text}
        Dim response As sytatoCPLVoidResponse
        Using New WaitCursor
            response = JsonConvert.DeserializeObject(Of sytatoCPLVoidResponse)(CallBrariZaAPI(WebMethods.POSTMethod, "Sytato/CPLJacket/CPLJacketVoid", JsonConvert.SerializeObject(request)))
        End Using
        If response Is Nothing OrElse Not response.success Then
            MsgBox(If(response?.errorDescription, "The order could not be voided."), MsgBoxStyle.Critical, Text)
            Exit Sub
        End If
        Using client As New TelteNexClient
            client.UpdateTblCPLJacketByCCMasterIDAndCPLJacketID(ccMasterId, clientId, selCPL.Id, "Void")
            client.UpdateTblDocumentMakeDocumentActiveOrInactive(selCPL.DocumentId, clientId, False)
        End Using
        MsgBox(If(String.IsNullOrEmpty(response.commentFromSytatoAfterVoid), selCPL.PolicyId & " voided.", response.commentFromSytatoAfterVoid), MsgBoxStyle.Information, Text)
        selCPL = Nothing
        RefreshLists()
    End Sub

    ''' <summary>
    ''' A jacket's revision: the order and its policy with the file's liability (the owner's, else
    ''' the lender's) and no endorsement changes. The revised jacket is filed as a new order and the
    ''' old one marked Revised.
    ''' </summary>
    Private Sub ReviseJacket(row As tblCPLJacket)
        Dim owner = New TiOwnersDAL(args(2), dbEngine).GetRecord(args(1))
        Dim lender = New TiLendersDAL(args(2), dbEngine).GetRecord(args(1))
        Dim amount As Decimal = If(owner?.COVERAGE, If(lender?.COVERAGE, 0D))
        Dim request As New sytatoJacketEndorsementReviseRequest With {.emailAddress = creds.userName, .ClientID = clientId, .CCMasterID = ccMasterId,
            .OrderID = row.PolicyId, .OrderNumber = row.PolicyId, .policyNumber = row.PolicyNumber, .cpljacketID = row.Id, .effectiveDate = Today,
            .liabilityamount = amount, .propertyCountyName = entProperty.PROPCOUNTY, .propertyType = uxCplPropertyTypes.Text, .agencyName = uxCplAgencyDropDown.Text,
            .locationName = uxCplLocations.Text, .endorsementList = New List(Of EndorsementReviseData), .questionAnswersList = New List(Of questionAnswer)}
        Dim response As SytatoAccessIntegrationNewJacketResponse
        Using New WaitCursor
            response = JsonConvert.DeserializeObject(Of SytatoAccessIntegrationNewJacketResponse)(CallBrariZaAPI(WebMethods.POSTMethod, "Sytato/CPLJacket/JacketEndorsementRevise", JsonConvert.SerializeObject(request)))
        End Using
        If response Is Nothing OrElse Not response.success Then
            MsgBox(If(response?.errorMessage, "The jacket could not be revised."), MsgBoxStyle.Critical, Text)
            Exit Sub
        End If
        Dim docId As Long = HelperFunctions.UploadDocumentToCloud(args, clientId, ccMasterId, creds, "Jacket_" & response.FileName & "." & response.FileType.ToLower, "PolicyJacket", response.bytesReturned, docsInCloud)
        Using client As New TelteNexClient
            client.insertIntoTblCPLJacketWithRequestResponse("PolicyJacket", ccMasterId, clientId, docId, partner, creds.userName, response.policyNumber, row.PolicyType, response.orderNumber, response.xml, "", "", "")
            client.UpdateTblCPLJacketByCCMasterIDAndCPLJacketID(ccMasterId, clientId, row.Id, "Revised")
        End Using
        RefreshLists()
    End Sub

    Private Sub RefreshLists()
        If Not _cplJacketsOrdersThread.IsBusy Then
            ordersWaitingBar.Visible = True
            ordersWaitingBar.StartWaiting()
            _cplJacketsOrdersThread.RunWorkerAsync()
        End If
        If Not _cplJacketDocumentsThread.IsBusy Then
            documentsWaitingBar.Visible = True
            documentsWaitingBar.StartWaiting()
            _cplJacketDocumentsThread.RunWorkerAsync()
        End If
    End Sub

End Class
