' Runs the escrow actions panel of the form. Each handler builds a TransactionRequest or
' CheckHoldRequest from the first order in the orders grid, posts it as JSON to a SafeEscrow
' endpoint through APIFunctions.CallBrariZaAPI, and reads the reply's success flag and
' ErrorMessage. A successful reply leads on to a popup, to a document opened through ShowDocument,
' or to a refresh of order details on the _OrderDetailsThread background worker. All handlers
' share form state: clientId, ccMasterId, creds, args and the orders grid's DataSource, which must
' be a non-empty List(Of OrderDetail). Releasing funds takes two steps: the action button posts
' RequestReleaseFunds, then the authorization-code popup posts ReleaseFunds.
Imports System.Net
Imports Newtonsoft.Json
Imports Telerik.WinControls.UI
Imports Telerik.WinControls.UI.Data
Imports Telerik.WinControls.UI.JsonToGrid
Imports System.ComponentModel

Imports welteTix.Classes.SafeEscrowModel
Imports System.Xml
Imports System.Xml.Serialization
Imports System.IO
Imports System.Web

Partial Public Class SafeEscrow
    Inherits Telerik.WinControls.UI.RadForm

#Region "Form Controls"

    ''' <summary>
    ''' Each guard shows a message and returns, so no request goes out until an action, a branch and
    ''' an underwriter are all chosen; the action value then picks the Case to run.
    ''' </summary>
    Private Sub btnActionSubmit_Click(sender As Object, e As EventArgs) Handles btnActionSubmit.Click
        'check if all required data is given before action is taken

        'check  if action is selected
        If uxAvailableActions.SelectedItem Is Nothing Then
            MsgBox("Please select an action")
            Return
        End If
        'check if Branch is selected
        If uxBranch.SelectedItem Is Nothing OrElse uxBranch.SelectedItem.Text.Contains("Please Select") Then
            MsgBox("Please select a Branch")
            Return
        End If
        'check if Underwriter is selected
        If uxUnderwriter.SelectedItem Is Nothing OrElse uxUnderwriter.SelectedItem.Text.Contains("Please Select") Then
            MsgBox("Please select a Underwriter")
            Return
        End If

        ' Lower-casing makes the match case-insensitive, so both "ReleaseFunds" and "releasefunds"
        ' reach the first Case, and each Case accepts two spellings of the same action.
        Select Case uxAvailableActions.SelectedItem.Value.ToLower
            Case "requestreleasefunds", "releasefunds"

                ' Only orders(0) feeds the request, so an empty grid list would throw here before
                ' any call is made.
                Dim orders = CType(uxSafeEscrowOrders.DataSource, List(Of OrderDetail))


                Dim req As New TransactionRequest
                req.ccMasterid = ccMasterId
                req.ClientID = clientId
                req.emailID = creds.userName
                req.transactionid = orders(0).TransactionID
                req.Branch = uxBranch.SelectedItem.Text
                req.safeEscrowID = orders(0).SafeEscrowID
                req.Branch = uxBranch.SelectedItem.Text

                ' The reply is read as Holds because only its success flag and message are used;
                ' no funds move here, and the real release waits for btnAuthCodeSubmit_Click.
                Dim checkTransactionBalanceRes = JsonConvert.DeserializeObject(Of Holds)(APIFunctions.CallBrariZaAPI(WebMethods.POSTMethod, "SafeEscrow/RequestReleaseFunds", JsonConvert.SerializeObject(req)))

                If checkTransactionBalanceRes.success Then
                    'The transaction is ok and has funds
                    txtreleaseHoldMessage.Text = checkTransactionBalanceRes.ErrorMessage
                    popupAuthCode.Location = New Point(308, 188)
                    popupAuthCode.Show()

                Else
                    'The transaction does not have funds.
                    MsgBox("Error Releasing Funds : " & checkTransactionBalanceRes.ErrorMessage,
                           MsgBoxStyle.Critical,
                           "Release Funds")

                    Return
                End If
            Case "printchecks", "requestprintablechecks"
                Dim orders = CType(uxSafeEscrowOrders.DataSource, List(Of OrderDetail))
                Dim req As New TransactionRequest
                req.ccMasterid = ccMasterId
                req.ClientID = clientId
                req.emailID = creds.userName
                req.transactionid = orders(0).TransactionID
                req.Branch = uxBranch.SelectedItem.Text
                req.safeEscrowID = orders(0).SafeEscrowID
                req.Branch = uxBranch.SelectedItem.Text
                ' The holds returned here become the printable-checks grid; btnPrint_Click later
                ' reads that DataSource back as List(Of Hold) and filters on Selected.
                Dim printableCheckresponse = JsonConvert.DeserializeObject(Of Holds)(APIFunctions.CallBrariZaAPI(WebMethods.POSTMethod, "SafeEscrow/GetPrintableChecks", JsonConvert.SerializeObject(req)))
                If printableCheckresponse.success Then
                    uxPrintableChecksGrid.DataSource = printableCheckresponse.holds
                    ' Hiding these columns only removes them from view; the Hold objects still
                    ' carry the values.
                    uxPrintableChecksGrid.Columns("Print").IsVisible = False
                    uxPrintableChecksGrid.Columns("ErrMsg").IsVisible = False
                    popUpPrintChecks.Location = New Point(46, 88)
                    popUpPrintChecks.Size = New Size(1000, 400)
                    popUpPrintChecks.Show()

                Else
                    MsgBox("Error getting printable checks:" & printableCheckresponse.ErrorMessage,
                           MsgBoxStyle.Critical,
                           "Print Checks")
                    Return
                End If

            Case "update"
                ' This first pass checks every ticked row before any upload, so a missing document
                ' type stops the update before anything is sent.
                For Each r In uxDocs.Rows
                    If r.Cells("Selected").Value <> 0 AndAlso r.Cells("DocumentType").Value = String.Empty Then
                        MsgBox("Please select document Type", MsgBoxStyle.Critical, Text)
                        Return
                    End If
                Next

                ' Unlike the other Cases, req is not declared here, so this uses a request
                ' declared outside this method, and its document list is reset on each update.
                req.documents = New List(Of SEDocument)
                For Each r In uxDocs.Rows
                    If r.Cells("Selected").Value <> 0 Then
                        Dim docId As Long = 0
                        Dim d As New SEDocument

                        ' With cloud documents, a row that already has a nonzero DocumentId is
                        ' reused without uploading; otherwise every ticked row is uploaded. In
                        ' both paths Selected is cleared, so the next update skips the row.
                        If docsInCloud Then
                            If r.Cells("DocumentId").Value = 0 Then
                                docId = UploadDocument(r.Cells("Path").Value)
                                ' UploadDocument returns 0 on failure, and the whole action stops;
                                ' rows handled before this one keep their new DocumentId and
                                ' cleared tick.
                                If docId = 0 Then Return
                                d.DocumentID = docId
                                d.DocumentName = r.Cells("DocName").Value
                                d.DocumentType = r.Cells("DocumentType").Value
                                r.Cells("DocumentId").Value = docId
                                r.Cells("Selected").Value = 0
                            Else
                                docId = r.Cells("DocumentId").Value
                                d.DocumentID = docId
                                d.DocumentName = r.Cells("DocName").Value
                                d.DocumentType = r.Cells("DocumentType").Value
                                r.Cells("Selected").Value = 0
                            End If
                        Else
                            docId = UploadDocument(r.Cells("Path").Value)
                            If docId = 0 Then Return
                            d.DocumentID = docId
                            d.DocumentName = r.Cells("DocName").Value
                            d.DocumentType = r.Cells("DocumentType").Value
                            r.Cells("DocumentId").Value = docId
                            r.Cells("Selected").Value = 0
                        End If

                        ' This repeats the earlier check on the value copied into d, because the
                        ' Update request must not carry a document without a type.
                        If d.DocumentType = String.Empty Then
                            MsgBox("Please select document Type", MsgBoxStyle.Critical, Text)
                            Return
                        End If

                        req.documents.Add(d)

                    End If

                Next

                UpdateProceeds()

                SEModel.Lender = ccMaster.LENDNAME
                SEModel.Underwriter = uxUnderwriter.SelectedItem.Text
                SEModel.BranchName = uxBranch.SelectedItem.Text
                Dim orders = CType(uxSafeEscrowOrders.DataSource, List(Of OrderDetail))
                ' Both flags are reset to False on every run, so an unticked box sends False
                ' rather than a value left from an earlier run.
                SEModel.FinalLedger = False
                req.finalLedger = False
                If ckFinalLedger.Checked Then
                    SEModel.FinalLedger = True
                    req.finalLedger = True
                End If
                SEModel.TransactionId = orders(0).TransactionID.ToString()
                SEModel.Action = "Update"

                req.transactionid = orders(0).TransactionID
                req.safeEscrowID = orders(0).SafeEscrowID
                req.isUpdate = True
                req.Branch = uxBranch.SelectedText
                req.Underwriter = uxUnderwriter.SelectedItem.Text
                ' The grouped lists are swapped in only while SerializeObj runs, and then the
                ' originals are put back. The XML therefore carries grouped entries while the
                ' form's model keeps the ungrouped ones; putting them back before serializing
                ' would send ungrouped data.
                Dim disbursments = SEModel.Disbursements
                Dim receipts = SEModel.Receipts
                SEModel.Disbursements = SEModel.groupedDisbursements
                SEModel.Receipts = SEModel.groupedReceipts
                req.XML = Classes.SafeEscrow.SerializeObj(SEModel)
                SEModel.Disbursements = disbursments
                SEModel.Receipts = receipts
                ' A successful update starts a background reload of order details, so the grid
                ' shows the server's new state.
                Dim clResponse = JsonConvert.DeserializeObject(Of Response)(APIFunctions.CallBrariZaAPI(WebMethods.POSTMethod, "SafeEscrow/Transaction/Update", JsonConvert.SerializeObject(req)))
                If clResponse.success Then
                    MsgBox(clResponse.ErrorMessage, MsgBoxStyle.Information, "Update Transaction")

                    uxOrderswaitingBar.Visible = True
                    uxOrderswaitingBar.StartWaiting()
                    ' BackgroundWorker throws InvalidOperationException if RunWorkerAsync is
                    ' called while it is still busy, so a refresh still running is left to finish.
                    If Not _OrderDetailsThread.IsBusy Then _OrderDetailsThread.RunWorkerAsync()
                Else
                    MsgBox(clResponse.ErrorMessage, MsgBoxStyle.Critical, "Update Transaction")
                End If
            ' Cancel sends the same identifying fields as the other actions, but no documents, XML
            ' or final-ledger flag.
            Case "canceltransaction"
                Dim orders = CType(uxSafeEscrowOrders.DataSource, List(Of OrderDetail))

                Dim req As New TransactionRequest
                req.ClientID = clientId
                req.ccMasterid = ccMasterId
                req.emailID = creds.userName
                req.transactionid = orders(0).TransactionID
                req.Branch = uxBranch.SelectedItem.Text
                req.safeEscrowID = orders(0).SafeEscrowID

                Dim brarizaResponse = JsonConvert.DeserializeObject(Of Response)(APIFunctions.CallBrariZaAPI(WebMethods.POSTMethod, "SafeEscrow/Transaction/Cancel", JsonConvert.SerializeObject(req)))
                If brarizaResponse.success Then
                    MsgBox(brarizaResponse.ErrorMessage, MsgBoxStyle.Information, "Cancel Transaction")

                    uxOrderswaitingBar.Visible = True
                    uxOrderswaitingBar.StartWaiting()
                    If Not _OrderDetailsThread.IsBusy Then _OrderDetailsThread.RunWorkerAsync()
                Else
                    MsgBox(brarizaResponse.ErrorMessage, MsgBoxStyle.Critical, "Cancel Transaction")
                End If
            Case "getledger"

                Dim orders = CType(uxSafeEscrowOrders.DataSource, List(Of OrderDetail))

                Dim req As New TransactionRequest
                req.ClientID = clientId
                req.ccMasterid = ccMasterId
                req.emailID = creds.userName
                req.transactionid = orders(0).TransactionID
                req.Branch = uxBranch.SelectedItem.Text
                req.safeEscrowID = orders(0).SafeEscrowID

                ' The ledger reply carries a file name and DocumentID, which ShowDocument uses to
                ' download and open the ledger.
                Dim brarizaResponse = JsonConvert.DeserializeObject(Of LedgerResponse)(APIFunctions.CallBrariZaAPI(WebMethods.POSTMethod, "SafeEscrow/GetUpdatedLedger", JsonConvert.SerializeObject(req)))
                If brarizaResponse.success Then
                    ShowDocument(brarizaResponse.fileName, brarizaResponse.DocumentID)
                Else
                    MsgBox(brarizaResponse.ErrorMessage, MsgBoxStyle.Critical, "Updated Ledger")
                End If
            ' Any other action value ends here, with a message titled by the action's display
            ' text.
            Case Else

                MsgBox("This action is not implemented yet.",
                           MsgBoxStyle.Critical,
                           uxAvailableActions.SelectedItem.Text)
        End Select

    End Sub

    ''' <summary>
    ''' Builds a Documents record, fetches the file's bytes, downloads the document into an archive
    ''' folder built from args(2) and the cleaned args(1), and then opens it: PDFs in the system's
    ''' default handler, other files in DocumentViewer.
    ''' </summary>
    Private Sub ShowDocument(fileName As String, DocumentID As Long)
        Dim doc As New Documents
        doc.createDate = Now
        doc.displayText = fileName
        doc.id = DocumentID
        doc.name = fileName
        doc.Notes = String.Empty

        Dim docFile = APIFunctions.GetDocumentBytes(fileName, clientId, ccMasterId)
        Dim folder As String = String.Empty
        If docsInCloud Then
            ' args(2) is joined directly to "ARCHIVE DOCUMENTS\", so it must end with a path
            ' separator; cloud documents go into a Downloads subfolder.
            folder = args(2) + "ARCHIVE DOCUMENTS\" + HelperFunctions.ValidFileName(args(1).Trim()) + "\Downloads"
        Else
            folder = args(2) + "ARCHIVE DOCUMENTS\" + HelperFunctions.ValidFileName(args(1).Trim())
        End If
        doc.fullName = folder & "\" & fileName
        ' The folder is created first so the download that follows has a place to write.
        If Not Directory.Exists(folder) Then
            Directory.CreateDirectory(folder)
        End If
        welteTix.HelperFunctions.DownloadDocumentFromCloud(args, clientId, ccMasterId, creds, DocumentID, folder)


        ' ToLower makes the extension test case-insensitive, so ".PDF" also opens externally.
        If doc.fullName.ToLower.EndsWith(".pdf") Then
            'Use the external pdf viewer since RadDocument can't handle the pdf output

            Dim startInfo = New ProcessStartInfo With {.FileName = doc.fullName, .Verb = "open"}
            Process.Start(startInfo)
        Else
            ' The viewer gets the bytes fetched above along with the record, and Using disposes it
            ' once the modal dialog closes.
            Using frmDocViewer As New DocumentViewer(args(1).Trim(), docsInCloud, args(0), args(2), doc, String.Empty, docFile)
                frmDocViewer.ShowDialog()
            End Using
        End If

    End Sub

    ''' <summary>
    ''' When a real branch is picked, the underwriter list is rebuilt from that branch and then
    ''' preselected: the file's own underwriter if one is set, otherwise the name looked up from
    ''' ccMaster.UWCODE.
    ''' </summary>
    Private Sub uxBranch_SelectedIndexChanged(sender As Object, e As PositionChangedEventArgs) Handles uxBranch.SelectedIndexChanged
        If uxBranch.Text <> String.Empty Then

            If Not uxBranch.SelectedValue Is Nothing Then

                If uxBranch.SelectedValue <> "--- Please Select ---" Then

                    ' The branch's list is copied into a new List, so inserting the placeholder
                    ' does not change the branch data. This relies on uxBranch.Text matching a
                    ' branch, because FirstOrDefault returns Nothing when none matches.
                    Dim uws As List(Of String) = New List(Of String)(branches.Branches.Where(Function(i) i.Branch = uxBranch.Text).FirstOrDefault().UnderwritersList)
                    uws.Insert(0, "--- Please Select ---")
                    uxUnderwriter.DataSource = uws
                    If Not String.IsNullOrEmpty(fileUnderwriter) Then
                        uxUnderwriter.SelectedValue = fileUnderwriter
                    Else
                        Dim uwcodesLookupPath As String = String.Empty
                        ' Drops the last six characters of args(2) and appends the folder name.
                        ' For example, "C:\ROOT\FILES" (13 characters) keeps 7, giving
                        ' "C:\ROOT\UNDERWRITERS\". args(2) must be at least six characters long.
                        uwcodesLookupPath = args(2).ToUpper.Substring(0, args(2).Length - 6) & "\UNDERWRITERS\"

                        Dim uwCodeDal As New UwCodesDAL(uwcodesLookupPath, dbEngine)


                        Dim uwFromSuperX As String = uwCodeDal.GetUwName(ccMaster.UWCODE)
                        ' The match ignores case and the loop does not stop at the first hit, so
                        ' if several entries match, the last one becomes the selection.
                        For Each uw In uws
                            If String.Equals(uw, uwFromSuperX, StringComparison.OrdinalIgnoreCase) Then
                                uxUnderwriter.SelectedValue = uw
                            End If
                        Next

                    End If

                End If
            End If

        End If
    End Sub

    ''' <summary>
    ''' Opens the upload form modally with the credentials and path, then looks up the new
    ''' document's id by file name alone. Any exception is shown and leaves the result at 0, which
    ''' callers treat as failure.
    ''' </summary>
    Private Function UploadDocument(docName As String) As Long
        Dim docId As Long = 0
        Try

            Using rad As New RadForm1
                rad.creds = creds
                rad.uploadDocumentFullName = docName
                rad.clientId = clientId
                rad.ccMasterId = ccMasterId
                rad.ShowDialog()
            End Using
            docId = APIFunctions.GetDocumentIdByName(args(0), args(1).Trim(), Path.GetFileName(docName), creds.userName, creds.userPassword)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

        Return docId

    End Function

    ''' <summary>
    ''' The helper returns the updated collaboration credentials, which replace the form's copy, and
    ''' the partner login box shows the new user name.
    ''' </summary>
    Private Sub btnCredentials_Click(sender As Object, e As EventArgs) Handles btnCredentials.Click
        credsCollab =
             HelperFunctions.ChangeCollaborationCredentials(clientId, creds, credsCollab,
                                                            "SafeEscrow")
        uxPartnerLogin.Text = credsCollab.Credential.CollabUserName
    End Sub

    ''' <summary>
    ''' Opens the provider's sign-in page in the default browser; any failure to launch is ignored.
    ''' </summary>
    Private Sub btnWebsite_Click(sender As Object, e As EventArgs) Handles btnWebsite.Click
        Try
            Process.Start("https://ses.pcnsafeescrow.com/Account/Logon")
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Second step of releasing funds: it needs a non-empty code, hides the popup, and posts
    ''' ReleaseFunds with the code. Unlike the other success paths, it does not start an order
    ''' refresh.
    ''' </summary>
    Private Sub btnAuthCodeSubmit_Click(sender As Object, e As EventArgs) Handles btnAuthCodeSubmit.Click
        If String.IsNullOrEmpty(txtAuthCode.Text) Then
            MsgBox("Please enter the Authorization code ", MsgBoxStyle.Critical, "Authorization Code")
            Return

        End If

        Dim authCode As String = txtAuthCode.Text
        popupAuthCode.Hide()

        Dim orders = CType(uxSafeEscrowOrders.DataSource, List(Of OrderDetail))

        Dim req As New TransactionRequest
        req.ClientID = clientId
        req.ccMasterid = ccMasterId
        req.emailID = creds.userName
        req.transactionid = orders(0).TransactionID
        req.Branch = uxBranch.SelectedItem.Text
        req.safeEscrowID = orders(0).SafeEscrowID
        req.AuthCode = txtAuthCode.Text

        Dim brarizaResponse = JsonConvert.DeserializeObject(Of LedgerResponse)(APIFunctions.CallBrariZaAPI(WebMethods.POSTMethod, "SafeEscrow/ReleaseFunds", JsonConvert.SerializeObject(req)))
        If brarizaResponse.success Then
            MsgBox(brarizaResponse.ErrorMessage, MsgBoxStyle.Information, "Funds Released")
        Else
            MsgBox(brarizaResponse.ErrorMessage, MsgBoxStyle.Critical, "Release Funds")
        End If

    End Sub

    ''' <summary>
    ''' The cancel button and the popup's close menu item share this handler, and both just hide the
    ''' popup.
    ''' </summary>
    Private Sub btnAuthCodeCancel_Click(sender As Object, e As EventArgs) Handles btnAuthCodeCancel.Click, mnuCloseReleaseFunds.Click
        popupAuthCode.Hide()
    End Sub

    ''' <summary>
    ''' The final-ledger box shows only for actions whose value starts with "update", and it is
    ''' ticked when the first order already has a FinalLedgerDate. It is never unticked here, so an
    ''' earlier tick stays.
    ''' </summary>
    Private Sub uxAvailableActions_SelectedIndexChanged(sender As Object, e As PositionChangedEventArgs) Handles uxAvailableActions.SelectedIndexChanged
        If Not uxAvailableActions.SelectedItem Is Nothing Then
            If uxAvailableActions.SelectedItem.Value.ToLower.Trim.StartsWith("update") Then
                ckFinalLedger.Visible = True
                If CType(uxSafeEscrowOrders.DataSource, List(Of OrderDetail))(0).FinalLedgerDate IsNot Nothing Then ckFinalLedger.Checked = True
            Else
                ckFinalLedger.Visible = False
            End If
        End If

    End Sub

    ''' <summary>
    ''' The release-one and release-all buttons share this handler, and the sender's Name tells them
    ''' apart.
    ''' </summary>
    Private Sub btnReleaseHold_Click(sender As Object, e As EventArgs) Handles btnReleaseHold.Click, btnReleaseAllHolds.Click
        Dim orders = CType(uxSafeEscrowOrders.DataSource, List(Of OrderDetail))
        Dim req As New CheckHoldRequest
        req.ccMasterID = ccMasterId
        req.ClientID = clientId
        req.BranchName = uxBranch.SelectedText
        req.emailID = creds.userName
        req.TransactionID = orders(0).TransactionID
        req.SafeEscrowID = orders(0).SafeEscrowID
        Dim btn As RadButton = CType(sender, RadButton)
        ' releaseAll starts True and any unticked row turns it off. With 3 rows and 2 ticked, 2
        ' holds are sent with All=False; with all 3 ticked, 3 holds are sent with All=True.
        Dim releaseAll As Boolean = True

        Dim selectedHolds As New List(Of Hold)
        If btn.Name = "btnReleaseAllHolds" Then
            releaseAll = True
        Else

            'Check if at least one hold is selected
            For Each row In uxHoldsGrid.Rows

                ' Cells(0) is treated as the tick column and compared with True.
                If row.Cells(0).Value = True Then
                    Dim checks = CType(row.DataBoundItem, Hold)
                    selectedHolds.Add(checks)
                Else
                    releaseAll = False
                End If
            Next

            ' This blocks only when nothing is ticked and at least one row is unticked; an empty
            ' grid keeps releaseAll True and goes through as release-all.
            If selectedHolds.Count = 0 AndAlso releaseAll = False Then
                MsgBox("Please select a hold to release", MsgBoxStyle.Critical, "Release Hold")
                Return
            End If

        End If


        req.All = releaseAll

        req.checksOrHolds = selectedHolds

        Dim ledgerResponse = JsonConvert.DeserializeObject(Of LedgerResponse)(APIFunctions.CallBrariZaAPI(WebMethods.POSTMethod, "SafeEscrow/ReleaseHold", JsonConvert.SerializeObject(req)))
        If Not ledgerResponse.success Then
            MsgBox(ledgerResponse.ErrorMessage, MsgBoxStyle.Critical, "Release Hold")

        Else
            'Update the DAT file
            Dim dat As New welteTix.Classes.SafeEscrow
            ' The hold list is rebuilt from the grid because selectedHolds stays empty when the
            ' release-all button was used.
            Dim holdsToBeReleased As New List(Of Hold)
            If releaseAll Then
                For Each row In uxHoldsGrid.Rows
                    Dim checks = CType(row.DataBoundItem, Hold)
                    holdsToBeReleased.Add(checks)
                Next
            Else
                For Each row In uxHoldsGrid.Rows
                    If row.Cells(0).Value = True Then
                        Dim checks = CType(row.DataBoundItem, Hold)
                        holdsToBeReleased.Add(checks)
                    End If
                Next
            End If
            ' After the server confirms, the same holds are released in the local DAT file, which
            ' is named from args(1) under args(2)'s CHECK WORKUP folder.
            dat.ReleaseHOld(holdsToBeReleased, args(2) + "\" + "CHECK WORKUP\" + HelperFunctions.ValidFileName(args(1).Trim()) + ".DAT")
            MsgBox(ledgerResponse.ErrorMessage, MsgBoxStyle.Information, "Release Hold")

        End If
        ' The reload runs whether or not the release succeeded, so the grid always reflects the
        ' server's state afterward.
        uxOrderswaitingBar.Visible = True
        uxOrderswaitingBar.StartWaiting()
        If Not _OrderDetailsThread.IsBusy Then _OrderDetailsThread.RunWorkerAsync()

    End Sub

    Private Sub mnuClose_Click(sender As Object, e As EventArgs) Handles mnuClose.Click, btnClosePrintCheck.Click
        popUpPrintChecks.Hide()
    End Sub

    ''' <summary>
    ''' Print-one sends only the Hold items ticked in the printable grid; print-all sends All=True
    ''' with no list.
    ''' </summary>
    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrintCheck.Click, btnPrintAll.Click
        Dim orders = CType(uxSafeEscrowOrders.DataSource, List(Of OrderDetail))
        Dim req As New CheckHoldRequest
        req.ccMasterID = ccMasterId
        req.ClientID = clientId
        req.BranchName = uxBranch.SelectedText
        req.emailID = creds.userName
        req.TransactionID = orders(0).TransactionID
        req.SafeEscrowID = orders(0).SafeEscrowID

        Dim btn As RadButton = CType(sender, RadButton)
        If btn.Name = "btnPrintCheck" Then
            Dim printableChecks = CType(uxPrintableChecksGrid.DataSource, List(Of Hold))

            If printableChecks.Where(Function(i) i.Selected).Count = 0 Then
                MsgBox("Please select check(s) to Print", MsgBoxStyle.Critical, "Print Check")
                Return
            End If
            req.checksOrHolds = printableChecks.Where(Function(i) i.Selected).ToList
        Else
            req.All = True
        End If
        Dim ledgerResponse = JsonConvert.DeserializeObject(Of LedgerResponse)(APIFunctions.CallBrariZaAPI(WebMethods.POSTMethod, "SafeEscrow/PrintCheck", JsonConvert.SerializeObject(req)))
        If ledgerResponse.success Then
            ' Only print-all closes the popup; after a partial print it stays open so more checks
            ' can be chosen.
            If req.All Then popUpPrintChecks.Hide()

            ' The generated check document is opened in the same way as a ledger, and then order
            ' details reload in the background.
            ShowDocument(ledgerResponse.fileName, ledgerResponse.DocumentID)

            uxOrderswaitingBar.Visible = True
            uxOrderswaitingBar.StartWaiting()
            If Not _OrderDetailsThread.IsBusy Then _OrderDetailsThread.RunWorkerAsync()
        Else
            MsgBox(ledgerResponse.ErrorMessage, MsgBoxStyle.Critical, "Error Printing Checks")
        End If

    End Sub

#End Region

End Class
