' Drives the property-information form from opening to closing. On load and first show, it fills
' the lookup lists and labels and reads saved values. As the user types an address, a configured
' prediction service fills the autocomplete list. Choosing a suggestion runs a background lookup,
' and the result is copied into the street, zip, legal and assessment fields. The short-form legal
' description is built from those fields in the order that legal supplies. The form state is saved
' when it closes.
Imports Telerik.Charting
Imports Telerik.WinControls.UI
Imports System.Drawing.Printing
Imports Newtonsoft.Json
Imports DAL = CALMENO.DAL.DBF
Imports CALMENO.DAL.EDMX
Imports CALMENO.BLL
Imports CALMENO.DAL.EDMX.Models
Imports CALMENO.COM.Model
Imports System.Diagnostics.Eventing.Reader
Imports System.Configuration

Partial Public Class frmPropertyInfo
	Inherits Telerik.WinControls.UI.RadForm

	Private Sub frmPropertyInfo_Load(eventSender As System.Object, eventArgs As System.EventArgs) Handles MyBase.Load

		' Without a current file number there is nothing to show, so the form closes before any
		' setup runs.
		If String.IsNullOrEmpty(FileInfo.Instance.CurrentFileNo.Trim()) Then
			Me.Close()
			Return
		End If

		FileInfo.Instance.BSINFO = Nothing

		btnDarwin.Visible = False
		' The Darwin button is shown only when the client's ID is one of these listed values.
		Dim approvedClients As List(Of Integer) = {591, 133, 787, 708, 644}.ToList()
		If approvedClients.Contains(FileInfo.Instance.tblclient.ClientId) Then
			btnDarwin.Visible = True
		End If

		Initialize()

		''fills blank fields
		txtPropertyTaxYear.NullDate = Date.MinValue

		' NullDate is set first, so SetToNullValue leaves the tax year blank instead of showing a
		' date.
		txtPropertyTaxYear.SetToNullValue()

		cmdNext.Enabled = True
		Cursor.Current = Cursors.WaitCursor

		iWhichWay = 0

		sCurrentState = ""
		sCurrentCounty = ""
		sCurrentCity = ""
		sCurrentTwnshp = ""

		cboPropType.DataSource = Property_Info.LoadPropertyTypes()

		cboStates.DisplayMember = "Value"
		cboStates.ValueMember = "Value"
		cboStates.DataSource = Helper.GetStates(True)

		Me.WindowState = FileInfo.Instance.iWindowState

		' These labels drive ComposeShortFormLegalDescription, which drops the last character of
		' each (the colon). Layout 0 reads Section/Township/Range and layout 1 reads Land
		' Lot/District/Section. Any other value keeps the designer text.
		Select Case ccApp.LegalDescFields
			Case 0
				lblLandLot.Text = "Section:"
				lblDistrict.Text = "Township:"
				lblSection.Text = "Range:"
			Case 1
				lblLandLot.Text = "Land Lot:"
				lblDistrict.Text = "District:"
				lblSection.Text = "Section:"
		End Select

		' legal supplies both the county-or-parish word used here and the part order used when
		' composing the short legal.
		legal = ShortFormLegalRoutines.GetShortFormLegalComposeSequence
		lblCounty.Text = legal.sSFLglCountyParish & ":"

		bMultiLineTextWithFocus = False

		' On a refinance, option 0 of the address choices is disabled. Otherwise it stays enabled
		' but is taken out of the tab order.
		If FileInfo.Instance.ccMaster IsNot Nothing AndAlso FileInfo.Instance.ccMaster.REFINANCE = True Then
			optBuyerSellerAddress_0.Enabled = False
		Else
			optBuyerSellerAddress_0.Enabled = True
			optBuyerSellerAddress_0.TabStop = False
		End If

		Me.Text = TelteNex_Routines.FormCaption(Me)


	End Sub


	Private Sub Initialize()

		cmdPrevious.Visible = False
		cmdNext.Visible = True

		Dim CountyNo As String
		CountyNo = String.Empty

		Dim bsInfoBll As New CALMENO.BLL.StateCountyBLL(dataPath.StateCountyPath, dbEngine)
		' scTax holds the default state/county record, and its USEINSTRMT flag later picks
		' "Instrument" over the book wording in the short legal.
		scTax = bsInfoBll.GetDefaultValueRecord

		HelpModule.GetClient()
		HelpModule.GetCCMaster()
	End Sub

	Private Sub uxPropAddress_TextChanged(sender As System.Object, e As System.EventArgs) Handles uxPropertyAddress.TextChanged
		' Text ending in "USA" gets no new predictions. DoWork strips the same ", USA" suffix
		' before its lookup.
		If uxPropertyAddress.Text.Trim() <> "" AndAlso Not uxPropertyAddress.Text.EndsWith("USA") Then
			' The app setting stores an XML-escaped "&amp;". It is turned back into "&", and the
			' escaped address replaces the [PropertyAddress] placeholder.
			Dim url As String = ConfigurationManager.AppSettings("GoogleMaps").ToString.Replace("&amp;", "&")
			url = url.Replace("[PropertyAddress]", Uri.EscapeDataString(uxPropertyAddress.Text))

			Dim str = fileGetContents(url)
			Dim objResults As New List(Of String)
			Try
				Dim stringWebSite As String = str
				Dim jsonObj = Newtonsoft.Json.Linq.JObject.Parse(stringWebSite)
				Dim webSiteObject = JsonConvert.DeserializeObject(Of Newtonsoft.Json.Linq.JObject)(stringWebSite)
				' An empty predictions array gives -1, so the loop is skipped. A missing array, or
				' the error text from fileGetContents, throws inside the Try. Either way the list
				' keeps only what was added before the failure.
				Dim countItems As Integer = webSiteObject.SelectToken("predictions").Count - 1
				For icnt As Integer = 0 To countItems
					Dim Val As String = webSiteObject.SelectToken("predictions(" & icnt.ToString & ").description")
					objResults.Add(Val)
				Next

			Catch ex As Exception

			End Try

			Me.uxPropertyAddress.AutoCompleteMode = AutoCompleteMode.Suggest
			uxPropertyAddress.AutoCompleteItems.Clear()

			' The old items are cleared and replaced by the new list, so suggestions always match
			' the latest keystroke.
			uxPropertyAddress.AutoCompleteDataSource = objResults

		End If
	End Sub

	Protected Function fileGetContents(ByVal fileName As String) As String
		Dim htmlString As String = String.Empty
		Dim stringWebSite As String = String.Empty
		Try

			' Anything containing "https:" is downloaded. Anything else is read as a local file
			' path.
			If fileName.ToLower.IndexOf("https:") > -1 Then
				Using objWebClient As New System.Net.WebClient()
					Dim arrRequestedHTML() As Byte
					arrRequestedHTML = objWebClient.DownloadData(fileName)
					' The download is decoded as ASCII, so non-ASCII bytes come back as "?".
					htmlString = System.Text.Encoding.ASCII.GetString(arrRequestedHTML)
				End Using
			Else
				Using objStreamReader As New IO.StreamReader(fileName)
					htmlString = objStreamReader.ReadToEnd()
				End Using
			End If

		Catch ex As Exception
			' On any failure, callers get this fixed message instead of an exception. It is not
			' JSON.
			htmlString = "unable to connect to server "
		End Try
		Return htmlString
	End Function

	Private Sub OnPropertyAddressSelectedKeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
		If e.KeyCode = Keys.Tab OrElse e.KeyCode = Keys.Enter Then
			GetRetslyData()
		End If
	End Sub

	Private Sub OnPropertyAddressSelected(sender As Object, e As EventArgs)

		' Get the item being clicked
		Dim element As Telerik.WinControls.RadElement
		Dim mousePoint As Point
		' The clicked item is found by hit-testing the current mouse position against the list's
		' element tree.
		Dim elementTree = uxPropertyAddress.ListElement.ElementTree
		mousePoint = elementTree.Control.PointToClient(Control.MousePosition)
		element = elementTree.GetElementAtPoint(mousePoint)

		' The hit may land on a child element such as text, so the walk climbs parents until it
		' reaches a list visual item or runs out.
		While element IsNot Nothing

			If element.GetType() Is GetType(Telerik.WinControls.UI.RadListVisualItem) Then
				Dim listItem As Telerik.WinControls.UI.RadListVisualItem
				listItem = TryCast(element, Telerik.WinControls.UI.RadListVisualItem)

				If listItem IsNot Nothing Then
					addressSelected = True
					' Only one lookup runs at a time. A second click while the worker is busy is
					' ignored, and RunWorkerCompleted clears the flag.
					If workerrunning Then
						Exit Sub
					End If

					workerrunning = True
					rwbWaitingBar.Visible = True
					rwbWaitingBar.StartWaiting()
					BackgroundWorker1.RunWorkerAsync()
					Exit Sub

				End If
			End If

			element = element.Parent
		End While

	End Sub
	''' <summary>
	''' PopulateData is called with an empty RetslyInfo and bloading set, so its no-data message is
	''' skipped and every field is blanked.
	''' </summary>
	Private Sub ClearData()
		bloading = True
		PopulateData(New RetslyInfo)
		bloading = False
	End Sub

	Private Sub PopulateData(response As RetslyInfo)
		' A response without a zip counts as "no data". The user is told, and the fields keep
		' their current values.
		If (String.IsNullOrEmpty(response.propzip)) AndAlso Not bloading Then
			MsgBox("Zillow did not return any data for this property address.", vbInformation, Me.Text)
			Exit Sub

		End If
		' bloading stays set while the fields are written and is cleared before
		' GetTaxRecordingCalculations runs on the new values.
		bloading = True
		txtStreet.Text = TitleCaseAdd(response.propstreet)
		txtZip.Text = response.propzip
		cboStates.Text = TitleCaseAdd(response.propstate)
		cboCity.Text = TitleCaseAdd(response.propcity)
		cboCounty.Text = TitleCaseAdd(response.propcounty)
		txtParcelID.Text = response.parcelID
		txtTownship.Text = Helper.TitleCase(response.township)
		txtLot.Text = response.subLot
		txtSubCondo.Text = Helper.TitleCase(response.subName)
		txtUnit.Text = response.subUnit
		txtWeek.Text = response.subWeek
		txtBlock.Text = response.subBlock
		txtPage.Text = response.subPage
		txtSection.Text = response.subSection
		txtShortLegal.Text = Helper.TitleCase(response.subShortFormLegal)
		If response.taxYear Is Nothing OrElse response.taxYear = "" OrElse response.taxYear.Length <> 4 Then
			txtPropertyTaxYear.SetToNullValue()
		Else
			' Shifting today by the year difference keeps today's month and day. For example, a
			' tax year three years back gives today's date three years earlier. A taxYear that is
			' missing, empty or not four characters long blanks the field instead.
			txtPropertyTaxYear.Value = DateTime.Today.AddYears(CInt(response.taxYear) - DateTime.Today.Year)
		End If
		txtLand.Value = response.asLand
		txtImprovements.Value = response.asImprovements
		txtOther.Value = response.asOther
		txtOtherInfo.Text = Helper.TitleCase(response.asInformation)
		bloading = False
		GetTaxRecordingCalculations()

	End Sub

	''' <summary>
	''' Null gives "". When the client wants speed-order data in capitals, the text is upper-cased.
	''' Otherwise each word gets a leading capital and lower-case after it, and repeated spaces
	''' collapse. For example, "MAIN  st" becomes "Main St".
	''' </summary>
	Private Function TitleCaseAdd(s As String) As String
		If (s Is Nothing) Then
			Return ""
		End If

		If (FileInfo.Instance.tblclient.ShowSpeedOrderDataInCaps = True) Then
			Return s.ToUpper
		Else
			Dim cased = ""
			If (String.IsNullOrEmpty(s)) Then
				Return s
			End If
			Dim splitString = s.Split(" ").ToList()
			For Each ss In splitString
				If ss <> "" Then
					Dim t = ss.Substring(0, 1).ToUpper()
					cased += " " & t & ss.Substring(1, ss.Length - 1).ToLower
				End If
			Next
			Return cased.TrimStart()
		End If
	End Function
	Private Sub BackgroundWorker1_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
		' DoWork runs off the UI thread, so the address text is read through Invoke.
		Dim addressText As String = CStr(Me.Invoke(New Func(Of String)(Function() Me.uxPropertyAddress.Text)))
		Dim urlAddy = "client/retsly/getRetslySpeedOrderPropertyValuesByAddress?clientNo=" & FileInfo.Instance.ClientNo & "&FullAddress=" & System.Web.HttpUtility.UrlEncode(addressText.Trim.Replace(", USA", ""))
		Dim result = Helper.SendBrariZaWebRequest(WebMethods.GETMethod, urlAddy, "")
		' The result goes into the form-level response field, which RunWorkerCompleted reads back
		' on the UI thread.
		response = JsonConvert.DeserializeObject(Of RetslyInfo)(result)

	End Sub

	Private Sub BackgroundWorker1_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
		workerrunning = False
		' Either a thrown error or a null deserialization shows the no-data message and hides the
		' waiting bar.
		If e.Error IsNot Nothing OrElse response Is Nothing Then
			rwbWaitingBar.Visible = False
			rwbWaitingBar.StopWaiting()
			MsgBox("Zillow did not return any data for this property address.", vbInformation, Me.Text)
			Exit Sub
		End If
		' The fields are cleared first, so values from an earlier lookup do not stay where the new
		' response has none.
		ClearData()
		PopulateData(response)
		Me.CenterToParent()
		rwbWaitingBar.Visible = False
		rwbWaitingBar.StopWaiting()
	End Sub

	Private Sub frmPropertyInfo_Shown(eventSender As System.Object, eventArgs As System.EventArgs) Handles Me.Shown

		' A Static local in an instance method is kept per form instance, so this setup runs only
		' on the first Shown of each form.
		Static bFormLoaded As Boolean

		If bFormLoaded Then Exit Sub

		LoadProperties()

		bFormLoaded = True

		Select Case moduleInOperation
			Case 1
			Case 6  'custom module in operation
				With cmdFinished
					.Location = cmdPrevious.Location
					' In module 6, Finished takes Previous's location and widens to reach Next's
					' right edge. For example, Previous at 10 and Next at 200 with width 80 give a
					' width of 270.
					.Size = New System.Drawing.Size(cmdNext.Left + cmdNext.Width - cmdPrevious.Left, .Height)
				End With
		End Select


		CheckForShortFormLegalWarning()


		cmdPrevious.Enabled = True
		cmdFinished.Enabled = True
		cmdNext.Enabled = True

		Cursor.Current = System.Windows.Forms.Cursors.Default

	End Sub

	Private Sub frmPropertyInfo_KeyDown(eventSender As System.Object, eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

		Dim KeyCode As Short = eventArgs.KeyCode
		' Dividing by &H10000 moves the modifier bits down, so Shift, Ctrl and Alt become 1, 2 and
		' 4. Ctrl+Enter, for example, gives 2.
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		Dim ix As Short
		Dim z As Short

		On Error Resume Next

		ix = -1

		' A multiline box keeps Enter for new lines. Elsewhere Enter is turned into Tab to move to
		' the next field.
		If bMultiLineTextWithFocus = True Then Exit Sub

		With Me
			Select Case eventArgs.KeyCode
				Case Keys.Enter
					SendKeys.Send("{TAB}")
			End Select
		End With

	End Sub

	Private Sub frmPropertyInfo_KeyPress(eventSender As System.Object, eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		Dim ix As Integer

		ix = -1

		' A multiline control must keep the enter key
		If Not bMultiLineTextWithFocus Then
			' Keys.Enter is 13, which matches the carriage-return character. Zeroing it and
			' marking it handled keeps the Enter character from reaching the control.
			If KeyAscii = Keys.Enter Then    ' Enter key
				KeyAscii = 0
			End If
		End If
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If

	End Sub

	Private Sub frmPropertyInfo_FormClosing(eventSender As System.Object, eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

		' Values are saved only while a file is open. The window position and state are recorded
		' either way.
		If Not String.IsNullOrEmpty(FileInfo.Instance.CurrentFileNo) Then
			SaveScreenValues()
		End If

		TelteNex_Public_Variables.windowPosition.windowLocation = Me.Location
		TelteNex_Public_Variables.windowPosition.WindowState = Me.WindowState

		Select Case iWhichWay
			Case -1
			Case 0
			Case 1
		End Select

	End Sub

	Private Sub CheckSubCondoListAvailable()
		Dim subCondoDal As DAL.SubCondoDAL = New DAL.SubCondoDAL(dataPath.DatabasesPath, dbEngine)
		xSubCondo = subCondoDal.GetRecord()
		' A missing or empty subdivision/condo list disables the picker and greys its label.
		If xSubCondo Is Nothing OrElse xSubCondo.Count = 0 Then
			cboSubcondo.Enabled = False
			lblSubdivisionCondoIndex.ForeColor = ColorTranslator.FromOle(&HA9A9A9)
		Else
			cboSubcondo.Enabled = True
			lblSubdivisionCondoIndex.ForeColor = Color.Black
			With cboSubcondo
				.DataSource = xSubCondo
				' SelectedIndex -1 leaves no entry preselected after binding.
				.SelectedIndex = -1
			End With
			lblSubcondoSort.Visible = True
		End If

	End Sub

	Private Sub ClearFields()

		' bLoadingData stays set while every field is reset. It is cleared after the Try, so it is
		' lowered even when an exception is caught and shown.
		bLoadingData = True
		Try


			sCurrentState = ""
			sCurrentCounty = ""
			sCurrentCity = ""
			sCurrentTwnshp = ""

			Me.txtParcelID.Text = ""
			Me.txtStreet.Text = ""

			cboCity.Text = ""

			cboCity.Text = ""

			cboStates.Text = ""

			txtZip.Clear()

			cboCounty.Text = ""

			cboCounty.Text = ""

			Me.txtTownship.Text = ""
			Me.txtBook.Text = ""
			Me.txtPage.Text = ""
			Me.txtLot.Text = ""
			Me.txtBlock.Text = ""
			Me.txtUnit.Text = ""
			Me.txtWeek.Text = ""
			Me.txtSubCondo.Text = ""
			Me.cboSubcondo.Text = ""

			Me.txtShortLegal.Tag = "Loading"
			Me.txtShortLegal.Text = ""

			With Me.txtPropertyTaxYear
				txtPropertyTaxYear.SetToNullValue()
			End With

			Me.txtTax.Text = ""
			Me.txtTaxesShown.Text = ""

			Me.txtOtherInfo.Text = ""

			Me.txtLand.Value = Nothing
			Me.txtOther.Value = Nothing
			Me.txtImprovements.Value = Nothing
			Me.txtTotal.Value = Nothing

			Me.optBuyerSellerAddress_0.IsChecked = False
			optBuyerSellerAddress_0.IsChecked = False
			Me.optBuyerSellerAddress_1.TabStop = True
			optBuyerSellerAddress_1.TabStop = True


		Catch ex As Exception
			MsgBox(ex.Message)
		End Try

		bLoadingData = False


	End Sub
	Private Function ComposeShortFormLegalDescription() As String

		Dim s As String
		Dim sTemp As String

		s = ""
		sTemp = ""

		' Parts are appended in the order legal lists them, joined by ", ", and only for non-empty
		' fields. In layout 0, for example, a part list of Section then Lot with "12" and "4"
		' gives "Section 12, Lot 4".
		If legal.nSFLglParts > 0 Then
			For iCnt As Short = 0 To legal.nSFLglParts - 1
				Select Case legal.sSFLglParts(iCnt)
					Case "Section", "LandLot"
						If Not String.IsNullOrEmpty(txtLandLot.Text.Trim) Then
							If Not String.IsNullOrEmpty(s) Then
								s = s & ", "
							End If

							s = s & lblLandLot.Text.Substring(0, lblLandLot.Text.Length - 1) & " " & Trim(txtLandLot.Text)
						End If
					Case "Township", "District"
						Select Case ccApp.LegalDescFields
							Case 0
								If Not String.IsNullOrEmpty(txtDistrict.Text.Trim) Then
									If Not String.IsNullOrEmpty(s) Then
										s = s & ", "
									End If

									s = s & lblDistrict.Text.Substring(0, lblDistrict.Text.Length - 1) & " " & txtDistrict.Text.Trim
								End If
							Case 1
								If Not String.IsNullOrEmpty(txtDistrict.Text.Trim) Then
									If Not String.IsNullOrEmpty(s) Then
										s = s & ", "
									End If

									' In layout 1 the value comes before the word, so "5" gives "5
									' District".
									s = s & Trim(txtDistrict.Text) & " " & lblDistrict.Text.Substring(0, lblDistrict.Text.Length - 1)
								End If
						End Select
					Case "Range", "LandSection"
						Select Case ccApp.LegalDescFields
							Case 0
								If Not String.IsNullOrEmpty(txtSection.Text.Trim) Then
									If Not String.IsNullOrEmpty(s) Then
										s = s & ", "
									End If

									s = s & lblSection.Text.Substring(0, lblSection.Text.Trim.Length - 1) & " " & txtSection.Text.Trim
								End If
							Case 1
								If Not String.IsNullOrEmpty(txtSection.Text) Then
									If Not String.IsNullOrEmpty(s) Then
										s = s & ", "
									End If

									s = s & Trim(txtSection.Text) & " " & lblSection.Text.Substring(0, Len(lblSection.Text) - 1)
								End If
						End Select
					Case "Lot"
						If String.IsNullOrEmpty(txtLot.Text) = False Then
							If Not String.IsNullOrEmpty(s) Then
								s = s & ", "
							End If

							s = s & "Lot " & Trim(txtLot.Text)
						End If
					Case "Block"
						If Not String.IsNullOrEmpty(txtBlock.Text) Then
							If Not String.IsNullOrEmpty(s) Then
								s = s & ", "
							End If

							s = s & "Block " & Trim(txtBlock.Text)
						End If
					Case "SubCondo"
						If Not String.IsNullOrEmpty(txtSubCondo.Text) Then
							If Not String.IsNullOrEmpty(s) Then
								s = s & ", "
							End If

							s = s & Trim(txtSubCondo.Text)
						End If
					Case "Unit"
						If Not String.IsNullOrEmpty(txtUnit.Text) Then
							If Not String.IsNullOrEmpty(s) Then
								s = s & ", "
							End If

							s = s & "Unit " & Trim(txtUnit.Text)
						End If
					Case "Week"
						If Not String.IsNullOrEmpty(txtWeek.Text) Then
							If Not String.IsNullOrEmpty(s) Then
								s = s & ", "
							End If

							s = s & "Week " & Trim(txtWeek.Text)
						End If
					' Book, the configured book wording and Instrument all read txtBook.
					' scTax.USEINSTRMT decides whether the label is "Instrument" or that wording.
					Case "Book", legal.sSFLglBookDescription, "Instrument"
						If Not String.IsNullOrEmpty(txtBook.Text) Then
							If Not String.IsNullOrEmpty(s) Then
								s = s & ", "
							End If

							If scTax.USEINSTRMT = True Then
								s = s & "Instrument " & Trim(txtBook.Text)
								fraPlat.Refresh()

							Else
								s = s & legal.sSFLglBookDescription & " " & Trim(txtBook.Text)
							End If

						End If
					Case "Page"
						If Not String.IsNullOrEmpty(txtPage.Text) Then
							If Not String.IsNullOrEmpty(s) Then
								s = s & ", "
							End If

							s = s & "Page " & Trim(txtPage.Text)
						End If
					Case "County, State", "Parish, State"
						If Not String.IsNullOrEmpty(cboCounty.Text) Then
							If Not String.IsNullOrEmpty(s) Then
								s = s & ", "
							End If
							' The county line adds the county-or-parish word and the state. For
							' example, "Adams" gives "Adams County, <state>".
							s = s & cboCounty.Text & " " & legal.sSFLglCountyParish & ", " & cboStates.Text
						End If
				End Select
			Next
		End If

		ComposeShortFormLegalDescription = Trim(s)

	End Function

	Private Sub FillInAddress(BuyerSellerFlag As String)

		Dim bsInfoBll As New DAL.BsInfoDAL(dataPath.DatabasesPath, dbEngine)
		' The buyer or seller record for the current file is read with the given flag and 1. When
		' none is found, the address fields are left unchanged.
		Dim bsInfo = bsInfoBll.GetRecord(FileInfo.Instance.CurrentFileNo, BuyerSellerFlag, 1)

		If (bsInfo IsNot Nothing) Then
			With bsInfo
				Me.txtZip.Text = .BSZIP
				Me.txtStreet.Text = .BSSTREET
				Me.cboCity.Text = .BSCITY
				Me.cboStates.Text = .BSSTATE

				bLoadingData = True

				bLoadingData = False
			End With
		End If

	End Sub

End Class
