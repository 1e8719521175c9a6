' Voids a selected order, fills an address box from one of two address sets, requests a CPL
' document through a JSON POST, and opens a separate dialog that issues jackets. The request path
' validates dropdowns, collects checked attorney rows and serializes a request. On success it
' uploads the returned bytes and records the order before the lists refresh. Both issuing paths
' end by starting the documents and orders background workers, each only when idle, so the grids
' reload with the new entries.
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports Newtonsoft.Json
Imports Telerik.WinControls.UI
Imports Telerik.WinControls.UI.Data

Partial Public Class FidelityCPLJackets
    Inherits Telerik.WinControls.UI.RadForm

    Private Sub btnVoid_Click(sender As Object, e As EventArgs) Handles btnVoid.Click
        ' IsNullOrEmpty rejects only an empty box, so a reason made of spaces still passes.
        If String.IsNullOrEmpty(txtVoidReason.Text) Then
            MsgBox("Please enter a void reason", MsgBoxStyle.Critical, Text)
            Exit Sub
        End If

        ' The order comes from the grid's current row, so a row must be selected, and its bound
        ' item must be a tblCPLJacket or the cast throws.
        popupVoid.Hide()
        Dim entOrder = DirectCast(uxOrdersGridView.CurrentRow.DataBoundItem, ccLink.tblCPLJacket)
        VoidCPLJacket(entOrder, txtVoidReason.Text)

    End Sub

    ''' <summary>
    ''' One handler serves all seven dropdowns; the helper resizes whichever popup raised the event,
    ''' and its result is kept in _widestOrderTypes.
    ''' </summary>
    Private Sub AdjustWidth_PopupOpened(sender As Object, e As EventArgs) Handles uxJacketNamefordocument.PopupOpened, uxAgent.PopupOpened,
                                                                                  uxNameforDocument.PopupOpened, uxSecAgentNameforDocument.PopupOpened, uxAttynameForDocument.PopupOpened, uxJacketAgent.PopupOpened, uxCPLTypes.PopupOpened

        _widestOrderTypes = HelperFunctions.ResizeDropDownWindow(sender)
    End Sub

    ''' <summary>
    ''' Two checkboxes share this handler. Checked uses the CPL address fields and unchecked the
    ''' LEND fields, and the sender's name picks the target textbox. Nothing changes when ccm is
    ''' Nothing.
    ''' </summary>
    Private Sub UseCPLAddress_ToggleStateChanged(sender As Object, args As StateChangedEventArgs) Handles ckUseCPLAddress.ToggleStateChanged, ckORUseCPLAddress.ToggleStateChanged

        Dim dropDown As RadCheckBox
        dropDown = sender
        Dim tempAddress As String = String.Empty

        If ccm IsNot Nothing Then
            If dropDown.Checked = True Then
                If String.IsNullOrEmpty(ccm.CPLSTRET2) Then
                    tempAddress = $"{ccm.CPLNAME} {ccm.CPLSTRET1} {ccm.CPLCITY} {ccm.CPLSTATE} {ccm.CPLZIP}"
                Else
                    tempAddress = $"{ccm.CPLNAME} {ccm.CPLSTRET1} {ccm.CPLSTRET2} {ccm.CPLCITY} {ccm.CPLSTATE} {ccm.CPLZIP}"
                End If

            Else
                If String.IsNullOrEmpty(ccm.LENDSTRET2) Then
                    tempAddress = $"{ccm.LENDNAME} {ccm.LENDSTRET1} {ccm.LENDCITY} {ccm.LENDSTATE} {ccm.LENDZIP}"
                Else
                    tempAddress = $"{ccm.LENDNAME} {ccm.LENDSTRET1} {ccm.LENDSTRET2} {ccm.LENDCITY} {ccm.LENDSTATE} {ccm.LENDZIP}"
                End If
            End If


            ' A sender with any other name builds the string but writes it nowhere.
            If dropDown.Name = "ckUseCPLAddress" Then
                uxCPLAddress.Text = tempAddress
            ElseIf dropDown.Name = "ckORUseCPLAddress" Then
                uxORCPLAddress.Text = tempAddress
            End If

        End If

    End Sub

    ''' <summary>
    ''' Validates the dropdowns, posts the request, and on success stores the document and refreshes
    ''' both lists; on failure only the service's message is shown.
    ''' </summary>
    Private Sub uxOPGetCPL_Click(sender As Object, e As EventArgs) Handles uxOPGetCPL.Click

        ' Validations
        If uxORBranch.Items.Count > 0 AndAlso uxORBranch.SelectedItem IsNot Nothing AndAlso uxORBranch.Text.Contains("Please Select") Then
            MsgBox("Please select a branch office", MsgBoxStyle.Critical, Text)
            Exit Sub
        End If

        ' The branch check above fires only when the list has items, one is selected and its text
        ' still reads Please Select, so an empty branch list passes. The policy type must always
        ' have a selection.
        If uxORCPLPolicyType.SelectedItem Is Nothing OrElse uxORCPLPolicyType.Text.Contains("Please Select") Then
            MsgBox("Please select a Policy Type", MsgBoxStyle.Critical, Text)
            Exit Sub
        End If

        ' Only rows whose first cell equals "True" are sent, and their bound items must be
        ' ClosingAttorney objects.
        Dim oldRepAttorneys As New List(Of OldRepublic.ClosingAttorney)
        For Each row As GridViewRowInfo In rgORApprovedAttorney.Rows
            If row.Cells(0).Value = "True" Then
                oldRepAttorneys.Add(DirectCast(row.DataBoundItem, OldRepublic.ClosingAttorney))
            End If
        Next
        Dim cplRequest As New OldRepublic.OldRepublicGetCPLRequest()
        With cplRequest
            ' Branch ID and name are set only when a branch is selected; otherwise they keep the
            ' request object's default values.
            If uxORBranch.SelectedItem IsNot Nothing Then
                .branchID = CStr(uxORBranch.SelectedItem.Value)
                .branchName = uxORBranch.Text
            End If
            .CCMasterID = ccMasterId
            .ClientID = clientId
            .useCPLAddress = ckORUseCPLAddress.Checked
            .closingAttorneyList = oldRepAttorneys
            .CoverBorrower = ckCoverBorrower.Checked
            .CoverLender = ckCoverLender.Checked
            .CoverSeller = ckCoverSeller.Checked
            .DeliverToAgentViaEmail = ckDeliverToAgentViaEmail.Checked
            .DeliverToAgentViaFax = rcDeliverViaFax.Checked
            .DeliverToClosingAttorneyViaFax = ckDeliverToClosingAttorneyViaFax.Checked
            .DeliverToLenderViaEmail = ckDeliverToLenderViaEmail.Checked
            .DeliverToLenderViaFax = ckDeliverToLenderViaFax.Checked
            .IncludeAllOfTheAgencyBranchOfficesOnThisLetter = ckIncludeAllOfTheAgencyBranchOfficesOnThisLetter.Checked
            .IncludeBranchOfficeOnThisLetter = ckIncludeBranchOfficeOnThisLetter.Checked
            ' creds.userName is sent as the email address and is also recorded as the user on the
            ' inserted row.
            .emailAddress = creds.userName
            .cplType = uxORCPLPolicyType.SelectedItem.Text
        End With
        ' The request is serialized to JSON, posted to the CPL endpoint, and the text reply is
        ' deserialized; its success flag decides between saving and showing ErrorMessage.
        Dim cplJacket As OldRepublic.OldRepublicGetCPLResponse = JsonConvert.DeserializeObject(Of OldRepublic.OldRepublicGetCPLResponse)(APIFunctions.CallBrariZaAPI(WebMethods.POSTMethod, "Client/CPLJacket/OldRepublic/OldRepublicGetCPL", JsonConvert.SerializeObject(cplRequest)))
        If cplJacket.success Then
            Using ucc As New ccLink.TelteNexClient()
                ' The upload runs first because its returned identifier is stored on the inserted
                ' row, along with the returned policy number, the policy type text and 0.
                Dim acrobatFormUid = HelperFunctions.UploadDocumentToCloud(args, clientId, ccMasterId, creds, cplJacket.cplDocumentName, "CPL", cplJacket.cplBytes, docsInCloud)
                ucc.InsertIntoTblCPLJacket("CPL", ccMasterId, clientId, acrobatFormUid, partner, creds.userName, cplJacket.cplPolicyNumber, uxORCPLPolicyType.Text, 0)
            End Using

            ' RunWorkerAsync throws on a busy BackgroundWorker, so each refresh starts only when
            ' idle, and the waiting bar appears only for a run that actually starts.
            If Not _cplJacketDocumentsThread.IsBusy Then
                uxDocsWaitingBar.StartWaiting()
                uxDocsWaitingBar.Visible = True
                _cplJacketDocumentsThread.RunWorkerAsync()
            End If

            If Not _cplJacketsOrdersThread.IsBusy Then
                uxOrdersWaitingBar.StartWaiting()
                uxOrdersWaitingBar.Visible = True
                _cplJacketsOrdersThread.RunWorkerAsync()
            End If

        Else
            ' When success := false, show user the returned error message
            MsgBox(cplJacket.ErrorMessage, MsgBoxStyle.Critical, Text)
        End If
    End Sub

    Private Sub btnDeliveryOptionsClose_Click(sender As Object, e As EventArgs)
        btnDeliveryOptions.PopupEditorElement.ClosePopup()
    End Sub

    Private Sub btnORGetJacket_Click(sender As Object, e As EventArgs) Handles btnORGetJacket.Click

        ' This check looks for "Select Type", unlike the "Please Select" placeholder of the CPL
        ' dropdowns.
        If uxORPolicyType.Text.Contains("Select Type") Then
            MsgBox("Please select a Policy Type", MsgBoxStyle.Critical, Text)
            Exit Sub
        End If

        ' Lowercasing makes the match case-insensitive, and a selected Value of 0 counts as no
        ' policy chosen. Types outside these cases pass with no policy check.
        Select Case uxORPolicyType.Text.ToLower
            Case "loan", "miscelaneous"
                If uxORLoanPolicies.SelectedItem Is Nothing OrElse uxORLoanPolicies.SelectedItem.Value = 0 Then
                    MsgBox("Please select a Loan Policy", MsgBoxStyle.Critical, Text)
                    Exit Sub
                End If

            Case "owner"
                If uxOROwnerPolicies.SelectedItem Is Nothing OrElse uxOROwnerPolicies.SelectedItem.Value = 0 Then
                    MsgBox("Please select a Owner Policy", MsgBoxStyle.Critical, Text)
                    Exit Sub
                End If

            Case "simultaneous"
                If uxOROwnerPolicies.SelectedItem Is Nothing OrElse uxOROwnerPolicies.SelectedItem.Value = 0 Then
                    MsgBox("Please select a Owner Policy", MsgBoxStyle.Critical, Text)
                    Exit Sub
                End If
                ' Simultaneous orders always require an owner policy, and a loan policy only while
                ' the loan dropdown is enabled.
                If uxORLoanPolicies.Enabled Then

                    If uxORLoanPolicies.SelectedItem Is Nothing OrElse uxORLoanPolicies.SelectedItem.Value = 0 Then
                        MsgBox("Please select a Loan Policy", MsgBoxStyle.Critical, Text)
                        Exit Sub
                    End If
                End If
        End Select

        ' The dialog gets the form's context and chosen policies and runs modally; Using disposes
        ' it once it closes.
        Using ff As New FidelityJackets()
            With ff
                .docsInCloud = docsInCloud
                .ORlenderEffectiveDate = ORloanPolicyEffectiveDate
                .OROwnerEffectiveDate = ORownerPolicyEffectiveDate
                .ORPolicyType = uxORPolicyType.Text.ToLower
                .partner = partner
                .args = args
                .creds = creds
                .partner = partner
                .clientId = clientId
                .ccM = ccm
                .tiLender = entTILENDER
                .tiOwner = entTIOWNER
                .dbEngine = dbEngine
                .emailAddress = creds.userName
                .ccMasterId = ccMasterId
                .formText = Text

                ' Each policy is passed only when selected, so an order with no loan selection
                ' sends none.
                If uxORLoanPolicies.SelectedItem IsNot Nothing Then
                    .ORLoanPolicy = DirectCast(uxORLoanPolicies.SelectedItem.DataBoundItem, OldRepublic.wsPolicyType)
                End If

                If uxOROwnerPolicies.SelectedItem IsNot Nothing Then
                    .OROwnerPolicy = DirectCast(uxOROwnerPolicies.SelectedItem.DataBoundItem, OldRepublic.wsPolicyType)
                End If

                .ShowDialog()
            End With
        End Using

        ' Both lists reload after the dialog closes, whatever its result, with orders started
        ' first and documents second.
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

    End Sub

End Class
