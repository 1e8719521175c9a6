' Handles the document and order grids of the CPL/jacket form, plus the controls that switch
' between CPL and policy-jacket mode and start a jacket order, for the two partners chosen by the
' partner string. Viewing maps a document to a path in the local archive and downloads it first
' when it is in the cloud and has no FileNo. Voiding calls the partner's web API; on success it
' marks the jacket row void and its document inactive through TelteNexClient, and deletes the
' local file when documents are kept locally. After a change the grids reload through background
' workers, each started only when idle. Picking an agent fetches underwriter options that decide
' which jacket buttons show, and those buttons open FidelityJackets with state copied from this
' form.
Imports welteTix.ccLink
Imports welteTix.HelperFunctions
Imports welteTix.APIFunctions
Imports System.Web
Imports Newtonsoft.Json
Imports Telerik.WinControls.UI

Partial Public Class FidelityCPLJackets
    Inherits Telerik.WinControls.UI.RadForm


    ''' <summary>
    ''' Only the "View" command column does anything here; clicks on other command columns fall
    ''' through the Select Case. Any exception raised while resolving, downloading or opening the
    ''' document is shown as a plain message box instead of leaving the handler.
    ''' </summary>
    Private Sub uxDocumentsGridView_CommandCellClick(sender As Object, e As GridViewCellEventArgs) Handles uxDocumentsGridView.CommandCellClick
        Try
            Select Case CType(e, GridViewCellEventArgs).Column.Name
                Case = "View"
                    Dim document As tblDocument = CType(CType(e, GridViewCellEventArgs).Row.DataBoundItem, tblDocument)
                    Dim docDir As String
                    ' The grid row's tblDocument is copied into the Documents shape that
                    ' DocumentViewer takes. The numeric DocumentID becomes a string id.
                    ' DocumentName serves as both the display text and the file name.
                    Dim tempDoc As New Documents With {
                        .createDate = document.CreatedDateTime,
                        .displayText = document.DocumentName,
                        .fileSize = document.FileSize,
                        .id = CStr(document.DocumentID),
                        .name = document.DocumentName
                    }
                    ' Cloud documents are read from a "Downloads" subfolder, while local ones sit
                    ' directly in the archive folder named after the trimmed, sanitised args(1).
                    ' args(2) is joined with no separator added, so it has to end with one for the
                    ' path to be valid.
                    If docsInCloud Then
                        docDir = args(2) & "ARCHIVE DOCUMENTS\" & ValidFileName(args(1).Trim) & "\Downloads"
                    Else
                        docDir = args(2) & "ARCHIVE DOCUMENTS\" & ValidFileName(args(1).Trim)
                    End If
                    tempDoc.fullName = docDir & "\" & document.DocumentName

                    ' A document with no FileNo is fetched from the cloud before it is opened, so
                    ' the path built above exists when the viewer or the shell opens it.
                    ' Local-mode documents are never downloaded.
                    If document.FileNo Is Nothing AndAlso docsInCloud Then
                        DownloadDocumentFromCloud(args, clientId, ccMasterId, creds, document.DocumentID)
                    End If
                    ' For Old Republic, a PDF can instead be opened by the shell's default "open"
                    ' handler. The extension test ignores case, so ".PDF" also qualifies. Choosing
                    ' Yes starts the external program and skips the built-in viewer. Choosing No
                    ' falls through to DocumentViewer.
                    If partner = "OldRepublicCPLJacket" Then
                        If tempDoc.fullName.ToLower().EndsWith(".pdf") AndAlso MsgBox("Do you want to open this document in Adobe reader?",
                                                                                     MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.Yes Then
                            Dim psi As New ProcessStartInfo With {
                                .FileName = tempDoc.fullName,
                                .Verb = "open"
                            }
                            Process.Start(psi)
                            Exit Sub
                        End If
                    End If

                    ' The viewer runs as a modal dialog and is disposed by the Using block once it
                    ' closes.
                    Using dv As New DocumentViewer(args(1).Trim, docsInCloud, args(0), args(2), tempDoc, MRUBranch, Nothing)
                        dv.ShowDialog()
                    End Using

            End Select
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Removes only the local archive copy of a jacket's document. Nothing happens when the row has
    ''' DocumentId 0, when the service returns no document, or when the file is already gone. The
    ''' path has no "Downloads" part, so it matches the local-mode path used for viewing. Callers
    ''' invoke this only when docsInCloud is False.
    ''' </summary>
    Private Sub DeleteDocument(row As tblCPLJacket)
        Dim document As tblDocument = Nothing
        Dim docDir As String = args(2) & "ARCHIVE DOCUMENTS\" & ValidFileName(args(1).Trim)
        If row.DocumentId <> 0 Then
            Using clint As New TelteNexClient
                document = clint.GetDocumentByDocID(row.DocumentId, clientId)
            End Using
            If Not document Is Nothing Then
                If System.IO.File.Exists(docDir & "\" & document.DocumentName) Then System.IO.File.Delete(docDir & "\" & document.DocumentName)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The bound tblCPLJacket is read before the column is checked, so it is available to both the
    ''' Void and Remit branches.
    ''' </summary>
    Private Sub uxOrdersGridView_CommandCellClick(sender As Object, e As GridViewCellEventArgs) Handles uxOrdersGridView.CommandCellClick
        Dim jacket As tblCPLJacket = CType(CType(e, GridViewCellEventArgs).Row.DataBoundItem, tblCPLJacket)
        Select Case CType(e, GridViewCellEventArgs).Column.Name
            Case = "Void"
                Select Case partner
                    Case "Fidelity"
                        ' A Fidelity policy jacket needs a reason, so the void popup is shown. A
                        ' Fidelity CPL is voided at once with an empty reason. Exit Sub skips the
                        ' refresh below because VoidCPLJacket starts its own.
                        If jacket.CPLorJacket = "PolicyJacket" Then
                            PopupVoid.BringToFront()
                            PopupVoid.Show()
                        Else
                            VoidCPLJacket(jacket, "")
                        End If
                        Exit Sub

                    Case "OldRepublicCPLJacket"
                        ' An Old Republic CPL is voided in this handler with a GET call, and the
                        ' row's PolicyNumber is sent as orderID. Only the email address is
                        ' URL-encoded.
                        If jacket.CPLorJacket = "CPL" Then
                            Dim res As Response
                            Dim APIString As String = String.Format("Client/CPLJacket/OldRepublic/OldRepublicCPLVoid?emailAddress={0}&orderID={1}&ClientID={2}",
                                    HttpUtility.UrlEncode(creds.userName), jacket.PolicyNumber, clientId)
                            res = JsonConvert.DeserializeObject(Of Response)(CallBrariZaAPI(WebMethods.GETMethod, APIString, String.Empty))
                            ' On success only this one row is voided and its document made
                            ' inactive, unlike the jacket path in VoidCPLJacket. The server's
                            ' ErrorMessage text is shown as the information message. On failure
                            ' the handler exits before any refresh.
                            If res.success Then
                                Using clint As New TelteNexClient
                                    clint.UpdateTblCPLJacketByCCMasterIDAndCPLJacketID(ccMasterId, clientId, jacket.Id, "Void")
                                    clint.UpdateTblDocumentMakeDocumentActiveOrInactive(jacket.DocumentId, clientId, False)
                                End Using
                                If Not docsInCloud Then
                                    DeleteDocument(jacket)
                                End If
                                MsgBox(res.ErrorMessage, vbOKOnly Or vbInformation, Me.Text)
                            Else
                                MsgBox(res.ErrorMessage, vbOKOnly Or vbCritical, Me.Text)
                                Exit Sub
                            End If
                        Else
                            ' An Old Republic jacket void needs a reason too, so the popup is
                            ' moved to a fixed spot and shown. Control then falls through to the
                            ' refresh below.
                            PopupVoid.Location = New Point(273, 18)
                            PopupVoid.BringToFront()
                            PopupVoid.Show()
                        End If

                    Case Else
                        Exit Sub
                End Select

                ' The orders and documents workers are restarted only when idle, because
                ' RunWorkerAsync throws InvalidOperationException on a BackgroundWorker that is
                ' still busy. The waiting bars are shown first so the grids look busy while
                ' reloading.
                If Not _cplJacketsOrdersThread.IsBusy Then
                    uxOrdersWaitingBar.Visible = True
                    uxOrdersWaitingBar.StartWaiting()
                    _cplJacketsOrdersThread.RunWorkerAsync()
                End If
                If Not _cplJacketDocumentsThread.IsBusy Then
                    uxDocsWaitingBar.Visible = True
                    uxDocsWaitingBar.StartWaiting()
                    _cplJacketDocumentsThread.RunWorkerAsync()
                End If

            ' Remittance exists only for Fidelity. FidelityRemit gets this form's context plus the
            ' jacket's policy number, type and id, and runs modally.
            Case = "Remit"
                If partner = "Fidelity" Then
                    Using ffrm As New FidelityRemit
                        ffrm.args = args
                        ffrm.docsInCloud = docsInCloud
                        ffrm.ccMasterId = ccMasterId
                        ffrm.clientId = clientId
                        ffrm.policynumber = jacket.PolicyNumber
                        ffrm.userInfo = userInfo
                        ffrm.creds = creds
                        ffrm.policyType = jacket.PolicyType
                        ffrm.policyID = jacket.PolicyId
                        ffrm.dbEngine = dbEngine
                        ffrm.Text = "Fidelity Policy Upload - " & args(1).Trim() & "-" & jacket.PolicyType
                        ffrm.ShowDialog()
                    End Using
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Sends the void request for the partner, then on success updates local records, reports the
    ''' result and reloads both grids. reason is the text entered in the void popup, or "" for a
    ''' Fidelity CPL. If partner matches neither case, res is still Nothing when it is tested below.
    ''' </summary>
    Private Sub VoidCPLJacket(row As tblCPLJacket, reason As String)
        Dim res As Response = Nothing
        Select Case partner
            Case "Fidelity"
                ' The Fidelity jacket and CPL voids post to different endpoints with different
                ' bodies. A jacket sends policyNumber with the user token, while a CPL sends the
                ' same PolicyNumber as documentID with jwtToken. The reply is deserialized as
                ' CPLJacketTypes but read only through the success and ErrorMessage members of
                ' Response.
                If row.CPLorJacket = "PolicyJacket" Then
                    Dim ea = New With {.policyNumber = row.PolicyNumber, .emailAddress = creds.userName, .reason = reason, .user_token = userInfo.user_token}
                    res = JsonConvert.DeserializeObject(Of CPLJacketTypes)(CallBrariZaAPI(WebMethods.POSTMethod, "Fidelity/CPLJacket/VoidJacket", JsonConvert.SerializeObject(ea)))
                Else
                    Dim ea = New With {.documentID = row.PolicyNumber, .emailAddress = creds.userName, .reason = reason, .jwtToken = jwtToken}
                    res = JsonConvert.DeserializeObject(Of CPLJacketTypes)(CallBrariZaAPI(WebMethods.POSTMethod, "Fidelity/CPLJacket/VoidCPL", JsonConvert.SerializeObject(ea)))
                End If
            Case "OldRepublicCPLJacket"
                ' The email address, the free-text reason and the policy type are URL-encoded. The
                ' other values go into the query as they are.
                Dim APIString As String = String.Format("emailAddress={0}&CCMasterID={1}&ClientID={2}&policyID={3}&why={4}&policyTypeFromDesc={5}",
                         HttpUtility.UrlEncode(creds.userName), ccMasterId, clientId, row.PolicyNumber, HttpUtility.UrlEncode(reason), HttpUtility.UrlEncode(row.PolicyType))

                ' The Old Republic jacket void is a GET with every value in the query string, so
                ' the whole request is encoded in the URL.
                res = JsonConvert.DeserializeObject(Of Response)(CallBrariZaAPI(WebMethods.GETMethod, "Client/CPLJacket/OldRepublic/OldRepublicJacketVoid?" & APIString, String.Empty))
        End Select
        If res.success Then
            Using clint As New TelteNexClient
                ' For Old Republic, every row in the orders grid that shares the voided
                ' PolicyNumber is voided. For example, two rows with the same policy number are
                ' both marked "Void" and both documents made inactive. Other partners update only
                ' the clicked row.
                Select Case partner
                    Case "OldRepublicCPLJacket"
                        Dim jackets As List(Of tblCPLJacket) = uxOrdersGridView.DataSource
                        For Each jacket As tblCPLJacket In jackets
                            If jacket.PolicyNumber = row.PolicyNumber Then
                                clint.UpdateTblCPLJacketByCCMasterIDAndCPLJacketID(ccMasterId, clientId, jacket.Id, "Void")
                                clint.UpdateTblDocumentMakeDocumentActiveOrInactive(jacket.DocumentId, clientId, False)
                                If Not docsInCloud Then
                                    DeleteDocument(jacket)
                                End If
                            End If
                        Next
                    Case Else
                        clint.UpdateTblCPLJacketByCCMasterIDAndCPLJacketID(ccMasterId, clientId, row.Id, "Void")
                        clint.UpdateTblDocumentMakeDocumentActiveOrInactive(row.DocumentId, clientId, False)
                        If Not docsInCloud Then
                            DeleteDocument(row)
                        End If
                End Select
            End Using
            ' The success text depends on CPLorJacket, and any value other than "PolicyJacket" is
            ' reported as a CPL.
            If row.CPLorJacket = "PolicyJacket" Then
                MsgBox("Policy Jacket " & row.PolicyNumber & " voided successfully.", vbOKOnly Or vbInformation, Me.Text)
            Else
                MsgBox("CPL " & row.PolicyNumber & " voided successfully.", vbOKOnly Or vbInformation, Me.Text)
            End If
            If Not _cplJacketsOrdersThread.IsBusy Then
                uxOrdersWaitingBar.Visible = True
                uxOrdersWaitingBar.StartWaiting()
                _cplJacketsOrdersThread.RunWorkerAsync()
            End If
            If Not _cplJacketDocumentsThread.IsBusy Then
                uxDocsWaitingBar.Visible = True
                uxDocsWaitingBar.StartWaiting()
                _cplJacketDocumentsThread.RunWorkerAsync()
            End If
        Else
            ' A failed void changes no local data and starts no reload. Only the server's message
            ' is shown.
            MsgBox(res.ErrorMessage, vbOKOnly Or vbCritical, Me.Text)
        End If
    End Sub

    ''' <summary>
    ''' The handler acts only after bLoaded is set and only for the button becoming checked. A
    ''' toggle change also fires for the button being unchecked, and skipping that case avoids
    ''' switching and reloading twice.
    ''' </summary>
    Private Sub uxJacketsRadioButton_ToggleStateChanged(sender As Object, jargs As StateChangedEventArgs) Handles uxJacketsRadioButton.ToggleStateChanged
        If bLoaded Then
            If CType(sender, RadToggleButton).IsChecked Then
                Select Case partner
                    Case "Fidelity"
                        ' Fidelity jacket mode shows the jacket group, disables the attorney/agent
                        ' panel and reveals the Remit column, which exists for jackets only.
                        rgCPL.Visible = False
                        rgJacket.Visible = True
                        pnlFidelityAttyAgent.Enabled = False
                        uxOrdersGridView.Columns("Remit").IsVisible = True
                    Case "OldRepublicCPLJacket"
                        ' Old Republic jacket mode also clears the approved-attorney list's data
                        ' source, so no CPL attorney list is left bound while in jacket mode.
                        rgOldRepublicCPL.Visible = False
                        rgORJackets.Visible = True
                        rgORApprovedAttorney.Enabled = False
                        rgORApprovedAttorney.DataSource = Nothing
                End Select
                If Not _cplJacketsOrdersThread.IsBusy Then
                    uxOrdersWaitingBar.Visible = True
                    uxOrdersWaitingBar.StartWaiting()
                    _cplJacketsOrdersThread.RunWorkerAsync()
                End If
                If Not _cplJacketDocumentsThread.IsBusy Then
                    uxDocsWaitingBar.Visible = True
                    uxDocsWaitingBar.StartWaiting()
                    _cplJacketDocumentsThread.RunWorkerAsync()
                End If
                ' The initializer worker is started last. While it runs, the ToggleStateChanging
                ' handlers cancel any further mode switch.
                If Not _cplJacketInitialize.IsBusy Then
                    uxAgentsWaitingBar.StartWaiting()
                    uxAgentsWaitingBar.Visible = True
                    _cplJacketInitialize.RunWorkerAsync()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Loads the owner record for the file named by args(1) on first use only and caches it in
    ''' entTIOWNER. If the DAL returns Nothing, the next call tries again.
    ''' </summary>
    Private Sub GetTIowner()
        If entTIOWNER Is Nothing Then entTIOWNER = New TiOwnersDAL(args(2), dbEngine).GetRecord(args(1))
    End Sub
    ''' <summary>
    ''' Lazy loader for the lender record, on the same pattern as the owner one, cached in
    ''' entTILENDER.
    ''' </summary>
    Private Sub GetTILender()
        If entTILENDER Is Nothing Then entTILENDER = New TiLendersDAL(args(2), dbEngine).GetRecord(args(1))
    End Sub

    ''' <summary>
    ''' Mirror of the jackets handler for CPL mode. Inside this method, args is the event-args
    ''' parameter and hides the form's args array.
    ''' </summary>
    Private Sub uxCplRadioButton_ToggleStateChanged(sender As Object, args As StateChangedEventArgs) Handles uxCplRadioButton.ToggleStateChanged
        If bLoaded Then
            If CType(sender, RadToggleButton).IsChecked Then
                Select Case partner
                    Case "Fidelity"
                        rgCPL.Visible = True
                        rgJacket.Visible = False
                        ' CPL mode hides the Remit column and enables the attorney/agent panel
                        ' again, undoing the jacket-mode settings.
                        uxOrdersGridView.Columns("Remit").IsVisible = False
                        pnlFidelityAttyAgent.Enabled = True
                    Case "OldRepublicCPLJacket"
                        rgOldRepublicCPL.Visible = True
                        rgORJackets.Visible = False
                        rgORApprovedAttorney.Enabled = True
                End Select
                If Not _cplJacketsOrdersThread.IsBusy Then
                    uxOrdersWaitingBar.Visible = True
                    uxOrdersWaitingBar.StartWaiting()
                    _cplJacketsOrdersThread.RunWorkerAsync()
                End If
                If Not _cplJacketDocumentsThread.IsBusy Then
                    uxDocsWaitingBar.Visible = True
                    uxDocsWaitingBar.StartWaiting()
                    _cplJacketDocumentsThread.RunWorkerAsync()
                End If
                If Not _cplJacketInitialize.IsBusy Then
                    uxAgentsWaitingBar.StartWaiting()
                    uxAgentsWaitingBar.Visible = True
                    _cplJacketInitialize.RunWorkerAsync()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Cancels the toggle while _cplJacketInitialize is busy, so the mode cannot change while agent
    ''' data is still loading.
    ''' </summary>
    Private Sub uxJacketsRadioButton_ToggleStateChanging(sender As Object, args As StateChangingEventArgs) Handles uxJacketsRadioButton.ToggleStateChanging
        args.Cancel = _cplJacketInitialize.IsBusy
    End Sub

    Private Sub uxCplRadioButton_ToggleStateChanging(sender As Object, args As StateChangingEventArgs) Handles uxCplRadioButton.ToggleStateChanging
        args.Cancel = _cplJacketInitialize.IsBusy
    End Sub

    ''' <summary>
    ''' Each agent change first clears the name-for-document list and the property types, so nothing
    ''' from the previous agent remains. The "Please Select" placeholder entry stops the handler
    ''' there.
    ''' </summary>
    Private Sub uxJacketAgent_SelectedIndexChanged(sender As Object, e As Telerik.WinControls.UI.Data.PositionChangedEventArgs) Handles uxJacketAgent.SelectedIndexChanged
        uxJacketNamefordocument.Items.Clear()
        uxPropertyType.DataSource = Nothing
        If Not uxJacketAgent.Text.Contains("Please Select") Then
            Dim agent As JacketAgent = CType(uxJacketAgent.SelectedItem.DataBoundItem, JacketAgent)
            ' Agents flagged useDba offer three names for the document: the customer, the contract
            ' name, or both joined as "customer ,contractName". The first is preselected. Other
            ' agents leave the list empty and disabled.
            If agent.useDba = True Then
                uxJacketNamefordocument.Enabled = True
                uxJacketNamefordocument.Items.Add(New RadListDataItem(agent.customer, agent.customer))
                uxJacketNamefordocument.Items.Add(New RadListDataItem(agent.contractName, agent.contractName))
                uxJacketNamefordocument.Items.Add(New RadListDataItem(agent.customer & " ," & agent.contractName, agent.customer & " ," & agent.contractName))
                uxJacketNamefordocument.SelectedIndex = 0
            Else
                uxJacketNamefordocument.Enabled = False
            End If
            ' The underwriter options for this agent come from a POST call with the agent number,
            ' user token and email address.
            Dim ea = New With {.agentNumber = agent.agentNumber, .userToken = userInfo.user_token, .emailAddress = creds.userName}
            Dim res As JacketAgentUnderwriterOptions = JsonConvert.DeserializeObject(Of JacketAgentUnderwriterOptions)(
                CallBrariZaAPI(WebMethods.POSTMethod, "Fidelity/CPLJacket/GetUnderwriterOptions", JsonConvert.SerializeObject(ea)))
            If res.success Then
                ' A placeholder is put at the top of the property types, unless clientId is 16.
                ' Its text contains "Please Select", which btnGetJacket_Click uses to refuse an
                ' order. For client 16 the first real type is preselected instead.
                Dim pt As New Propertytype With {.description = " ---Please Select ---"}
                If clientId <> 16 Then res.propertyTypes.Insert(0, pt)
                uxPropertyType.DisplayMember = "description"
                uxPropertyType.ValueMember = "description"
                uxPropertyType.DataSource = res.propertyTypes
                uxPropertyType.SelectedIndex = 0
                Dim pty As New Policytype With {.description = "--- Please Select ---", .policyTypeCode = String.Empty}
                res.policyTypes.Insert(0, pty)
                ' The jacket buttons are hidden, then shown if any policy type description
                ' contains "owner" or "lender", ignoring case. Because of the ElseIf, a
                ' description with both words turns on only the owner button. The inserted
                ' placeholder contains neither word.
                btnLenderJacket.Visible = False
                btnOwnerJacket.Visible = False
                For Each policy As Policytype In res.policyTypes
                    If policy.description.ToLower.Contains("owner") Then
                        btnOwnerJacket.Visible = True
                    ElseIf policy.description.ToLower.Contains("lender") Then
                        btnLenderJacket.Visible = True
                    End If
                Next

            Else
                MsgBox(res.ErrorMessage, vbOKOnly Or vbCritical, Me.Text)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Both jacket buttons share this handler, and the button name decides the branch. A name
    ''' containing "Lender" means a lender jacket; any other name is handled as an owner jacket,
    ''' although the form is opened below only if the name contains "Owner".
    ''' </summary>
    Private Sub btnGetJacket_Click(sender As Object, e As EventArgs) Handles btnOwnerJacket.Click, btnLenderJacket.Click
        Dim btn As RadButton = CType(sender, RadButton)
        Dim jackets As List(Of tblCPLJacket) = uxOrdersGridView.DataSource
        If btn.Name.Contains("Lender") Then
            GetTILender()
            If entTILENDER IsNot Nothing Then
                ' jacketEffDate is replaced only when the record's EFFDATE is not Date.MinValue. A
                ' value set by an earlier click on this form therefore stays in place.
                If entTILENDER.EFFDATE <> Date.MinValue Then jacketEffDate = entTILENDER.EFFDATE
            End If
            ' Existing orders are checked by a case-sensitive "Lender" or "Owner" match on
            ' PolicyType. If one is found, the user must confirm ordering another. The lender
            ' branch loads its record before this check, while the owner branch loads its record
            ' after it.
            If jackets.Where(Function(i) i.PolicyType.Contains("Lender")).Count > 0 Then
                If MsgBox("A Lender Policy jacket has already been ordered. Do you want to order another one? ", vbYesNo, Me.Text) = vbNo Then
                    Exit Sub
                End If
            End If
        Else
            If jackets.Where(Function(i) i.PolicyType.Contains("Owner")).Count > 0 Then
                If MsgBox("An Owner Policy jacket has already been ordered. Do you want to order another one? ", vbYesNo, Me.Text) = vbNo Then
                    Exit Sub
                End If
            End If
            GetTIowner()
            If entTIOWNER IsNot Nothing Then
                If entTIOWNER.EFFDATE <> Date.MinValue Then jacketEffDate = entTIOWNER.EFFDATE
            End If
        End If

        ' An effective date that is still unset, from neither a record nor an earlier click,
        ' blocks the order.
        If jacketEffDate = Nothing Then
            MsgBox("Please enter Effective Date before ordering Jacket", vbOKOnly Or vbCritical, Me.Text)
            Exit Sub
        End If
        ' An order needs both a real agent and a real property type; the placeholder text is what
        ' marks "nothing chosen". Both records are loaded here so the jacket form gets the lender
        ' and owner data together.
        If Not uxJacketAgent.Text.Contains("Please Select") AndAlso Not uxPropertyType.Text.Contains("Please Select") Then
            Dim agent As JacketAgent = CType(uxJacketAgent.SelectedItem.DataBoundItem, JacketAgent)
            GetCPLTypes(False)
            GetTILender()
            GetTIowner()

            Dim effDate As String = String.Empty
            If btn.Name.Contains("Lender") Then
                ' The effective date passed on is formatted as "MM/dd/yyyy" from the record for
                ' this jacket type. It stays an empty string when that record's EFFDATE is
                ' Date.MinValue.
                If entTILENDER.EFFDATE <> Date.MinValue Then effDate = Convert.ToDateTime(entTILENDER.EFFDATE).ToString("MM/dd/yyyy")
                ' FidelityJackets is opened with jacketType "L" and the lender form fields from
                ' types. The owner branch uses "O" and the owner fields. Both branches copy the
                ' same context.
                Using lenderJacketForm As New FidelityJackets
                    lenderJacketForm.docsInCloud = Me.docsInCloud
                    lenderJacketForm.effectiveDate = effDate
                    lenderJacketForm.jacketType = "L"
                    lenderJacketForm.args = args
                    lenderJacketForm.creds = Me.creds
                    lenderJacketForm.partner = partner
                    lenderJacketForm.userInfo = Me.userInfo
                    lenderJacketForm.propertyTYpe = CStr(uxPropertyType.SelectedValue)
                    lenderJacketForm.agent = CType(uxJacketAgent.SelectedItem.DataBoundItem, JacketAgent)
                    lenderJacketForm.clientId = clientId
                    lenderJacketForm.formFields = Me.types.lender
                    lenderJacketForm.ccM = ccm
                    lenderJacketForm.tiLender = entTILENDER
                    lenderJacketForm.tiOwner = entTIOWNER
                    lenderJacketForm.dbEngine = dbEngine
                    lenderJacketForm.userToken = userInfo.user_token
                    lenderJacketForm.NameForDocument = uxJacketNamefordocument.Text
                    lenderJacketForm.ccMasterId = ccMasterId
                    lenderJacketForm.formText = Me.Text & " - Lender Policy"
                    lenderJacketForm.ShowDialog()
                End Using
                ' Once the modal jacket form closes, the orders and documents grids reload so a
                ' newly ordered jacket appears.
                If Not _cplJacketsOrdersThread.IsBusy Then
                    uxOrdersWaitingBar.Visible = True
                    uxOrdersWaitingBar.StartWaiting()
                    _cplJacketsOrdersThread.RunWorkerAsync()
                End If
                If Not _cplJacketDocumentsThread.IsBusy Then
                    uxDocsWaitingBar.Visible = True
                    uxDocsWaitingBar.StartWaiting()
                    _cplJacketDocumentsThread.RunWorkerAsync()
                End If
            ElseIf btn.Name.Contains("Owner") Then
                If entTIOWNER.EFFDATE <> Date.MinValue Then effDate = Convert.ToDateTime(entTIOWNER.EFFDATE).ToString("MM/dd/yyyy")
                Using ownerJacketForm As New FidelityJackets
                    ownerJacketForm.docsInCloud = Me.docsInCloud
                    ownerJacketForm.effectiveDate = effDate
                    ownerJacketForm.jacketType = "O"
                    ownerJacketForm.args = args
                    ownerJacketForm.creds = Me.creds
                    ownerJacketForm.userInfo = Me.userInfo
                    ownerJacketForm.partner = partner

                    ownerJacketForm.propertyTYpe = CStr(uxPropertyType.SelectedValue)
                    ownerJacketForm.agent = CType(uxJacketAgent.SelectedItem.DataBoundItem,
                    JacketAgent)

                    ownerJacketForm.clientId = clientId
                    ownerJacketForm.ccM = ccm
                    ownerJacketForm.tiLender = entTILENDER
                    ownerJacketForm.tiOwner = entTIOWNER
                    ownerJacketForm.formFields = Me.types.owner
                    ownerJacketForm.dbEngine = dbEngine
                    ownerJacketForm.userToken = userInfo.user_token
                    ownerJacketForm.ccMasterId = ccMasterId
                    ownerJacketForm.NameForDocument = uxJacketNamefordocument.Text
                    ownerJacketForm.formText = Me.Text & " - Owner Policy"
                    ownerJacketForm.ShowDialog()
                End Using
                If Not _cplJacketsOrdersThread.IsBusy Then
                    uxOrdersWaitingBar.Visible = True
                    uxOrdersWaitingBar.StartWaiting()
                    _cplJacketsOrdersThread.RunWorkerAsync()
                End If
                If Not _cplJacketDocumentsThread.IsBusy Then
                    uxDocsWaitingBar.Visible = True
                    uxDocsWaitingBar.StartWaiting()
                    _cplJacketDocumentsThread.RunWorkerAsync()
                End If
            End If
        Else
            If uxJacketAgent.Text.Contains("Please Select") Then
                MsgBox("Please select Issuing Agent", vbOKOnly + vbCritical, Me.Text)
            ElseIf uxPropertyType.Text.Contains("Please Select") Then
                MsgBox("Please select  Property Type", vbOKOnly + vbCritical, Me.Text)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Closing the popup this way hides it without sending any void request.
    ''' </summary>
    Private Sub btnCancelVoid_Click(sender As Object, e As EventArgs) Handles btnCancelVoid.Click
        PopupVoid.Hide()
    End Sub

End Class
