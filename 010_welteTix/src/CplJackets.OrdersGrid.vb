' Runs the orders grid of the CPL and jacket form. It rebinds the grid when the background order
' load finishes, and it turns command-cell clicks into partner-specific void, revise and resubmit
' requests. Each click is dispatched on the partner field and sent as a GET to the remote API, and
' the JSON reply is deserialized. On success, the jacket record and its document are updated
' through TelteNexClient, and the local file is deleted when documents are not kept in the cloud.
' Successful operations then restart the orders and documents background workers, and some
' branches restart them after a failure too. Shared form state is read throughout, including
' partner, orders, args, clientId, ccMasterId, creds and docsInCloud.
Imports welteTix.WCFAtoms
Imports welteTix.ccLink
Imports System.Xml
Imports System.Xml.Serialization
Imports System.Xml.XPath
Imports System.Runtime.Serialization.Formatters.Binary
Imports welteTix.WCFPreClosing
Imports welteTix.WCFFundingMentor
Imports welteTix.WCFClosingAtoms
Imports System.IO
Imports File = System.IO.File
Imports System.Runtime.Serialization.Json
Imports Closers_Choice
Imports System.Web.Script.Serialization
Imports Telerik.WinControls
Imports Telerik.WinControls.UI
Imports Telerik.WinControls.Data

Partial Public Class CplJackets
    Inherits Telerik.WinControls.UI.RadForm

    ''' <summary>
    ''' Runs after the orders worker has filled orders, on the UI thread, so the grid can be rebound
    ''' here. BeginUpdate and EndUpdate bracket the sort, the button changes and the rebind, so the
    ''' table element redraws once rather than after each step.
    ''' </summary>
    Private Sub _cplJacketsOrdersThread_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles _cplJacketsOrdersThread.RunWorkerCompleted
        uxOrdersGridView.TableElement.BeginUpdate()
        ' The old descriptors are cleared first so that repeated refreshes do not stack duplicate
        ' CreatedDateTime sorts. The descending direction puts the newest order in the first row.
        uxOrdersGridView.SortDescriptors.Clear()
        uxOrdersGridView.SortDescriptors.Add(New SortDescriptor("CreatedDateTime", System.ComponentModel.ListSortDirection.Descending))
        uxOrdersGridView.EnableSorting = True
        ' For PRIBETOR the Get button is always enabled in jacket mode. In CPL mode it is enabled only
        ' while the file has no orders, so a new CPL can be requested only when none exists.
        If partner = "PRIBETOR" Then
            uxGetCplJacket.Enabled = True
            If uxCplRadioButton.ToggleState = Enumerations.ToggleState.On Then
                If orders.Count = 0 Then
                    uxGetCplJacket.Enabled = True
                Else
                    uxGetCplJacket.Enabled = False
                End If
            End If
        End If
        ' Rebinding to the orders list replaces whatever the previous load showed, including rows
        ' removed or changed by a void.
        uxOrdersGridView.DataSource = orders
        ' Makes the first row in sorted order, which is the newest order, the current row. The
        ' count check guards ChildRows(0), which has no row to return when the list is empty.
        If orders.Count > 0 Then uxOrdersGridView.ChildRows(0).IsCurrent = True
        uxOrdersGridView.TableElement.EndUpdate()
        ' Column widths are recalculated after EndUpdate, once the new data is bound and laid out.
        HelperFunctions.ResizeGridColumns(uxOrdersGridView)
        ' Hides the waiting bar that the code starting the orders worker showed.
        uxOrdersWaitingBar.Visible = False
        uxOrdersWaitingBar.StopWaiting()
    End Sub

    ''' <summary>
    ''' Handles a command-cell click in the orders grid. The clicked row's bound tblCPLJacket
    ''' supplies the ids and numbers sent to the remote API. The endpoint, the query keys and the
    ''' local records that change all depend on the partner and, for some partners, on the clicked
    ''' column or the CPL/jacket radio button.
    ''' </summary>
    Private Sub uxOrdersGridView_CommandCellClick(sender As Object, e As GridViewCellEventArgs) Handles uxOrdersGridView.CommandCellClick
        Dim js As JavaScriptSerializer = New JavaScriptSerializer
        ' Raises the serializer's JSON length limit above its much smaller default, so large
        ' replies deserialize instead of throwing.
        js.MaxJsonLength = Int32.MaxValue

        Select Case partner
            Case "Investors"
                Dim row As tblCPLJacket = CType(e.Row.DataBoundItem, tblCPLJacket)
                ' The xml column opens the request/response viewer for this order. Any other
                ' command column in this branch voids the order.
                If e.Column.Name = "xml" Then
                    Using view As New frmViewReqResponse
                        view.ccMasterID = ccMasterId
                        view.clientID = clientId
                        view.rType = RequestType.CPL
                        view.args = args
                        view.Partner = "Investors"
                        view.orderId = row.Id.ToString
                        view.ShowDialog()
                    End Using
                Else
                    ' The void is keyed by the row's PolicyId, sent as orderID, and the JSON reply
                    ' is mapped onto InvestorsVoidProductResponse.
                    Dim responseString = APIFunctions.CallBrariZaAPI(WebMethods.GETMethod, "Client/CPLJacket/Investors/VoidProduct?emailAddress=" & Uri.EscapeDataString(creds.userName) & "&CCMasterID=" & ccMasterId.ToString & "&ClientID=" & clientId & "&orderID=" & row.PolicyId, "")
                    Dim responses As InvestorsVoidProductResponse = js.Deserialize(Of InvestorsVoidProductResponse)(responseString)
                    If responses IsNot Nothing AndAlso Not responses.hasErrors Then
                        Using cl As New TelteNexClient
                            ' This branch marks the jacket record Void by its row Id rather than
                            ' by policy number, then deactivates the linked document.
                            cl.UpdateTblCPLJacketByCCMasterIDAndCPLJacketID(ccMasterId, clientId, row.Id, "Void")
                            cl.UpdateTblDocumentMakeDocumentActiveOrInactive(row.DocumentId, clientId, False)
                        End Using
                        ' A non-empty voidResponseString other than an empty JSON array is shown
                        ' as the message, and the local file is kept in that case. Only the plain
                        ' success message path deletes the file.
                        If responses.voidResponseString <> String.Empty AndAlso responses.voidResponseString <> "[]" Then
                            MessageBox.Show(responses.voidResponseString)
                        Else
                            MessageBox.Show("Successfully Voided")
                            If Not docsInCloud Then
                                DeleteDocument(row)
                            End If
                        End If

                        ' For a policy jacket, the returned jacket number and the current time are
                        ' written to the lender or owner policy data, keyed by the trimmed
                        ' args(1). Any other LenderOrOwnerJacket value updates neither.
                        If responses.isPolicyJacket Then
                            If responses.LenderOrOwnerJacket = "Lender" Then
                                Dim _tiLendersData As New TiLendersDAL(args(2), dbEngine)
                                _tiLendersData.UpdatePolicyInformation(args(1).Trim(), responses.JacketNumber, Now)
                            ElseIf responses.LenderOrOwnerJacket = "Owner" Then
                                Dim _tiOwnersData As New TiOwnersDAL(args(2), dbEngine)
                                _tiOwnersData.UpdatePolicyInformation(args(1).Trim(), responses.JacketNumber, Now)
                            End If
                        End If
                    Else
                        ' A failed void shows errorDescription when the reply deserialized and has
                        ' one, otherwise Failed to Void. No local record changes.
                        If responses IsNot Nothing AndAlso responses.errorDescription <> String.Empty Then
                            MessageBox.Show(responses.errorDescription)
                        Else
                            MessageBox.Show("Failed to Void")
                        End If
                    End If

                    ' Both lists reload whether the void succeeded or failed. A worker that is
                    ' still busy is not restarted, so the grid keeps the result of the run already
                    ' in progress.
                    If Not _cplJacketsOrdersThread.IsBusy Then
                        uxOrdersWaitingBar.Visible = True
                        uxOrdersWaitingBar.StartWaiting()
                        _cplJacketsOrdersThread.RunWorkerAsync()
                    End If
                    If Not _cplJacketDocumentsThread.IsBusy Then
                        uxDocumentsWaitingBar.Visible = True
                        uxDocumentsWaitingBar.StartWaiting()
                        _cplJacketDocumentsThread.RunWorkerAsync()
                    End If
                End If
            Case "PRIBETOR"
                Dim row As tblCPLJacket = CType(e.Row.DataBoundItem, tblCPLJacket)

                ' In CPL mode the void is sent by PolicyNumber. In jacket mode it is sent by
                ' PolicyId. Both send the branch currently selected in the PRIBETOR dropdown.
                If uxCplRadioButton.ToggleState = Enumerations.ToggleState.On Then
                    Dim responseString = APIFunctions.CallBrariZaAPI(WebMethods.GETMethod, "Client/CPLJacket/PRIBETOR/VoidNCTICPL?emailAddress=" & Uri.EscapeDataString(creds.userName) & "&ClientID=" & clientId & "&cplNumber=" & row.PolicyNumber & "&branchid=" & uxBranchesPRIBETOR.SelectedValue, String.Empty)

                    Dim response As PRIBETORVoidCPLResponse = js.Deserialize(Of PRIBETORVoidCPLResponse)(responseString)
                    ' Only hasErrors decides success. A non-empty cplVoidRespStr is still shown,
                    ' but it does not stop the record from being marked Void.
                    If response IsNot Nothing AndAlso Not response.hasErrors Then
                        If response.cplVoidRespStr = String.Empty Then
                            MessageBox.Show("Success")
                        Else
                            MessageBox.Show(response.cplVoidRespStr)
                        End If

                        Using cl As New TelteNexClient
                            ' The jacket record is located by CCMaster id and the row's
                            ' PolicyNumber, matching the number that was sent as cplNumber.
                            cl.UpdateTblCPLJacketByCCMasterIDAndNumber(ccMasterId, clientId, row.PolicyNumber, "Void")

                            cl.UpdateTblDocumentMakeDocumentActiveOrInactive(row.DocumentId, clientId, False)
                        End Using

                        If Not docsInCloud Then
                            DeleteDocument(row)
                        End If
                    Else
                        ' On failure, errorString is shown, or Failed to Void when the reply did
                        ' not deserialize, and nothing local changes.
                        MessageBox.Show(If(response IsNot Nothing, response.errorString, "Failed to Void"))
                    End If
                Else
                    Dim responseString = APIFunctions.CallBrariZaAPI(WebMethods.GETMethod, "Client/CPLJacket/PRIBETOR/VoidPRIBETORJacket?emailAddress=" & Uri.EscapeDataString(creds.userName) & "&ClientID=" & clientId & "&jacketNumber=" & row.PolicyId & "&branchid=" & uxBranchesPRIBETOR.SelectedValue, String.Empty)

                    Dim response As PRIBETORVoidCPLResponse = js.Deserialize(Of PRIBETORVoidCPLResponse)(responseString)
                    If response IsNot Nothing AndAlso Not response.hasErrors Then
                        If response.cplVoidRespStr = String.Empty Then
                            MessageBox.Show("Success")
                        Else
                            MessageBox.Show(response.cplVoidRespStr)
                        End If

                        Using cl As New TelteNexClient
                            ' The jacket record is still updated by the clicked row's
                            ' PolicyNumber, while the loop below handles documents by PolicyId.
                            cl.UpdateTblCPLJacketByCCMasterIDAndNumber(ccMasterId, clientId, row.PolicyNumber, "Void")

                            ' Several loaded orders may share the clicked row's PolicyId, and each
                            ' of them has its document deactivated and, when documents are local,
                            ' its file deleted. For example, if three rows carry the same
                            ' PolicyId, all three documents are processed, not just the clicked
                            ' one.
                            For Each order As tblCPLJacket In orders
                                If order.PolicyId = row.PolicyId Then
                                    cl.UpdateTblDocumentMakeDocumentActiveOrInactive(order.DocumentId, clientId, False)

                                    If Not docsInCloud Then
                                        DeleteDocument(order)
                                    End If
                                End If
                            Next
                        End Using
                    Else
                        MessageBox.Show(If(response IsNot Nothing, response.errorString, "Failed to Void"))
                    End If
                End If

                ' As in the CPL path, both reloads run after success or failure.
                If Not _cplJacketsOrdersThread.IsBusy Then
                    uxOrdersWaitingBar.Visible = True
                    uxOrdersWaitingBar.StartWaiting()
                    _cplJacketsOrdersThread.RunWorkerAsync()
                End If
                If Not _cplJacketDocumentsThread.IsBusy Then
                    uxDocumentsWaitingBar.Visible = True
                    uxDocumentsWaitingBar.StartWaiting()
                    _cplJacketDocumentsThread.RunWorkerAsync()
                End If
            Case "FirstNational"
                Dim row As tblCPLJacket = CType(e.Row.DataBoundItem, tblCPLJacket)

                ' The file number is URL-encoded before it goes into the query. The reply is
                ' searched as text rather than mapped to a type.
                Dim response As String = APIFunctions.CallBrariZaAPI(WebMethods.GETMethod, "Client/CPLJacket/FirstNational/FNTIVoid?CCMasterID=" & ccMasterId.ToString & "&ClientID=" & clientId & "&emailAddress=" & Uri.EscapeDataString(creds.userName) & "&policyNumber=" & row.PolicyNumber & "&fileNumber=" & Web.HttpUtility.UrlEncode(args(1).Trim), "")
                ' The JSON reply deserializes to a plain string that carries the status as markup.
                ' Success is detected by a substring match on that text.
                Dim EscrowArray As String = js.Deserialize(Of String)(response)

                ' A voided order is marked Void and its document set inactive (a document kept
                ' locally has id 0). A failed void shows the raw reply (Failed to Void when there is
                ' none) and nothing is updated.
                If EscrowArray IsNot Nothing AndAlso EscrowArray.Contains("<Status>SUCCEED</Status>") Then
                    Using cl As New TelteNexClient
                        cl.UpdateTblDocumentMakeDocumentActiveOrInactive(row.DocumentId, clientId, False)

                        cl.UpdateTblCPLJacketByCCMasterIDAndNumber(ccMasterId, clientId, row.PolicyNumber, "Void")
                    End Using

                    If Not docsInCloud Then
                        DeleteDocument(row)
                    End If

                    ' In this branch the lists reload only after a successful void, so a failure
                    ' leaves the grid as it was.
                    If Not _cplJacketsOrdersThread.IsBusy Then
                        uxOrdersWaitingBar.Visible = True
                        uxOrdersWaitingBar.StartWaiting()
                        _cplJacketsOrdersThread.RunWorkerAsync()
                    End If
                    If Not _cplJacketDocumentsThread.IsBusy Then
                        If partner = "GarbeTix" Then
                            uxDocumentsGarbeTixWaitingBar.Visible = True
                            uxDocumentsGarbeTixWaitingBar.StartWaiting()
                        Else
                            uxDocumentsWaitingBar.Visible = True
                            uxDocumentsWaitingBar.StartWaiting()
                        End If
                        _cplJacketDocumentsThread.RunWorkerAsync()
                    End If

                Else
                    ' If(EscrowArray, ...) shows the raw reply text when there is one.
                    MessageBox.Show(If(EscrowArray, "Failed to Void"))
                End If
            Case "CATIC"
                ' Upper-casing the column name makes the match below independent of how the column
                ' name is cased.
                Dim _headerText As String = e.Column.Name.ToUpper
                Select Case _headerText
                    Case "REVISE"
                        Dim row As tblCPLJacket = TryCast(e.Row.DataBoundItem, tblCPLJacket)
                        ' The revise request sends the row's PolicyType and PolicyId, and the
                        ' reply is mapped onto an ICLEnvelope.
                        Dim responseString = APIFunctions.CallBrariZaAPI(WebMethods.GETMethod, "Client/CPLJacket/CATIC/ReviseCATICCPL?emailAddress=" & Uri.EscapeDataString(creds.userName) & "&ClientID=" & clientId.ToString & "&ccmasterid=" & ccMasterId.ToString & "&cplType=" & row.PolicyType & "&cplid=" & row.PolicyId, "")
                        Dim responses As ICLEnvelope = js.Deserialize(Of ICLEnvelope)(responseString)
                        If responses Is Nothing Then
                            MessageBox.Show("Failed to Revise")
                            Exit Sub
                        End If

                        ' A non-success status with no returned documents and at least one message
                        ' stops here. A non-success status that still carries documents falls
                        ' through to the checks below, which treat it like a success when there
                        ' are no messages.
                        If responses.Status <> GarbeTix.EnvelopeStatus.Success Then
                            If responses.ICLDocuments Is Nothing OrElse responses.ICLDocuments.Count = 0 Then
                                If responses.Messages IsNot Nothing AndAlso responses.Messages.Count > 0 Then
                                    Dim errorStr As String = String.Empty
                                    For Each msg As EnvelopeMessage In responses.Messages
                                        errorStr &= msg.Text & vbCrLf
                                    Next
                                    MessageBox.Show(errorStr)
                                    Exit Sub
                                End If
                            End If
                        End If
                        ' Any message, even on a success status, is shown instead of storing the
                        ' new document, and the lists are not reloaded.
                        If responses.Messages IsNot Nothing AndAlso responses.Messages.Count > 0 Then
                            Dim errorStr As String = String.Empty
                            For Each msg As EnvelopeMessage In responses.Messages
                                errorStr &= msg.Text & vbCrLf
                            Next
                            MessageBox.Show(errorStr)
                        Else
                            ' Only the first returned document is stored. Its upload returns the
                            ' document id that links the new CPL record to it, and docsInCloud is
                            ' passed along to the helper.
                            If responses.ICLDocuments(0).Document IsNot Nothing Then
                                Dim docId As Long = HelperFunctions.UploadDocumentToCloud(args, clientId, ccMasterId, creds, "CPL_" & responses.ICLDocuments(0).DocumentName, "CPL", responses.ICLDocuments(0).Document, docsInCloud)

                                Using cl As New TelteNexClient
                                    ' The new CPL record takes its number and id from the returned
                                    ' document, but its type comes from the CATIC type dropdown,
                                    ' not from the row being revised.
                                    cl.InsertIntoTblCPLJacket("CPL", ccMasterId, clientId, docId, partner, creds.userName, responses.ICLDocuments(0).ICLNumber, uxCPLTypesCaticDropDown.SelectedValue, responses.ICLDocuments(0).ICLId)

                                    ' The original record is kept and only its status changes to
                                    ' Revised, found by its PolicyNumber.
                                    cl.UpdateTblCPLJacketByCCMasterIDAndNumber(ccMasterId, clientId, row.PolicyNumber, "Revised")

                                End Using
                            End If

                            ' The lists reload whenever no messages came back, even if the first
                            ' document was empty and nothing was stored.
                            If Not _cplJacketsOrdersThread.IsBusy Then
                                uxOrdersWaitingBar.Visible = True
                                uxOrdersWaitingBar.StartWaiting()
                                _cplJacketsOrdersThread.RunWorkerAsync()
                            End If
                            If Not _cplJacketDocumentsThread.IsBusy Then
                                If partner = "GarbeTix" Then
                                    uxDocumentsGarbeTixWaitingBar.Visible = True
                                    uxDocumentsGarbeTixWaitingBar.StartWaiting()
                                Else
                                    uxDocumentsWaitingBar.Visible = True
                                    uxDocumentsWaitingBar.StartWaiting()
                                End If
                                _cplJacketDocumentsThread.RunWorkerAsync()
                            End If
                        End If
                    ' Resubmit follows the same steps as Revise against the resubmit endpoint,
                    ' inserting a new CPL record and marking the old one Resubmitted.
                    Case "RESUBMIT"
                        Dim row As tblCPLJacket = TryCast(e.Row.DataBoundItem, tblCPLJacket)
                        Dim responseString = APIFunctions.CallBrariZaAPI(WebMethods.GETMethod, "Client/CPLJacket/CATIC/ResubmitCATICCPL?emailAddress=" & Uri.EscapeDataString(creds.userName) & "&ClientID=" & clientId.ToString & "&ccmasterid=" & ccMasterId.ToString & "&cplType=" & row.PolicyType & "&cplid=" & row.PolicyId, "")
                        Dim responses As ICLEnvelope = js.Deserialize(Of ICLEnvelope)(responseString)
                        If responses Is Nothing Then
                            MessageBox.Show("Failed to Resubmit")
                            Exit Sub
                        End If

                        ' The same early-exit rule as Revise applies: a non-success status with no
                        ' documents and some messages shows them and stops.
                        If responses.Status <> GarbeTix.EnvelopeStatus.Success Then
                            If responses.ICLDocuments Is Nothing OrElse responses.ICLDocuments.Count = 0 Then
                                If responses.Messages IsNot Nothing AndAlso responses.Messages.Count > 0 Then
                                    Dim errorStr As String = String.Empty
                                    For Each msg As EnvelopeMessage In responses.Messages
                                        errorStr &= msg.Text & vbCrLf
                                    Next
                                    MessageBox.Show(errorStr)
                                    Exit Sub
                                End If
                            End If
                        End If
                        If responses.Messages IsNot Nothing AndAlso responses.Messages.Count > 0 Then
                            Dim errorStr As String = String.Empty
                            For Each msg As EnvelopeMessage In responses.Messages
                                errorStr &= msg.Text & vbCrLf
                            Next
                            MessageBox.Show(errorStr)
                        Else
                            ' As in Revise, only the first document is uploaded and recorded,
                            ' under the type chosen in the CATIC dropdown.
                            If responses.ICLDocuments(0).Document IsNot Nothing Then
                                Dim docId As Long = HelperFunctions.UploadDocumentToCloud(args, clientId, ccMasterId, creds, "CPL_" & responses.ICLDocuments(0).DocumentName, "CPL", responses.ICLDocuments(0).Document, docsInCloud)

                                Using cl As New TelteNexClient
                                    cl.InsertIntoTblCPLJacket("CPL", ccMasterId, clientId, docId, partner, creds.userName, responses.ICLDocuments(0).ICLNumber, uxCPLTypesCaticDropDown.SelectedValue, responses.ICLDocuments(0).ICLId)

                                    cl.UpdateTblCPLJacketByCCMasterIDAndNumber(ccMasterId, clientId, row.PolicyNumber, "Resubmitted")

                                End Using
                            End If

                            If Not _cplJacketsOrdersThread.IsBusy Then
                                uxOrdersWaitingBar.Visible = True
                                uxOrdersWaitingBar.StartWaiting()
                                _cplJacketsOrdersThread.RunWorkerAsync()
                            End If
                            If Not _cplJacketDocumentsThread.IsBusy Then
                                If partner = "GarbeTix" Then
                                    uxDocumentsGarbeTixWaitingBar.Visible = True
                                    uxDocumentsGarbeTixWaitingBar.StartWaiting()
                                Else
                                    uxDocumentsWaitingBar.Visible = True
                                    uxDocumentsWaitingBar.StartWaiting()
                                End If
                                _cplJacketDocumentsThread.RunWorkerAsync()
                            End If
                        End If
                    Case "VOID"

                        Dim data As tblCPLJacket = TryCast(e.Row.DataBoundItem, tblCPLJacket)

                        ' The reason dialog collects a reason id and free-text notes, and it is
                        ' given the client id and email address.
                        Using voidReason As New VoidReasonCatic
                            voidReason.clientId = clientId
                            voidReason.emailAddress = creds.userName

                            ' DialogResult is preset to Cancel so that anything short of an
                            ' explicit OK counts as a cancel, and no void is sent.
                            voidReason.DialogResult = DialogResult.Cancel
                            voidReason.ShowDialog()

                            If voidReason.DialogResult = DialogResult.OK Then
                                Dim _selectedReasonId As Long = voidReason.uxVoidReasonsDropdown.SelectedValue
                                ' The notes are trimmed here and URL-encoded into voidComment
                                ' below. The selected reason id is sent as voidReasonID.
                                Dim _selectedReason As String = voidReason.uxAdditionalNotes.Text.Trim()

                                Dim responseString = APIFunctions.CallBrariZaAPI(WebMethods.GETMethod, "Client/CPLJacket/CATIC/VoidCATICJacket?emailAddress=" & Uri.EscapeDataString(creds.userName) & "&ClientID=" & clientId.ToString & "&ccmasterid=" & ccMasterId.ToString & "&policyid=" & data.PolicyId & "&policyNumber=" & data.PolicyNumber & "&voidComment=" & Web.HttpUtility.UrlEncode(_selectedReason) & "&voidReasonID=" & _selectedReasonId, "")
                                Dim responses As EJacketsRequestEnvelope = js.Deserialize(Of EJacketsRequestEnvelope)(responseString)

                                ' No reply, or any returned message, aborts before the records
                                ' change. Exit Sub also skips the list refresh below.
                                If responses Is Nothing Then
                                    MessageBox.Show("Failed to Void")
                                    Exit Sub
                                End If
                                If responses.Messages IsNot Nothing AndAlso responses.Messages.Count > 0 Then
                                    Dim errorStr As String = String.Empty
                                    For Each msg As EnvelopeMessage In responses.Messages
                                        errorStr &= msg.Text & vbCrLf
                                    Next
                                    MessageBox.Show(errorStr)
                                    Exit Sub
                                End If

                                Using cl As New TelteNexClient
                                    ' Success here is the absence of messages. The jacket is
                                    ' marked Void by PolicyNumber and its document is deactivated.
                                    cl.UpdateTblCPLJacketByCCMasterIDAndNumber(ccMasterId, clientId, data.PolicyNumber, "Void")
                                    cl.UpdateTblDocumentMakeDocumentActiveOrInactive(data.DocumentId, clientId, False)
                                End Using

                                If Not docsInCloud Then
                                    DeleteDocument(data)
                                End If
                            End If
                        End Using

                        ' These reloads sit outside the dialog block, so they also run after the
                        ' dialog is cancelled.
                        If Not _cplJacketsOrdersThread.IsBusy Then
                            uxOrdersWaitingBar.Visible = True
                            uxOrdersWaitingBar.StartWaiting()
                            _cplJacketsOrdersThread.RunWorkerAsync()
                        End If
                        If Not _cplJacketDocumentsThread.IsBusy Then
                            If partner = "GarbeTix" Then
                                uxDocumentsGarbeTixWaitingBar.Visible = True
                                uxDocumentsGarbeTixWaitingBar.StartWaiting()
                            Else
                                uxDocumentsWaitingBar.Visible = True
                                uxDocumentsWaitingBar.StartWaiting()
                            End If
                            _cplJacketDocumentsThread.RunWorkerAsync()
                        End If
                End Select
            Case "AlliantNational"

                Dim row As tblCPLJacket = TryCast(e.Row.DataBoundItem, tblCPLJacket)

                ' Only a VOID column is handled. Clicks on other command columns do nothing for
                ' this partner.
                Select Case e.Column.Name.ToUpper
                    Case "VOID"
                        Dim responseString As String
                        ' The radio button picks the CPL or jacket endpoint. Both send the row's
                        ' PolicyNumber, under cplid or jacketid respectively.
                        If uxCplRadioButton.IsChecked Then
                            responseString = APIFunctions.CallBrariZaAPI(WebMethods.GETMethod, "Client/CPLJacket/AlliantNational/VoidCPL?emailAddress=" & Uri.EscapeDataString(creds.userName) & "&CCMasterID=" & ccMasterId.ToString & "&ClientID=" & clientId & "&cplid=" & row.PolicyNumber, "")
                        Else
                            responseString = APIFunctions.CallBrariZaAPI(WebMethods.GETMethod, "Client/CPLJacket/AlliantNational/VoidJacket?emailAddress=" & Uri.EscapeDataString(creds.userName) & "&CCMasterID=" & ccMasterId.ToString & "&ClientID=" & clientId & "&jacketid=" & row.PolicyNumber, "")
                        End If

                        Dim responses As Response = js.Deserialize(Of Response)(responseString)

                        ' The success flag alone decides. On success the record is marked Void by
                        ' its row Id, as in the Investors branch.
                        If responses IsNot Nothing AndAlso responses.success Then
                            Using cl As New TelteNexClient
                                cl.UpdateTblCPLJacketByCCMasterIDAndCPLJacketID(ccMasterId, clientId, row.Id, "Void")
                                cl.UpdateTblDocumentMakeDocumentActiveOrInactive(row.DocumentId, clientId, False)
                            End Using

                            If Not docsInCloud Then
                                DeleteDocument(row)
                            End If

                            ' ErrorMessage is shown as an information message even on success, so
                            ' the reply's text is displayed either way.
                            MsgBox(responses.ErrorMessage, MsgBoxStyle.Information, Me.Text)


                            ' Here the lists reload only after a successful void.
                            If Not _cplJacketsOrdersThread.IsBusy Then
                                uxOrdersWaitingBar.Visible = True
                                uxOrdersWaitingBar.StartWaiting()
                                _cplJacketsOrdersThread.RunWorkerAsync()
                            End If
                            If Not _cplJacketDocumentsThread.IsBusy Then
                                uxDocumentsWaitingBar.Visible = True
                                uxDocumentsWaitingBar.StartWaiting()
                                _cplJacketDocumentsThread.RunWorkerAsync()
                            End If
                        Else
                            ' On failure, ErrorMessage is shown as a warning, or Failed to Void
                            ' when the reply did not deserialize.
                            MsgBox(If(responses IsNot Nothing, responses.ErrorMessage, "Failed to Void"), MsgBoxStyle.Exclamation, Me.Text)
                        End If
                End Select
        End Select
    End Sub
    ''' <summary>
    ''' Deletes the local copy of an order's document from the file's archive folder. The folder is
    ''' args(2) joined directly with ARCHIVE DOCUMENTS and args(1) passed through ValidFileName, so
    ''' args(2) must already end with a separator. A DocumentId of 0 means there is no stored
    ''' document and nothing happens. A missing database record or a missing file is also skipped
    ''' without a message.
    ''' </summary>
    Private Sub DeleteDocument(ByVal row As tblCPLJacket)
        Dim orderDocument As tblDocument = Nothing
        Dim path As String = args(2) + "ARCHIVE DOCUMENTS\" + HelperFunctions.ValidFileName(args(1).Trim)

        If row.DocumentId <> 0 Then
            'get the document from database 
            Using cc As New TelteNexClient
                ' The file name comes from the database record, so it has to be looked up before
                ' the full path can be built.
                orderDocument = cc.GetDocumentByDocID(row.DocumentId, clientId)
            End Using
            If orderDocument IsNot Nothing Then
                ' The existence check keeps File.Delete from being called for a file that was
                ' never stored locally or was already removed.
                If File.Exists(path + "\" + orderDocument.DocumentName) Then
                    File.Delete(path + "\" + orderDocument.DocumentName)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Turns an XML string into msTokenAtoms with XmlSerializer. Any exception, such as malformed
    ''' XML or a Nothing input that StringReader rejects, is swallowed and Nothing is returned, so
    ''' callers must check the result before using it.
    ''' </summary>
    Private Function DeserializeTokenResults(ByVal results As String) As msTokenAtoms

        Dim passedList As msTokenAtoms = Nothing
        Try

            Dim serializer As New XmlSerializer(GetType(msTokenAtoms))

            If serializer IsNot Nothing Then
                Using reader As New StringReader(results)
                    If reader IsNot Nothing Then
                        passedList = CType(serializer.Deserialize(reader), msTokenAtoms)
                    Else
                        MessageBox.Show("An error has occurred." & vbNewLine & vbNewLine & "Could not create StringReader")
                    End If
                End Using
            End If

        Catch ex As Exception
        End Try

        ' passedList stays Nothing unless deserialization completed, which is the only signal of
        ' failure this function gives.
        Return passedList
    End Function

End Class
