' Event handlers for toolbar buttons that send the user to a title, recording, payment or curative
' partner, chosen by the clicked button's ToolTipText, with the logo taken from its Tag. Most
' branches follow one order: authenticate collaboration credentials for the partner, stop unless
' Result is 0, fill a partner dialog with the form's shared context (Args, Creds, ClientId,
' CcMasterId, DbEngine, _docsInCloud), set Opacity to 0 so the main form vanishes while the modal
' dialog runs, then close the main form once the dialog returns. The handlers share the
' _credsCollab field, so each one overwrites what the last one stored.
Imports System.IO
Imports System.Linq
Imports System.Web
Imports System.Xml
Imports CefSharp
Imports welteTix.Models.Credentials
Imports welteTix.TitleSearchForm
Imports dalreZa.Models.Constants
Imports dalreZa.Models.tblClient
Imports EASendMail
Imports Microsoft.Azure.Storage.Blob
Imports Telerik.WinControls
Imports Telerik.WinControls.Export
Imports Telerik.WinControls.Primitives
Imports Telerik.WinControls.UI
Imports Telerik.WinControls.UI.Localization
Imports System.Web.UI.WebControls.DataGridColumn
Imports System.Numerics
Imports System.Data.SqlClient
Imports Telerik.WinControls.UI.Data
Imports TXTextControl
Imports IxmeFen
Imports IxmeFen.TelteNexClient
Imports IxmeFen.TelteNexClient.WorkbenchDocumentService
Imports IxmeFen.TelteNexClient.WorkbenchDocument
Imports dalreZa
Imports welteTix.HelperFunctions
Imports welteTix.CATICTitleSearch
Imports System.Security.Cryptography
Imports MailBee.Mime
Imports MailBee.SmtpMail
Imports MailBee.IMapMail
Imports MailBee.AntiSpamLib
Imports dalreZa.Models
Imports welteTix.Models.Constants
Imports AgentNetInterfaceHelper.v2.NewGenRequestService

Partial Public Class MainForm
	Inherits RadForm

	''' <summary>
	''' Handles the title search buttons; each Case opens one dialog and closes this form, and an
	''' exception anywhere is shown in a message box, leaving the form open.
	''' </summary>
	Private Sub btnTitleSearch_Click(sender As Object, e As EventArgs)
		Try
			' CType throws for a sender that is not a CommandBarButton, and the outer Catch then
			' shows the message; the Nothing check only stops a Nothing sender.
			Dim button As CommandBarButton = CType(sender, CommandBarButton)

			If button Is Nothing Then Exit Sub

			Dim toolTipText = button.ToolTipText
			Dim logo = TryCast(button.Tag, System.Drawing.Image)

			' The clicked partner is recorded as preferred before any sign-in, so it is saved even
			' when authentication below fails and the handler exits.
			Using partnerClient = New welteTix.ccLink.TelteNexClient()

				partnerClient.SetTitleSearchPartnerAsPreferred(ClientId, Creds.userName, toolTipText)

			End Using
			Select Case toolTipText

				Case "JALROVIO"
					' The returned response is kept in the shared field; Nothing or a nonzero
					' Result ends the handler with this form still showing.
					_credsCollab = AuthenticateCollaborationCredentials(ClientId, Creds, toolTipText)
					If _credsCollab Is Nothing Then Exit Sub
					If Not _credsCollab.Result = 0 Then Exit Sub

					Dim settings = dalreZa.TelteNex.GetSettings()

					Using rennoMexericaTS As New JalsaLorTitleSearch
						rennoMexericaTS.args = Args
						rennoMexericaTS.logo = logo
						rennoMexericaTS.partner = button.ToolTipText
						rennoMexericaTS.creds = Creds
						rennoMexericaTS.credsCollab = _credsCollab
						rennoMexericaTS.dbEngine = DbEngine
						rennoMexericaTS.clientId = ClientId
						rennoMexericaTS.ccMasterId = CcMasterId
						rennoMexericaTS.MRUBranch = settings.MRUCompany
						rennoMexericaTS.docsInCloud = _docsInCloud
						With rennoMexericaTS
							Me.Opacity = 0
							.ShowDialog()
						End With
					End Using
					Me.Close()
					Exit Sub

				' All of these partners share the generic TitleSearchForm, which tells them apart
				' by the Partner name copied from the button.
				Case "WestcorTitleSearch", "OldRepublicTitleSearch", "IndependenceTitleSearch", "RedVisionTitleSearch", "EntrustPropertyResearchTitleSearch", "TheFund", "Beacon"
					_credsCollab = AuthenticateCollaborationCredentials(ClientId, Creds, toolTipText)
					If _credsCollab Is Nothing Then Exit Sub
					If Not _credsCollab.Result = 0 Then Exit Sub

					Using TS As New TitleSearchForm
						TS.Args = Args
						TS.Logo = logo
						TS.Partner = button.ToolTipText
						TS.Creds = Creds
						TS.CredsCollab = _credsCollab
						TS.DbEngine = DbEngine
						TS.ClientId = ClientId
						TS.CcMasterId = CcMasterId
						TS.DocsInCloud = _docsInCloud
						With TS
							Me.Opacity = 0
							.ShowDialog()
						End With
					End Using
					Me.Close()
					Exit Sub

				Case "AAA Title Abstracting LLC"
					' This partner signs in with the Sytato credential set, but the form below
					' still receives the button's own partner name.
					_credsCollab = AuthenticateCollaborationCredentials(ClientId, Creds, "Sytato")
					If _credsCollab Is Nothing OrElse Not _credsCollab.Result = 0 Then

						' On failed sign-in, a response marked as success is built and filled from
						' Sytato.xml. A missing file or node leaves that field unset, and the
						' user is then asked to change the credentials.
						_credsCollab = New StoredCredentialResponse
						_credsCollab.Credential = New ccLink.tblCollaborationUserCredential()
						_credsCollab.Result = 0

						Dim setNode As XmlNode
						' The settings folder is joined directly to the relative path, so it must
						' end with a separator. For example, "C:\S\" gives
						' "C:\S\ccImportExport\Sytato.xml".
						If File.Exists(String.Format("{0}ccImportExport\Sytato.xml", dalreZa.Helper.GetSettingsFolder())) Then
							Dim settingsXml As XmlDocument = New XmlDocument

							settingsXml.Load(String.Format("{0}ccImportExport\Sytato.xml", dalreZa.Helper.GetSettingsFolder()))
							If Not settingsXml.InnerXml = String.Empty Then

								'Get the username
								setNode = settingsXml.SelectSingleNode("ccApp/Sytato/UserName")
								If setNode IsNot Nothing Then
									_credsCollab.Credential.CollabUserName = setNode.InnerText
								End If

								'Get the password
								setNode = settingsXml.SelectSingleNode("ccApp/Sytato/Password")
								If setNode IsNot Nothing Then
									_credsCollab.Credential.CollabPassword = setNode.InnerText
								End If

							End If
						End If


						' ChangeCollaborationCredentials gets the prefilled response and may be
						' tried twice; only after the second failed result does the user see the
						' message and this form close.
						_credsCollab = ChangeCollaborationCredentials(ClientId, Creds, _credsCollab, "Sytato")
						If _credsCollab Is Nothing OrElse Not _credsCollab.Result = 0 Then
							_credsCollab = ChangeCollaborationCredentials(ClientId, Creds, _credsCollab, "Sytato")
							If _credsCollab Is Nothing OrElse Not _credsCollab.Result = 0 Then
								MessageBox.Show("There is still a problem with your credentials.")
								Me.Close()
								Exit Sub
							End If
						End If

					End If

					' Both the AAA partner and Sytato reach this same dialog; partner is set to
					' the button's text, so the dialog still sees "AAA Title Abstracting LLC"
					' here.
					Using TS As New SytatoTitleSearch
						TS.args = Args
						TS.logo = logo
						TS.creds = Creds
						TS.credsCollab = _credsCollab
						TS.partner = toolTipText
						TS.dbEngine = DbEngine
						TS.clientId = ClientId
						TS.ccMasterId = CcMasterId
						TS.docsInCloud = _docsInCloud

						With TS
							Me.Opacity = 0
							.ShowDialog()
						End With
					End Using
					Me.Close()
					Exit Sub

				' Same fallback as the AAA case, except authentication and both credential changes
				' use the button's own name, and the final message names Sytato.
				Case "Sytato"
					_credsCollab = AuthenticateCollaborationCredentials(ClientId, Creds, toolTipText)
					If _credsCollab Is Nothing OrElse Not _credsCollab.Result = 0 Then

						_credsCollab = New StoredCredentialResponse
						_credsCollab.Credential = New ccLink.tblCollaborationUserCredential()
						_credsCollab.Result = 0

						Dim setNode As XmlNode
						If File.Exists(String.Format("{0}ccImportExport\Sytato.xml", dalreZa.Helper.GetSettingsFolder())) Then
							Dim settingsXml As XmlDocument = New XmlDocument

							settingsXml.Load(String.Format("{0}ccImportExport\Sytato.xml", dalreZa.Helper.GetSettingsFolder()))
							If Not settingsXml.InnerXml = String.Empty Then

								'Get the username
								setNode = settingsXml.SelectSingleNode("ccApp/Sytato/UserName")
								If setNode IsNot Nothing Then
									_credsCollab.Credential.CollabUserName = setNode.InnerText
								End If

								'Get the password
								setNode = settingsXml.SelectSingleNode("ccApp/Sytato/Password")
								If setNode IsNot Nothing Then
									_credsCollab.Credential.CollabPassword = setNode.InnerText
								End If

							End If
						End If


						_credsCollab = ChangeCollaborationCredentials(ClientId, Creds, _credsCollab, toolTipText)
						If _credsCollab Is Nothing OrElse Not _credsCollab.Result = 0 Then
							_credsCollab = ChangeCollaborationCredentials(ClientId, Creds, _credsCollab, toolTipText)
							If _credsCollab Is Nothing OrElse Not _credsCollab.Result = 0 Then
								MessageBox.Show("There is still a problem with your Sytato credentials.")
								Me.Close()
								Exit Sub
							End If
						End If

					End If

					Using TS As New SytatoTitleSearch
						TS.args = Args
						TS.logo = logo
						TS.creds = Creds
						TS.credsCollab = _credsCollab
						TS.dbEngine = DbEngine
						TS.clientId = ClientId
						TS.ccMasterId = CcMasterId
						TS.docsInCloud = _docsInCloud
						TS.partner = toolTipText

						With TS
							Me.Opacity = 0
							.ShowDialog()
						End With
					End Using
					Me.Close()
					Exit Sub

				Case "CATIC"
					_credsCollab = AuthenticateCollaborationCredentials(ClientId, Creds, toolTipText)
					If _credsCollab Is Nothing Then Exit Sub
					If Not _credsCollab.Result = 0 Then Exit Sub

					' Unlike the other cases, an exception while the dialog is built or shown is
					' caught here, so the Close below is skipped and this form stays hidden at
					' Opacity 0 after the message.
					Try
						Using cs As New CATICTitleSearch
							cs.args = Args
							cs.logo = logo
							cs.partner = button.ToolTipText
							cs.creds = Creds
							cs.credsCollab = _credsCollab
							cs.dbEngine = DbEngine
							cs.clientId = ClientId
							cs.ccMasterId = CcMasterId
							cs.docsInCloud = _docsInCloud
							With cs
								Me.Opacity = 0
								.ShowDialog()
							End With
						End Using

						Me.Close()
						Exit Sub
					Catch ex As Exception
						MsgBox(ex.Message)
					End Try

				' No collaboration credentials are checked or passed for this partner.
				Case "TitleWave"

					Using TS As New TitleWaveTitleSearch
						TS.args = Args
						TS.logo = logo
						TS.partner = button.ToolTipText
						TS.creds = Creds
						TS.dbEngine = DbEngine
						TS.clientId = ClientId
						TS.ccMasterId = CcMasterId
						TS.docsInCloud = _docsInCloud
						With TS
							Me.Opacity = 0
							.ShowDialog()
						End With
					End Using

					Me.Close()
					Exit Sub

				Case "WFGTitleSearch"
					' The counter is reset to zero before the search starts, and this form closes
					' as soon as StartWFGTitleSearch returns.
					wfgCount = 0
					StartWFGTitleSearch(True)
					Me.Close()
					Exit Sub
				Case "SearchConnect"

					' Stored credentials are fetched without an authentication call, and the
					' result is passed on without a Nothing or Result check.
					_credsCollab = APIFunctions.GetStoredCredentials(ClientId, Creds, "SearchConnect")


					Using TS As New TalveRiaSearch
						TS.args = Args
						TS.creds = Creds
						TS.credsCollab = _credsCollab
						TS.dbEngine = DbEngine
						TS.clientId = ClientId
						TS.ccMasterId = CcMasterId
						TS.docsInCloud = _docsInCloud

						With TS
							Me.Opacity = 0
							.ShowDialog()
						End With
					End Using
					Me.Close()
					Exit Sub
				Case "Amtrust"
					Dim skipAuth As Boolean = False
					If Not skipAuth Then
						_credsCollab = AuthenticateCollaborationCredentials(ClientId, Creds, toolTipText)
						If _credsCollab Is Nothing Then Exit Sub
						If Not _credsCollab.Result = 0 Then Exit Sub
					End If

					Using TS As New AmTrustTitleSearchForm

						With TS

							.args = Args
							.logo = logo
							.partner = button.ToolTipText
							.creds = Creds
							If Not skipAuth Then
								.credsCollab = _credsCollab
							Else
								.credsCollab = Nothing
							End If

							.dbEngine = DbEngine
							.clientId = ClientId
							.ccMasterId = CcMasterId
							.docsInCloud = _docsInCloud

							Me.Opacity = 0
							.ShowDialog()
						End With
					End Using
					Me.Close()
					Exit Sub
				Case Else
					' Unknown partners are looked up by name to read TitlePlantExternal, which
					' decides between the email form and the generic search form.
					Dim partner As ccLink.tblClient = Nothing
					Using client As New ccLink.TelteNexClient
						partner = client.GetClientByPartnerName(toolTipText)
					End Using

					' A Nothing partner record makes this line throw, and the outer Catch shows
					' the message.
					Dim ExternalTitle As Boolean? = partner.TitlePlantExternal

					'Partners like TitleWrite that are external have Prelim & File Management tabs embedded within them, so we need to override the next logic
					If ExternalTitle Is Nothing OrElse ExternalTitle Then

						' Taken only when TitlePlantExternal is True and the partner is not
						' TitleWrite; the email form's errorDesc is copied back before this form
						' closes.
						If Not toolTipText = "TitleWrite" AndAlso ExternalTitle IsNot Nothing Then
							Using TASForm As New PartnerEmailForm

								With TASForm
									.args = Args
									.section = SelectedSection
									.partner = toolTipText
									.creds = Creds
									.logo = logo
									.dbEngine = DbEngine
									.ccMasterId = CcMasterId
									.clientId = ClientId
									.docsInCloud = _docsInCloud
									Me.Opacity = 0
									.ShowDialog()
									Me.ErrorDesc = .errorDesc
								End With
							End Using
							Me.Close()
							Exit Sub
						End If

					End If

					' Reached when TitlePlantExternal is False or Nothing, or for TitleWrite; for
					' example TitleWrite with True skips the email form and opens this one with no
					' collaboration credentials.
					Using TS As New TitleSearchForm

						With TS
							.Args = Args
							.Logo = logo
							.Partner = button.ToolTipText
							.Creds = Creds
							.CredsCollab = Nothing
							.DbEngine = DbEngine
							.ClientId = ClientId
							.CcMasterId = CcMasterId
							.DocsInCloud = _docsInCloud
							Me.Opacity = 0
							.ShowDialog()
						End With
					End Using

					Me.Close()
					Exit Sub
			End Select
		Catch ex As Exception
			MsgBox(ex.Message)
		End Try

	End Sub

	''' <summary>
	''' Handles the e-recording buttons; the Close at the end runs for every Case that does not exit
	''' early.
	''' </summary>
	Private Sub btnErecording_Click(sender As Object, e As EventArgs)
		Try
			Dim button As CommandBarButton = CType(sender, CommandBarButton)

			If button Is Nothing Then Exit Sub

			Dim toolTipText = button.ToolTipText
			Dim logo = TryCast(button.Tag, System.Drawing.Image)

			Select Case toolTipText
				Case "CSC"
					_credsCollab = AuthenticateCollaborationCredentials(ClientId, Creds, toolTipText)
					If _credsCollab Is Nothing Then Exit Sub
					If Not _credsCollab.Result = 0 Then Exit Sub
					' CSC needs both a good credential response and a passing login check; on a
					' failed check the credentials are changed once, then authentication and the
					' check are repeated, and a second failure exits with this form still open.
					If Not VerifyCSCLoginCredentials(ClientId) Then
						_credsCollab = ChangeCollaborationCredentials(ClientId, Creds, _credsCollab, toolTipText)

						_credsCollab = AuthenticateCollaborationCredentials(ClientId, Creds, toolTipText)
						If _credsCollab Is Nothing Then Exit Sub
						If Not _credsCollab.Result = 0 Then Exit Sub

						If Not VerifyCSCLoginCredentials(ClientId) Then
							Exit Sub
						End If
					End If

				' The authentication result is passed on without a Nothing or Result check.
				Case "Simplifile"
					_credsCollab = AuthenticateCollaborationCredentials(ClientId, Creds, toolTipText)

					Using SF As New SimplifileForm
						' Args must hold at least three entries: client number, file number
						' (trimmed) and data path.
						SF.ClientNo = Args(0)
						SF.FileNo = Args(1).Trim
						SF.DataPath = Args(2)
						SF.DocsInCloud = _docsInCloud
						SF.credsCollab = _credsCollab
						SF.creds = Creds
						SF.clientId = ClientId
						SF.ccMasterId = CcMasterId
						Me.Opacity = 0
						SF.ShowDialog()
					End Using

				Case Else
					_credsCollab = AuthenticateCollaborationCredentials(ClientId, Creds, toolTipText)
					If _credsCollab Is Nothing Then Exit Sub
					If Not _credsCollab.Result = 0 Then Exit Sub


					Using TS As New eRecordingForm


						With TS
							.args = Args
							.logo = logo
							.partner = button.ToolTipText
							.creds = Creds
							.clientId = ClientId
							.ccMasterId = CcMasterId
							.docsInCloud = _docsInCloud
							.credsCollab = _credsCollab
							Me.Opacity = 0
							.ShowDialog()
						End With
					End Using
			End Select
		Catch ex As Exception
			MsgBox(ex.Message)
		End Try
		' This sits after the Try, so it also runs after a caught exception, but not after an
		' Exit Sub.
		Me.Close()
	End Sub

	''' <summary>
	''' Handles the payment tracking buttons; PropLogix and reQuire have their own paths and every
	''' other partner gets PayoffTrackingForm.
	''' </summary>
	Private Sub btnPaymentTracking_Click(sender As Object, e As EventArgs)
		Try
			Dim button As CommandBarButton = CType(sender, CommandBarButton)

			If button Is Nothing Then Exit Sub

			Dim toolTipText = button.ToolTipText
			Dim logo = TryCast(button.Tag, System.Drawing.Image)

			If toolTipText = "PropLogix" Then
				' This branch keeps the response in a local instead of the shared field and goes
				' on whenever it is not Nothing, whatever its Result.
				Dim credsCollab As StoredCredentialResponse = AuthenticateCollaborationCredentials(ClientId, Creds, "PropLogix")
				If Not credsCollab Is Nothing Then
					Using TS As New PropLogixLienSearch

						With TS
							.args = Args
							.partner = "PropLogix"
							' The logo comes from resources instead of the button, docsInCloud is
							' looked up again for the client in Args(0), and this form's Opacity
							' is left unchanged.
							.logo = My.Resources.proplogix_new_wh_250
							.creds = Creds
							.credsCollab = credsCollab
							.dbEngine = DbEngine
							.ccMasterId = CcMasterId
							.clientId = ClientId
							.docsInCloud = APIFunctions.AreDocsInCloudForAClient(Args(0))
							' Each handler that opens PropLogixLienSearch passes its own selection
							' number: 3 here, 4 for curative and 2 for tax certificates.
							.PropLogixSelection = 3

							.ShowDialog()

						End With

					End Using
				End If
			ElseIf toolTipText = "reQuire" Then
				_credsCollab = AuthenticateCollaborationCredentials(ClientId, Creds, "reQuire")
				' Only Nothing or a Result of exactly 1 counts as failure here; any other Result
				' goes straight to HandleRequire.
				If _credsCollab Is Nothing OrElse _credsCollab.Result = 1 Then
					' Check if the error is a credentials error
					If _credsCollab IsNot Nothing AndAlso Not _credsCollab.ErrorDescription Is Nothing AndAlso _credsCollab.ErrorDescription.Contains("invalid") Then
						_credsCollab = ChangeCollaborationCredentials(ClientId, Creds, _credsCollab, "reQuire")
						' After the change the partner is authenticated again, and only that
						' second response decides whether HandleRequire runs.
						_credsCollab = AuthenticateCollaborationCredentials(ClientId, Creds, "reQuire")
						If _credsCollab Is Nothing OrElse _credsCollab.Result = 1 Then
							' Check if the error is a credentials error
							If _credsCollab IsNot Nothing AndAlso Not _credsCollab.ErrorDescription Is Nothing AndAlso _credsCollab.ErrorDescription.Contains("invalid") Then
								MessageBox.Show(_credsCollab.ErrorDescription)
							Else
								MessageBox.Show("There is an error with credentials for reQuire.")
							End If
						Else
							HandleRequire()
						End If
					Else
						MessageBox.Show("There is an error with credentials for reQuire.")
					End If
				Else
					HandleRequire()
				End If
			Else
				Using PT As New PayoffTrackingForm
					With PT
						.args = Args
						.logo = logo
						.partner = button.ToolTipText
						.creds = Creds
						.clientId = ClientId
						.ccMasterId = CcMasterId
						.docsInCloud = _docsInCloud

						.dbEngine = DbEngine
						Me.Opacity = 0
						.ShowDialog()
					End With
				End Using
			End If

			' This Close runs after every branch, including the error messages shown for reQuire.
			Me.Close()
		Catch ex As Exception
			' Opacity is set back to 1 so the main form is seen again with the error, because an
			' exception may come after a branch has hidden it.
			Me.Opacity = 1
			MsgBox(ex.Message)
		End Try

	End Sub

	''' <summary>
	''' Handles the title curative buttons; its reQuire path is the same two-try sign-in as in
	''' payment tracking, and exceptions are swallowed without a message.
	''' </summary>
	Private Sub btnTitleCurative_Click(sender As Object, e As EventArgs)
		Try
			Dim button As CommandBarButton = CType(sender, CommandBarButton)

			If button Is Nothing Then Exit Sub

			Dim toolTipText = button.ToolTipText
			Dim logo = TryCast(button.Tag, System.Drawing.Image)

			If toolTipText = "reQuire" Then
				_credsCollab = AuthenticateCollaborationCredentials(ClientId, Creds, "reQuire")
				If _credsCollab Is Nothing OrElse _credsCollab.Result = 1 Then
					' Check if the error is a credentials error
					If _credsCollab IsNot Nothing AndAlso Not _credsCollab.ErrorDescription Is Nothing AndAlso _credsCollab.ErrorDescription.Contains("invalid") Then
						_credsCollab = ChangeCollaborationCredentials(ClientId, Creds, _credsCollab, "reQuire")
						_credsCollab = AuthenticateCollaborationCredentials(ClientId, Creds, "reQuire")
						If _credsCollab Is Nothing OrElse _credsCollab.Result = 1 Then
							' Check if the error is a credentials error
							If _credsCollab IsNot Nothing AndAlso Not _credsCollab.ErrorDescription Is Nothing AndAlso _credsCollab.ErrorDescription.Contains("invalid") Then
								MessageBox.Show(_credsCollab.ErrorDescription)
							Else
								MessageBox.Show("There is an error with credentials for reQuire.")
							End If
						Else
							HandleRequire()
						End If
					Else
						MessageBox.Show("There is an error with credentials for reQuire.")
					End If
				Else
					HandleRequire()
				End If
			Else
				If toolTipText = "PropLogix" Then
					' A Nothing or nonzero Result exits before the Close below, so this form stays
					' open.
					_credsCollab = AuthenticateCollaborationCredentials(ClientId, Creds, toolTipText)
					If _credsCollab Is Nothing Then Exit Sub
					If Not _credsCollab.Result = 0 Then Exit Sub

					Using TS As New PropLogixLienSearch
						TS.args = Args
						TS.logo = logo
						TS.partner = toolTipText
						TS.creds = Creds
						TS.credsCollab = _credsCollab
						TS.dbEngine = DbEngine
						TS.ccMasterId = CcMasterId
						TS.clientId = ClientId
						TS.docsInCloud = _docsInCloud
						TS.PropLogixSelection = 4

						With TS
							Me.Opacity = 0
							.ShowDialog()
						End With
					End Using

				ElseIf toolTipText = "LienSweeper" Then
					' No authentication runs for this partner, so the email form gets whatever
					' _credsCollab holds from an earlier handler, possibly Nothing.
					Using PTFormLX As New PartnerEmailForm

						With PTFormLX
							.args = Args
							.section = SelectedSection
							.partner = toolTipText
							.creds = Creds
							.credsCollab = _credsCollab
							.dbEngine = DbEngine
							.logo = logo
							.clientId = ClientId
							.ccMasterId = CcMasterId
							.docsInCloud = _docsInCloud
							Me.Opacity = 0
							.ShowDialog()
							Me.ErrorDesc = .errorDesc
						End With
					End Using
				End If
			End If
			' Button texts that match no branch reach this line directly, closing the form without
			' opening any dialog.
			Me.Close()
		Catch ex As Exception

		End Try

	End Sub

	''' <summary>
	''' Handles the tax certificate buttons, where both supported names end at the PropLogix lien
	''' search with selection 2.
	''' </summary>
	Private Sub btnTaxCertificate_Click(sender As Object, e As EventArgs)
		Try
			Dim button As CommandBarButton = CType(sender, CommandBarButton)

			If button Is Nothing Then Exit Sub

			Dim toolTipText = button.ToolTipText
			Dim logo = TryCast(button.Tag, System.Drawing.Image)

			If toolTipText = "ProLienSearch" OrElse toolTipText = "PropLogix" Then
				' ProLienSearch is renamed first, so authentication, the Select below and the
				' partner name given to the dialog all use "PropLogix".
				If toolTipText = "ProLienSearch" Then toolTipText = "PropLogix"
				_credsCollab = AuthenticateCollaborationCredentials(ClientId, Creds, toolTipText)
				If _credsCollab Is Nothing Then Exit Sub
				If Not _credsCollab.Result = 0 Then Exit Sub
			End If

			Select Case toolTipText
				Case "PropLogix"
					Using TS As New PropLogixLienSearch
						TS.args = Args
						TS.logo = logo
						TS.partner = toolTipText
						TS.creds = Creds
						TS.credsCollab = _credsCollab
						TS.dbEngine = DbEngine
						TS.ccMasterId = CcMasterId
						TS.clientId = ClientId
						TS.docsInCloud = _docsInCloud
						TS.PropLogixSelection = 2

						With TS
							Me.Opacity = 0
							.ShowDialog()
						End With
					End Using
					Me.Close()
					Exit Sub

			End Select
			' Any button text other than the two PropLogix names skips authentication and the
			' Select, and only closes the form.
			Me.Close()
		Catch ex As Exception

		End Try
	End Sub
End Class
