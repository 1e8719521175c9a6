' Drives the document and order grids of the CPL/jacket form, rebuilds the letter-type controls,
' picks second parties and attorneys, and voids CPLs and jackets. Choosing a letter type clears
' and refills covered parties, signatories and attorney controls from the bound item's name/value
' pairs, and may post to the remote API to fetch closing or approved attorneys. A void posts a
' request built from form selections, the shared args array and both credential sets. On success
' it marks the row and its documents inactive through the link client and deletes local copies
' when documents are not in the cloud. It then restarts both background workers, and the documents
' worker's completion handler rebinds the grid from docs.
Imports welteTix.ccLink
Imports System.ComponentModel
Imports System.IO
Imports File = System.IO.File
Imports Newtonsoft

Partial Public Class JALROVIOCplJackets
	Inherits Telerik.WinControls.UI.RadForm

	''' <summary>
	''' Runs on the UI thread after the documents worker ends and binds the list in docs, which that
	''' worker is expected to have filled.
	''' </summary>
	Private Sub _cplJacketDocumentsThread_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs) Handles _cplJacketDocumentsThread.RunWorkerCompleted
		' Batches the sort, data source and selection changes so the grid lays out once, at
		' EndUpdate.
		uxDocumentsGridView.TableElement.BeginUpdate()
		uxDocumentsGridView.SortDescriptors.Clear()
		uxDocumentsGridView.SortDescriptors.Add(New Telerik.WinControls.Data.SortDescriptor("CreatedDateTime", System.ComponentModel.ListSortDirection.Descending))
		uxDocumentsGridView.EnableSorting = True
		uxDocumentsGridView.DataSource = docs

		' ChildRows(0) would throw on an empty list. Otherwise the first row of the sorted view,
		' the newest document, becomes current.
		If docs.Count > 0 Then
			uxDocumentsGridView.ChildRows(0).IsCurrent = True
		End If

		uxDocumentsGridView.TableElement.EndUpdate()
		' Columns are sized only after EndUpdate, so they measure the bound data.
		HelperFunctions.ResizeGridColumns(uxDocumentsGridView)
		uxDocsWaitingBar.Visible = False
		uxDocsWaitingBar.StopWaiting()
	End Sub

	''' <summary>
	''' Only the "View" command column does anything. Any exception, including from the download or
	''' the viewer, ends in a plain message box.
	''' </summary>
	Private Sub uxDocumentsGridView_CommandCellClick(sender As System.Object, e As Telerik.WinControls.UI.GridViewCellEventArgs) Handles uxDocumentsGridView.CommandCellClick
		Try
			Select Case e.Column.Name
				Case "View"
					Dim doc As tblDocument = CType(e.Row.DataBoundItem, tblDocument)
					Dim fullPath As String

					Dim ccLinkDoc As New Documents
					ccLinkDoc.createDate = doc.CreatedDateTime
					ccLinkDoc.displayText = doc.DocumentName
					' FileSize.Value throws when the size is empty, which lands in the Catch
					' below.
					ccLinkDoc.fileSize = doc.FileSize.Value
					ccLinkDoc.id = doc.DocumentID
					ccLinkDoc.name = doc.DocumentName

					' Builds the folder as args(2) + "ARCHIVE DOCUMENTS\" + file number. For
					' example, args(2) = "C:\Data\" and args(1) = " 123 " give "C:\Data\ARCHIVE
					' DOCUMENTS\123", plus "\Downloads" in the cloud case, if ValidFileName leaves
					' "123" as is. args(2) must end in a backslash, because none is added here.
					If (docsInCloud) Then
						fullPath = args(2) & "ARCHIVE DOCUMENTS\" & HelperFunctions.ValidFileName(args(1).Trim()) & "\Downloads"
					Else
						fullPath = args(2) & "ARCHIVE DOCUMENTS\" & HelperFunctions.ValidFileName(args(1).Trim())
					End If

					ccLinkDoc.fullName = fullPath + "\" + doc.DocumentName
					' Cloud documents with no FileNo are downloaded before the viewer opens. All
					' others are handed to the viewer with the computed path as is.
					If (doc.FileNo Is Nothing AndAlso docsInCloud) Then
						HelperFunctions.DownloadDocumentFromCloud(args, clientId, ccMasterId, creds, doc.DocumentID)
					End If

					Using documentViewer As New DocumentViewer(args(1).Trim, docsInCloud, args(0), args(2), ccLinkDoc, MRUBranch, Nothing)
						documentViewer.ShowDialog()
					End Using
			End Select
		Catch ex As Exception
			MessageBox.Show(ex.Message)
		End Try
	End Sub

	''' <summary>
	''' Rebuilds the letter-type dependent controls each time the selection changes, starting from a
	''' cleared state so that nothing from the last type carries over.
	''' </summary>
	Private Sub uxLetterType_SelectedIndexChanged(sender As Object, e As Telerik.WinControls.UI.Data.PositionChangedEventArgs) Handles uxLetterType.SelectedIndexChanged
		If uxLetterType.SelectedItem IsNot Nothing Then
			Dim agentNetType As services.rennomex.com.entity.agentnet.v2._0.AGENTNET_TYPE_DATA
			agentNetType = uxLetterType.SelectedItem.DataBoundItem
			' Counts only CoveredPartyType entries, so it always indexes the item just added to
			' the freshly cleared uxCoveredParties list.
			Dim counter As Integer = 0

			uxCoveredParties.Items.Clear()
			uxSignatories.Items.Clear()

			uxClosingAttorney.Items.Clear()
			uxClosingAttorney.Enabled = False

			ckMissouriCPL.Visible = False
			uxSignatories.Items.Clear()
			btn2ndParty.Enabled = False
			btnSelectApprovedAttorney.Enabled = False

			' Stays 0 unless the AGYType lookup below returns at least one party.
			defaultApprovedAtty = 0
			' With no name/value pairs at all, the Else branch falls back to a single checked
			' LENDER entry.
			If agentNetType.AGENTNET_NAME_VALUES IsNot Nothing AndAlso agentNetType.AGENTNET_NAME_VALUES.AGENTNET_NAME_VALUE IsNot Nothing AndAlso agentNetType.AGENTNET_NAME_VALUES.AGENTNET_NAME_VALUE.Count > 0 Then
				For Each agentNetItem As services.rennomex.com.entity.agentnet.v2._0.AGENTNET_NAME_VALUE In agentNetType.AGENTNET_NAME_VALUES.AGENTNET_NAME_VALUE
					If agentNetItem.Name = "CoveredPartyType" Then
						uxCoveredParties.Items.Add(agentNetItem.Value)
						If agentNetItem.Value = "LENDER" Then
							uxCoveredParties.Items.Item(counter).CheckState = Telerik.WinControls.Enumerations.ToggleState.On
						End If
						counter += 1
					End If

					' These tests look at Value, not Name, and come before the AGYType test. An
					' AGYType pair is reached only when its Value matches none of the strings
					' above.
					If agentNetItem.Value = "IsLicensedInMissouri" Then
						ckMissouriCPL.Visible = True
					ElseIf agentNetItem.Value = "ClosingAttorney" Then
						m_ClosingAttorney = "ClosingAttorney"
						' The anonymous object is serialized as the JSON body. Both
						' closing-attorney branches add to the same list, so if both values
						' appear, the parties accumulate and the label and m_ClosingAttorney
						' reflect the last one seen.
						Dim closingAttorneyParams = New With {.cplFieldType = "ClosingAttorney", .OfficeID = uxOffice.SelectedValue, .username = credsCollab.Credential.CollabUserName, .password = credsCollab.Credential.CollabPassword, .emailAddress = creds.userName}
						Dim closingAttorneyResponse As JALROVIOSecondPartyResponse = Json.JsonConvert.DeserializeObject(Of JALROVIOSecondPartyResponse)(APIFunctions.CallBrariZaAPI(WebMethods.POSTMethod, "JALROVIO/CPLJacket/JALROVIOGetClosingAttorney", Json.JsonConvert.SerializeObject(closingAttorneyParams)))
						' When no parties come back, the list stays empty but is still enabled.
						If closingAttorneyResponse.parties IsNot Nothing Then
							For Each party As services.rennomex.com.entity.agentnet.v2._0.AGENTNET_PARTY In closingAttorneyResponse.parties
								uxClosingAttorney.Items.Add(New Telerik.WinControls.UI.RadListDataItem(party.PartyName, party.PartyId))
							Next
						End If

						uxClosingAttorney.Enabled = True
						lblClosingAtty.Text = "Closing Attorney"
					ElseIf agentNetItem.Value = "MyClosingAttorney" Then
						m_ClosingAttorney = "MyClosingAttorney"
						Dim closingAttorneyParams = New With {.cplFieldType = "MyClosingAttorney", .OfficeID = uxOffice.SelectedValue, .username = credsCollab.Credential.CollabUserName, .password = credsCollab.Credential.CollabPassword, .emailAddress = creds.userName}
						Dim closingAttorneyResponse As JALROVIOSecondPartyResponse = Json.JsonConvert.DeserializeObject(Of JALROVIOSecondPartyResponse)(APIFunctions.CallBrariZaAPI(WebMethods.POSTMethod, "JALROVIO/CPLJacket/JALROVIOGetClosingAttorney", Json.JsonConvert.SerializeObject(closingAttorneyParams)))
						If closingAttorneyResponse.parties IsNot Nothing Then
							For Each party As services.rennomex.com.entity.agentnet.v2._0.AGENTNET_PARTY In closingAttorneyResponse.parties
								uxClosingAttorney.Items.Add(New Telerik.WinControls.UI.RadListDataItem(party.PartyName, party.PartyId))
							Next
						End If

						uxClosingAttorney.Enabled = True
						lblClosingAtty.Text = "My Closing Attorney"
					ElseIf agentNetItem.Value = "ScheduleAFirmLocation" Then
						uxSignatories.Items.Add("ScheduleAFirmLocation")
					ElseIf agentNetItem.Value = "ScheduleASignatory" Then
						uxSignatories.Items.Add("ScheduleASignatory")
					ElseIf agentNetItem.Value = "SecondParty" Then
						btn2ndParty.Enabled = True

					ElseIf agentNetItem.Name = "AGYType" Then
						' Only these three agency types enable the approved-attorney picker and
						' look up a default attorney.
						Select Case agentNetItem.Value
							Case "FullAgent", "PolicyWriter", "ApprovedAttorney"
								btnSelectApprovedAttorney.Enabled = True
								Dim approvedAttorneyParams = New With {.partyType = "DefaultApprovedAttorney", .OfficeID = uxOffice.SelectedValue, .username = credsCollab.Credential.CollabUserName, .password = credsCollab.Credential.CollabPassword, .emailAddress = creds.userName}
								Dim approvedAttorneyResponse As JALROVIOSecondPartyResponse = Json.JsonConvert.DeserializeObject(Of JALROVIOSecondPartyResponse)(APIFunctions.CallBrariZaAPI(WebMethods.POSTMethod, "JALROVIO/CPLJacket/JALROVIOSecondParty", Json.JsonConvert.SerializeObject(approvedAttorneyParams)))
								If approvedAttorneyResponse.parties IsNot Nothing AndAlso approvedAttorneyResponse.parties.Count > 0 Then
									defaultApprovedAtty = approvedAttorneyResponse.parties(0).PartyId
									' The default is the first party returned, and it is shown
									' with ", , " separators. For example, "Party A ", "1 Main
									' St", "Town", "MO", "63101" gives "Party A, 1 Main St, ,
									' Town, , MO, , 63101".
									lblApprovedAttorneyText.Text = approvedAttorneyResponse.parties(0).PartyName.Trim() + ", " + approvedAttorneyResponse.parties(0).AddressLineText + ", , " +
									approvedAttorneyResponse.parties(0).CityName + ", , " + approvedAttorneyResponse.parties(0).StateCode + ", , " + approvedAttorneyResponse.parties(0).PostalCode
								Else
									lblApprovedAttorneyText.Text = "If an Approved Attorney is not selected, AgentNet will use the firm’s default attorney"
								End If
						End Select
					End If

				Next
			Else 'No Covered Parties were returned
				uxCoveredParties.Items.Add("LENDER")
				uxCoveredParties.Items.Item(0).CheckState = Telerik.WinControls.Enumerations.ToggleState.On
			End If

		End If
	End Sub

	''' <summary>
	''' PolicyJacket voids need a reason, so the popup collects one and btnVoid_Click finishes the
	''' void. Other types void at once with an empty reason. Edit voids without a success message,
	''' then requests a new CPL through btnGetCPL.
	''' </summary>
	Private Sub uxOrdersGridView_CommandCellClick(ByVal sender As System.Object, ByVal e As Telerik.WinControls.UI.GridViewCellEventArgs) Handles uxOrdersGridView.CommandCellClick
		Dim row As tblCPLJacket = CType(e.Row.DataBoundItem, tblCPLJacket)

		If e.Column.Name = "Void" Then
			If row.CPLorJacket = "PolicyJacket" Then
				popupVoid.BringToFront()
				popupVoid.Show()
			Else
				VoidCPLJacket(row, "", True)
			End If
		ElseIf e.Column.Name = "Edit" Then
			VoidCPLJacket(row, "", False)
			btnGetCPL.PerformClick()
		ElseIf e.Column.Name = "Refresh" Then
			uxRefreshUWR_Click()
		End If

	End Sub

	Private Sub uxOrdersGridView_CellFormatting(sender As System.Object, e As Telerik.WinControls.UI.CellFormattingEventArgs) Handles uxOrdersGridView.CellFormatting
		Dim row As tblCPLJacket = CType(e.Row.DataBoundItem, tblCPLJacket)

		' Both visibility states are assigned because the grid reuses cell elements across rows.
		' Setting only one state would leave stale visibility on recycled cells.
		If e.Column.Name = "Edit" Then
			' Edit shows only on CPL rows, and Void is hidden only on UWR rows.
			If row.CPLorJacket = "CPL" Then
				e.CellElement.Visibility = Telerik.WinControls.ElementVisibility.Visible
			Else
				e.CellElement.Visibility = Telerik.WinControls.ElementVisibility.Hidden
			End If
		ElseIf e.Column.Name = "Void" Then
			If row.CPLorJacket = "UWR" Then
				e.CellElement.Visibility = Telerik.WinControls.ElementVisibility.Hidden
			Else
				e.CellElement.Visibility = Telerik.WinControls.ElementVisibility.Visible
			End If
		End If
	End Sub

	Private Sub btnCancelVoid_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelVoid.Click
		popupVoid.Hide()
	End Sub

	''' <summary>
	''' An empty reason keeps the popup open. Otherwise the void applies to the grid's current row,
	''' which is assumed to still be the row whose Void was clicked.
	''' </summary>
	Private Sub btnVoid_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVoid.Click
		If String.IsNullOrEmpty(txtVoidReason.Text) Then
			MsgBox("Please enter a void reason", MsgBoxStyle.Critical, Me.Text)
		Else
			popupVoid.Hide()
			Dim row As tblCPLJacket = CType(uxOrdersGridView.CurrentRow.DataBoundItem, tblCPLJacket)
			VoidCPLJacket(row, txtVoidReason.Text, True)
		End If
	End Sub

	''' <summary>
	''' Voids one CPL or jacket remotely and then mirrors the result locally. reason is empty for
	''' every path except the jacket popup. showSucessmsg is False only on the Edit path.
	''' </summary>
	Private Sub VoidCPLJacket(ByVal row As tblCPLJacket, ByVal reason As String, ByVal showSucessmsg As Boolean)
		Dim fatictVoidCPLRequest As New JALROVIOVoidCPLRequest With {.ccMasterID = ccMasterId, .ClientID = clientId, .emailAddress = creds.userName, .fileNo = args(1), .officeID = uxOffice.SelectedItem.Value,
														   .password = credsCollab.Credential.CollabPassword, .username = credsCollab.Credential.CollabUserName, .UWCode = uxUnderwriter.SelectedItem.Value, .voidType = row.CPLorJacket, .reason = reason}

		' The CPL radio button sends PolicyNumber as the policy number. Otherwise PolicyId is
		' sent.
		If uxCplRadioButton.IsChecked Then
			fatictVoidCPLRequest.policyNumber = row.PolicyNumber
		Else
			fatictVoidCPLRequest.policyNumber = row.PolicyId
		End If

		Dim fatictVoidCPLResponse As Response = Json.JsonConvert.DeserializeObject(Of Response)(APIFunctions.CallBrariZaAPI(WebMethods.POSTMethod, "JALROVIO/CPLJacket/JALROVIOVoidCPLJacket", Json.JsonConvert.SerializeObject(fatictVoidCPLRequest)))

		If fatictVoidCPLResponse.success Then
			Dim firstDoc, secondDoc As tblDocument
			Using ccLink As New TelteNexClient
				' Marks the row "Void" and deactivates its primary document and, when present, its
				' second document.
				ccLink.UpdateTblCPLJacketByCCMasterIDAndCPLJacketID(ccMasterId, clientId, row.Id, "Void")

				ccLink.UpdateTblDocumentMakeDocumentActiveOrInactive(row.DocumentId, clientId, False)
				If row.secondDocID.HasValue Then
					ccLink.UpdateTblDocumentMakeDocumentActiveOrInactive(CType(row.secondDocID, Integer), clientId, False)
				End If

				'Delete  files locally if not cloud
				firstDoc = ccLink.GetDocumentByDocID(row.DocumentId, clientId)
				If row.secondDocID.HasValue Then
					secondDoc = ccLink.GetDocumentByDocID(row.secondDocID.Value, clientId)
				End If
			End Using

			' Local files are deleted only when documents are not cloud-held, using the same
			' folder rule as the non-cloud View path.
			If (docsInCloud = False) Then
				Dim fullPath As String = args(2) & "ARCHIVE DOCUMENTS\" & HelperFunctions.ValidFileName(args(1).Trim())
				If (firstDoc IsNot Nothing AndAlso File.Exists(fullPath & "\" & firstDoc.DocumentName)) Then
					File.Delete(fullPath & "\" & firstDoc.DocumentName)
				End If
				If (secondDoc IsNot Nothing AndAlso File.Exists(fullPath & "\" & secondDoc.DocumentName)) Then
					File.Delete(fullPath & "\" & secondDoc.DocumentName)
				End If
			End If


			' RunWorkerAsync throws while a worker is busy, so the check skips the reload in that
			' case rather than queueing it.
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
			If showSucessmsg Then
				MsgBox("Policy Voided successfully.", MsgBoxStyle.Information, Me.Text)
			End If

		Else
			' On failure nothing is changed locally, and the server's error message is shown.
			MsgBox(fatictVoidCPLResponse.ErrorMessage, MsgBoxStyle.Critical, Me.Text)
		End If
	End Sub

	''' <summary>
	''' Opens the party picker in second-party mode. selectedParty is read after the dialog closes
	''' but before it is disposed.
	''' </summary>
	Private Sub btn2ndParty_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn2ndParty.Click
		Using popup As New JALROVIOSecondParty
			popup.credsCollab = credsCollab
			popup.propState = propertyState
			popup.OfficeID = uxOffice.SelectedItem.Value
			popup.form = formName.secondParty
			popup.ShowDialog()
			secondParty = popup.selectedParty
		End Using

		' secondParty is overwritten even when nothing is picked, so a cancel drops any earlier
		' choice and hides the clear button.
		If secondParty IsNot Nothing Then
			Dim names As New System.Text.StringBuilder
			' PartyIds "990" and "991" get an "Escrow-" or "Title-" prefix. For example, id "990"
			' with name "Party B" starts the label with "Escrow-Party B, ".
			If secondParty.PartyId = "990" Then
				names.Append("Escrow-")
			ElseIf secondParty.PartyId = "991" Then
				names.Append("Title-")
			End If
			names.Append(secondParty.PartyName).Append(", ").Append(secondParty.AddressLineText).Append(", ")
			names.Append(secondParty.CityName).Append(", ").Append(secondParty.StateCode).Append(", ").Append(secondParty.PostalCode)
			lblCPL2ndParty.Text = names.ToString()
			btnClearSecondParty.Visible = True
		Else
			btnClearSecondParty.Visible = False
		End If


	End Sub

	Private Sub btnClearSecondParty_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearSecondParty.Click
		secondParty = Nothing
		lblCPL2ndParty.Text = String.Empty
		btnClearSecondParty.Visible = False
	End Sub

	''' <summary>
	''' Uses the same picker in attorney mode. The chosen attorney is kept in approvedAttorney,
	''' apart from defaultApprovedAtty set during the letter-type change.
	''' </summary>
	Private Sub btnSelectApprovedAttorney_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectApprovedAttorney.Click
		Using popup As New JALROVIOSecondParty
			popup.credsCollab = credsCollab
			popup.propState = propertyState
			popup.OfficeID = uxOffice.SelectedItem.Value
			popup.form = formName.AttorneyName
			popup.ShowDialog()
			approvedAttorney = popup.selectedParty
		End Using

		If approvedAttorney IsNot Nothing Then
			' Uses single ", " separators, unlike the default-attorney label built in
			' uxLetterType_SelectedIndexChanged.
			lblApprovedAttorneyText.Text = approvedAttorney.PartyName + ", " + approvedAttorney.AddressLineText + ", " +
			approvedAttorney.CityName + ", " + approvedAttorney.StateCode + ", " + approvedAttorney.PostalCode
			btnClearAttorney.Visible = True
		Else
			lblApprovedAttorneyText.Text = "If an Approved Attorney is not selected, AgentNet will use the firm’s default attorney"
			btnClearAttorney.Visible = False
		End If
	End Sub

	''' <summary>
	''' Clearing resets only the manual choice and the label text. defaultApprovedAtty keeps
	''' whatever the letter-type lookup set.
	''' </summary>
	Private Sub btnClearAttorney_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearAttorney.Click
		approvedAttorney = Nothing
		lblApprovedAttorneyText.Text = "If an Approved Attorney is not selected, AgentNet will use the firm’s default attorney"
		btnClearAttorney.Visible = False
	End Sub
End Class
