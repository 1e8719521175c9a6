' Shows one buyer's or seller's intake details on the import form, then saves them against the
' chosen file number. LoadFieldValues copies _buyersellerinfo into the controls and normalizes
' some of its fields along the way. SaveFieldValues either adds a new buyer/seller record or opens
' the differences dialog for an existing one. Picking a file in uxFileNumberDropDown sets _fileNo,
' _ccMaster and _ccMasterId, which the save path needs. A new record also gets a PDF information
' sheet, an optional cloud upload, a notification and an API call that marks the import as
' handled.
Imports System.IO
Imports System.Text.RegularExpressions
Imports System.Xml
Imports CefSharp
Imports EASendMailObjLib
Imports Microsoft.WindowsAzure.Storage.Blob
Imports Newtonsoft.Json
Imports SautinSoft
Imports Telerik.WinControls.UI
Imports TXTextControl
Imports TXTextControl.DocumentServer.OCR.LanguagePacks
Imports EASendMail
Imports Spire.Pdf
Imports System.Drawing.Printing
Imports TXTextControl.Windows.Forms

Partial Public Class BuyerSellerImport
    Inherits Telerik.WinControls.UI.RadForm

    ''' <summary>
    ''' The buyer/seller switch only needs an exact "Buyer" here; any other PlayerType value,
    ''' whatever its case, shows the seller after-closing address fields.
    ''' </summary>
    Private Sub LoadFieldValues()
        If _buyersellerinfo.PlayerType = "Buyer" Then
            Me.uxBuyerSellerLabel.Text = "Buyers"
            Me.lblSellerStreet.Visible = False
            Me.uxSellerStreet.Visible = False
            Me.lblSellerCity.Visible = False
            Me.uxSellerCity.Visible = False
            Me.lblSellerState.Visible = False
            Me.uxSellerState.Visible = False
            Me.lblSellerZip.Visible = False
            Me.uxSellerZip.Visible = False
        Else
            Me.uxBuyerSellerLabel.Text = "Sellers"
            Me.lblSellerStreet.Visible = True
            Me.uxSellerStreet.Visible = True
            Me.lblSellerCity.Visible = True
            Me.uxSellerCity.Visible = True
            Me.lblSellerState.Visible = True
            Me.uxSellerState.Visible = True
            Me.lblSellerZip.Visible = True
            Me.uxSellerZip.Visible = True
        End If
        Me.uxPropertyStreet.Text = _buyersellerinfo.PropertyStreet
        Me.uxPropertyCity.Text = _buyersellerinfo.PropertyCity
        Me.uxPropertyState.Text = _buyersellerinfo.PropertyState
        Me.uxPropertyZip.Text = _buyersellerinfo.PropertyZip

        ' IsCorporatePlayer is nullable, so it is checked for Nothing first. For a corporation the
        ' whole company name is held in PlayerFirstName, so only the combined name box is filled.
        If _buyersellerinfo.IsCorporatePlayer IsNot Nothing AndAlso _buyersellerinfo.IsCorporatePlayer = True Then
            Me.uxBuyerSellerName.Text = _buyersellerinfo.PlayerFirstName
            Me.uxBuyerSellerFirst.Text = String.Empty
            Me.uxBuyerSellerMiddle.Text = String.Empty
            Me.uxBuyerSellerLast.Text = String.Empty
        Else
            Me.uxBuyerSellerFirst.Text = _buyersellerinfo.PlayerFirstName
            Me.uxBuyerSellerMiddle.Text = _buyersellerinfo.PlayerMiddleInitial
            Me.uxBuyerSellerLast.Text = _buyersellerinfo.PlayerLastName
            ' Builds "First M Last", adding the middle initial only when present, and trims so
            ' that an empty part leaves no edge spaces.
            Me.uxBuyerSellerName.Text = _buyersellerinfo.PlayerFirstName
            If Not String.IsNullOrEmpty(_buyersellerinfo.PlayerMiddleInitial) Then
                Me.uxBuyerSellerName.Text = Me.uxBuyerSellerName.Text + " " + _buyersellerinfo.PlayerMiddleInitial
            End If
            Me.uxBuyerSellerName.Text = (Me.uxBuyerSellerName.Text + " " + _buyersellerinfo.PlayerLastName).Trim()
        End If
        Me.uxBuyerSellerCellPhone.Text = FormatPhoneNumber(_buyersellerinfo.PlayerCellPhone)
        Me.uxBuyerSellerHomePhone.Text = FormatPhoneNumber(_buyersellerinfo.PlayerHomePhone)
        Me.uxBuyerSellerWorkPhone.Text = FormatPhoneNumber(_buyersellerinfo.PlayerWorkPhone)
        Me.uxPrimaryResidence.Text = _buyersellerinfo.PlayerPropertyPrimaryResidence
        Me.uxBuyerSellerSsn.Text = _buyersellerinfo.PlayerSSN
        Me.uxBuyerSellerEmail.Text = _buyersellerinfo.PlayerEmailAddress
        Me.uxBuyerStreet.Text = _buyersellerinfo.PlayerBuyerForwardStreetAddress
        Me.uxBuyerCity.Text = _buyersellerinfo.PlayerBuyerForwardCity
        ' Replaces a two-letter state code with its full name on the shared _buyersellerinfo
        ' object itself. The expanded name is therefore what SaveFieldValues later writes to
        ' BSSTATE.
        If _buyersellerinfo.PlayerBuyerForwardState IsNot Nothing Then
            If _buyersellerinfo.PlayerBuyerForwardState.Trim().Length = 2 Then
                _buyersellerinfo.PlayerBuyerForwardState = StateRoutinesClass.StateInitialsToName(_buyersellerinfo.PlayerBuyerForwardState)
            End If
        End If
        Me.uxBuyerState.Text = _buyersellerinfo.PlayerBuyerForwardState
        ' zipx is only a scratch target for TryParse. A zip that does not parse as an Integer is
        ' cleared on _buyersellerinfo, for example "12345-6789", while "12345" is kept.
        Dim zipx As Integer = 0
        If _buyersellerinfo.PlayerBuyerForwardZip IsNot Nothing Then
            If Not Integer.TryParse(_buyersellerinfo.PlayerBuyerForwardZip, zipx) Then
                _buyersellerinfo.PlayerBuyerForwardZip = String.Empty
            End If
        End If

        Me.uxBuyerZip.Text = _buyersellerinfo.PlayerBuyerForwardZip
        Me.uxMaritalStatus.Text = _buyersellerinfo.PlayerMaritalStatus
        ' A missing (Nothing) speakEnglish value is shown as "No", the same as an explicit False.
        If _buyersellerinfo.speakEnglish Is Nothing OrElse Not _buyersellerinfo.speakEnglish = True Then
            Me.uxSpeaksEnglish.Text = "No"
        Else
            Me.uxSpeaksEnglish.Text = "Yes"
        End If
        Me.uxFederalTaxLiens.Text = _buyersellerinfo.PlayerFederalTaxLiens
        Me.uxDivorceBankruptcy.Text = _buyersellerinfo.PlayerDivorceOrBanruptcy
        Me.uxMobileHome.Text = _buyersellerinfo.PlayerPropertyMobileHome
        Me.uxTitleHeld.Text = _buyersellerinfo.PlayerNameTitleHeld
        Me.uxUSCitizen.Text = _buyersellerinfo.PlayerUSCitizen
        Me.uxPowerOfAttorney.Text = _buyersellerinfo.PlayerPowerOfAttorney
        Me.uxMailAwayAttending.Text = _buyersellerinfo.PlayerMailAwayAttendingClosing
        Me.uxGettingLoan.Text = _buyersellerinfo.PlayerGettingLoan
        Me.uxLenderContactPhone.Text = FormatPhoneNumber(_buyersellerinfo.PlayerLenderContactPhoneNumber)
        Me.uxLenderEmail.Text = _buyersellerinfo.PlayerLenderContactEmailAddress
        Me.uxSellerStreet.Text = _buyersellerinfo.PlayerNewStreetAddressAfterClosing
        Me.uxSellerCity.Text = _buyersellerinfo.PlayerNewCityAfterClosing
        ' Expands the seller's after-closing state the same way as the buyer's forwarding state
        ' above, and also overwrites the model field.
        If _buyersellerinfo.PlayerNewStateAfterClosing IsNot Nothing Then
            If _buyersellerinfo.PlayerNewStateAfterClosing.Trim().Length = 2 Then
                _buyersellerinfo.PlayerNewStateAfterClosing = StateRoutinesClass.StateInitialsToName(_buyersellerinfo.PlayerNewStateAfterClosing)
            End If
        End If

        Me.uxSellerState.Text = _buyersellerinfo.PlayerNewStateAfterClosing
        If _buyersellerinfo.PlayerNewZipAfterClosing IsNot Nothing Then
            If Not Integer.TryParse(_buyersellerinfo.PlayerNewZipAfterClosing, zipx) Then
                _buyersellerinfo.PlayerNewZipAfterClosing = String.Empty
            End If

        End If
        Me.uxSellerZip.Text = _buyersellerinfo.PlayerNewZipAfterClosing
        ' A Nothing value for attending closing displays as "No".
        If _buyersellerinfo.PlayerAttendingClosing Is Nothing OrElse Not _buyersellerinfo.PlayerAttendingClosing = True Then
            Me.uxAttendingClosing.Text = "No"
        Else
            Me.uxAttendingClosing.Text = "Yes"
        End If

        ' Signer boxes are filled only for corporate players; for individuals they keep whatever
        ' they already held.
        If _buyersellerinfo.IsCorporatePlayer IsNot Nothing AndAlso _buyersellerinfo.IsCorporatePlayer = True Then
            Me.uxSigner1TextBox.Text = _buyersellerinfo.AuthorizedSignorName1
            Me.uxTitle1TextBox.Text = _buyersellerinfo.AuthorizedSignorTitle1
            Me.uxCompany1TextBox.Text = _buyersellerinfo.SignorCorporationCompanyName1
            Me.uxPhone1TextBox.Text = _buyersellerinfo.AuthorizedSignorCellPhone1
            Me.uxEmail1TextBox.Text = _buyersellerinfo.AuthorizedSignorEmailAddress
            Me.uxSigner2TextBox.Text = _buyersellerinfo.AuthorizedSignorName2
            Me.uxTitle2TextBox.Text = _buyersellerinfo.AuthorizedSignorTitle2
            Me.uxCompany2TextBox.Text = _buyersellerinfo.SignorCorporationCompanyName2
            Me.uxPhone2TextBox.Text = _buyersellerinfo.AuthorizedSignorCellPhone2
            Me.uxEmail2TextBox.Text = _buyersellerinfo.AuthorizedSignorEmailAddress2
            Me.uxSigner3TextBox.Text = _buyersellerinfo.AuthorizedSignorName3
            Me.uxTitle3TextBox.Text = _buyersellerinfo.AuthorizedSignorTitle3
            Me.uxCompany3TextBox.Text = _buyersellerinfo.SignorCorporationCompanyName3
            Me.uxPhone3TextBox.Text = _buyersellerinfo.AuthorizedSignorCellPhone3
            Me.uxEmail3TextBox.Text = _buyersellerinfo.AuthorizedSignorEmailAddress3
        End If

    End Sub

    ''' <summary>
    ''' bsCurrent Is Nothing means add a new record; otherwise the grid row's existing record is
    ''' reconciled through BuyerSellerDifferences. Values come from _buyersellerinfo, not from the
    ''' controls, so edits typed into the text boxes are not read here. Any state or zip
    ''' normalization done by LoadFieldValues is included.
    ''' </summary>
    Private Sub SaveFieldValues(bsCurrent As CurrentBuyersSellers)
        If bsCurrent Is Nothing Then
            Dim bs As New ccLink.BSINFO()
            ' The next order number is one more than the count of existing records with the same
            ' flag. For example, two buyers already on file give BSORDER 3. This comparison
            ' ignores case, unlike the exact "Buyer" checks below.
            If _buyersellerinfo.PlayerType.ToLower() = "buyer" Then
                bs.BSORDER = _bsListAll.Where(Function(i) i.BSFLAG = "B").Count() + 1
                bs.BSFLAG = "B"
            Else
                bs.BSORDER = _bsListAll.Where(Function(i) i.BSFLAG = "S").Count() + 1
                bs.BSFLAG = "S"
            End If
            _buyersellerinfo.CCMasterID = _ccMasterId
            With bs
                ' A corporate player stores the company name in BSNAME with empty name parts. A
                ' BSCORP row is written first, keyed by the same file number, flag and order as
                ' the BSINFO row, with up to three signers.
                If _buyersellerinfo.IsCorporatePlayer IsNot Nothing AndAlso _buyersellerinfo.IsCorporatePlayer = True Then
                    .BSFIRST = String.Empty
                    .BSMIDDLE = String.Empty
                    .BSLASTNAME = String.Empty
                    .BSNAME = _buyersellerinfo.PlayerFirstName

                    Dim co As New ccLink.BSCORP()
                    co.CORPFILENO = _fileNo
                    co.CORPFLAG = bs.BSFLAG
                    co.CORPORDER = bs.BSORDER
                    co.CORPNAME = bs.BSNAME
                    co.CORPSIGN1 = _buyersellerinfo.AuthorizedSignorName1
                    co.CORPTITLE1 = _buyersellerinfo.AuthorizedSignorTitle1
                    co.CORPSUBNM1 = _buyersellerinfo.SignorCorporationCompanyName1
                    co.CORPSIGN2 = _buyersellerinfo.AuthorizedSignorName2
                    co.CORPTITLE2 = _buyersellerinfo.AuthorizedSignorTitle2
                    co.CORPSUBNM2 = _buyersellerinfo.SignorCorporationCompanyName2
                    co.CORPSIGN3 = _buyersellerinfo.AuthorizedSignorName3
                    co.CORPTITLE3 = _buyersellerinfo.AuthorizedSignorTitle3
                    co.CORPSUBNM3 = _buyersellerinfo.SignorCorporationCompanyName3

                    Dim corpDal As New BsCorpDAL(_dataPath, _dbEngine)
                    corpDal.AddRecord(co, _fileNo)

                Else
                    .BSFIRST = _buyersellerinfo.PlayerFirstName
                    .BSMIDDLE = _buyersellerinfo.PlayerMiddleInitial
                    .BSLASTNAME = _buyersellerinfo.PlayerLastName
                    .BSNAME = _buyersellerinfo.PlayerFirstName
                    ' Composes the stored full name as first, optional middle initial, then last,
                    ' separated by single spaces.
                    If Not String.IsNullOrEmpty(_buyersellerinfo.PlayerMiddleInitial) Then
                        .BSNAME = .BSNAME + " " + _buyersellerinfo.PlayerMiddleInitial
                    End If
                    .BSNAME = .BSNAME + " " + _buyersellerinfo.PlayerLastName

                End If
                .BSSSNTAXID = _buyersellerinfo.PlayerSSN
                ' The three phones are always stored in fixed slots: home, then cell, then work,
                ' each run through FormatPhoneNumber.
                .BSPHONE1 = FormatPhoneNumber(_buyersellerinfo.PlayerHomePhone)
                .BSPHONE1TY = "Home"
                .BSPHONE2 = FormatPhoneNumber(_buyersellerinfo.PlayerCellPhone)
                .BSPHONE2TY = "Cell"
                .BSPHONE3 = FormatPhoneNumber(_buyersellerinfo.PlayerWorkPhone)
                .BSPHONE3TY = "Work"
                .BSEMAIL1 = _buyersellerinfo.PlayerEmailAddress
                ' Buyers store their forwarding address and sellers their new address after
                ' closing; both go into the single BS address fields.
                If _buyersellerinfo.PlayerType = "Buyer" Then
                    .BSSTREET = _buyersellerinfo.PlayerBuyerForwardStreetAddress
                    .BSCITY = _buyersellerinfo.PlayerBuyerForwardCity
                    .BSSTATE = _buyersellerinfo.PlayerBuyerForwardState
                    .BSZIP = _buyersellerinfo.PlayerBuyerForwardZip
                Else
                    .BSSTREET = _buyersellerinfo.PlayerNewStreetAddressAfterClosing
                    .BSCITY = _buyersellerinfo.PlayerNewCityAfterClosing
                    .BSSTATE = _buyersellerinfo.PlayerNewStateAfterClosing
                    .BSZIP = _buyersellerinfo.PlayerNewZipAfterClosing
                End If
            End With

            Dim bsDAL As New BsInfoDAL(_dataPath, _dbEngine)
            bsDAL.AddRecord(bs, _fileNo)

            ' The list is reloaded from the database after the insert so the new record is
            ' counted. The buyer and seller name phrases on the master record are then rebuilt
            ' from the full set and saved back.
            _bsListAll = New BsInfoDAL(_dataPath, _dbEngine).GetRecord(_fileNo)
            Dim bsnames As BuyerSellerPhrases = HelperFunctions.BuildBuyerSellerMemoNames(_bsListAll)

            Dim masterDAL As New CcMasterDAL(_dataPath, _dbEngine)
            Dim cm As ccLink.CCMASTER = masterDAL.GetRecord(_fileNo)
            cm.BNAMES = bsnames.buyerNames
            cm.BNAMESAKA = bsnames.buyerNamesAttach
            cm.BNAMESJOIN = bsnames.buyerNamesJoined
            cm.SNAMES = bsnames.sellerNames
            cm.SNAMESAKA = bsnames.sellerNamesAttach
            cm.SNAMESJOIN = bsnames.sellerNamesJoined

            masterDAL.UpdateRecord(cm, _fileNo)

            ' The archive folder is per file number and is created on first use.
            Dim docPath As String = _dataPath + "ARCHIVE DOCUMENTS\" + HelperFunctions.ValidFileName(_fileNo)
            If Not Directory.Exists(docPath) Then
                Directory.CreateDirectory(docPath)
            End If

            ' The file name is the player type, "Info_" and a 14-digit
            ' month-day-year-hour-minute-second stamp. Two saves of the same type within one
            ' second would get the same name.
            docPath = docPath + "\" + _buyersellerinfo.PlayerType + "Info_" + DateTime.Now.ToString("MMddyyyyHHmmss") + ".pdf"
            WriteToPDF(docPath)

            ' With cloud documents on, WriteToPDF has already uploaded the PDF. This dialog is
            ' then shown modally with the same path, credentials and IDs.
            If _docsinCloud Then
                Using rf As New RadForm1()
                    rf.creds = _creds
                    rf.uploadDocumentFullName = docPath
                    rf.ccMasterId = _ccMasterId
                    rf.clientId = _buyersellerinfo.ClientID
                    rf.ShowDialog()
                End Using
            End If

            ' The notification and the API call run after the PDF step. The form closes only on
            ' this path and on a confirmed update.
            HelperFunctions.SendNotification(NotificationText(), _buyersellerinfo.PlayerType + " added", _ccMasterId, "Add", _buyersellerinfo.ClientID)
            Dim updateBSI As Boolean = APIFunctions.CallBrariZaAPI(WebMethods.GETMethod, "Client/UpdateBuyerSellerInfoByID?ClientID=" & _buyersellerinfo.ClientID & "&id=" & _buyersellerinfo.id, "")
            Me.Close()

        Else
            _buyersellerinfo.CCMasterID = _ccMasterId
            Dim bs As ccLink.BSINFO = bsCurrent.bsInfo
            ' The dialog gets everything it needs to write changes itself. If the user cancels
            ' (updateData False), no notification or API call is made and the form stays open.
            Using diff As BuyerSellerDifferences = New BuyerSellerDifferences(_buyersellerinfo, bs, _dbEngine, _creds, _fileNo, _dataPath, _docsinCloud)
                diff.ShowDialog()
                If diff.updateData = False Then
                    Exit Sub 'cancel
                End If
            End Using
            HelperFunctions.SendNotification(NotificationText(), _buyersellerinfo.PlayerType + " updated", _ccMasterId, "Update", _buyersellerinfo.ClientID)
            Dim updateBSI As Boolean = APIFunctions.CallBrariZaAPI(WebMethods.GETMethod, "Client/UpdateBuyerSellerInfoByID?ClientID=" & _buyersellerinfo.ClientID & "&id=" & _buyersellerinfo.id, "")

            Me.Close()

        End If
    End Sub

    ''' <summary>
    ''' Fills a Word template with the player's data and writes it to docName as a PDF. The data
    ''' travels object to JSON to XML to DataSet, because the mail merge reads DataSet tables. The
    ''' "buyersellerInfo" table name comes from the property the sheet is serialized under on Root.
    ''' </summary>
    Private Sub WriteToPDF(docName As String)
        Dim sheet As New BuyerSellerInformationSheet(_buyersellerinfo)
        sheet.fileno = _fileNo
        Dim rt As New Root()
        rt.buyersellerInfo = sheet
        Dim loadsettings1 As New LoadSettings()
        ' MSWord field format and LoadSubTextParts let the merge find the template's Word merge
        ' fields and blocks.
        loadsettings1.ApplicationFieldFormat = ApplicationFieldFormat.MSWord
        loadsettings1.LoadSubTextParts = True
        Using tf As New ServerTextControl()
            tf.Create()
            tf.Clear()
            tf.FontSettings.EmbeddableFontsOnly = True
            Dim docTemplate As Byte()
            ' Only an exact "Buyer" picks the buyer template; any other PlayerType gets the seller
            ' template.
            If _buyersellerinfo.PlayerType = "Buyer" Then
                docTemplate = APIFunctions.GetDocumentTemplate("BuyerInformationSheet.docx")
            Else
                docTemplate = APIFunctions.GetDocumentTemplate("SellerInformationSheet.docx")
            End If
            tf.Load(docTemplate, BinaryStreamType.WordprocessingML, loadsettings1)
            Dim xmlDoc As XmlDocument = JsonConvert.DeserializeXmlNode(JsonConvert.SerializeObject(rt))
            Dim xmlRead As XmlNodeReader = New XmlNodeReader(xmlDoc)

            Dim ds As New DataSet()
            ds.ReadXml(xmlRead, XmlReadMode.Auto)

            Dim mergeField As New DocumentServer.MailMerge() With {
                          .TextComponent = tf}
            ' MergeBlocks fills repeating block regions from the related tables first. Merge then
            ' fills the plain fields from the single buyersellerInfo table.
            mergeField.MergeBlocks(ds)
            mergeField.Merge(ds.Tables("buyersellerInfo"))
            Dim documentText As Byte() = Nothing
            Dim settings As New SaveSettings()
            tf.Save(documentText, BinaryStreamType.AdobePDF, settings)

            Dim settingsSave2 As New SaveSettings()

            ' This save writes the merged document to disk at docName, the path that the caller
            ' and the cloud upload both use.
            tf.Save(docName, StreamType.AdobePDF, settingsSave2)

            ' The client number for the upload is looked up from ClientID through the ccLink
            ' client before the file is sent.
            If _docsinCloud Then
                Dim cloudData As New ccData()
                If cloudData IsNot Nothing Then
                    Dim clientNo As String = String.Empty
                    Using client As New ccLink.TelteNexClient()
                        clientNo = client.GetClientNoByClientID(_buyersellerinfo.ClientID)
                    End Using
                    cloudData.UploadDocumentToCloud(clientNo, _fileNo, docName, _dataPath)
                End If
            End If

        End Using
    End Sub

    ''' <summary>
    ''' Used as the body for both the add and update notifications. It needs _creds and _fileNo to
    ''' be set.
    ''' </summary>
    Private Function NotificationText() As String
        Return "Update on file " + _fileNo + ":" + _buyersellerinfo.PlayerType + " " + _buyersellerinfo.PlayerFirstName + " " + _buyersellerinfo.PlayerLastName + " added through Buyer/Seller screen by " + _creds.userName
    End Function
    ''' <summary>
    ''' Strips every non-digit and formats the digits as a US number. For example, "555.123.4567"
    ''' becomes 5551234567 and then "(555) 123-4567". In VB a Nothing string equals String.Empty, so
    ''' Nothing and "" come back unchanged. Because of On Error Resume Next, if the digits cannot
    ''' convert to Int64 (none left, or too many), the digits-only string is returned.
    ''' </summary>
    Private Function FormatPhoneNumber(phone As String) As String
        On Error Resume Next
        If phone = String.Empty Then
            Return phone
        End If
        phone = Regex.Replace(phone, "[^\d]", "")
        Dim numberFormat As String = "(###) ###-####"
        phone = Convert.ToInt64(phone).ToString(numberFormat)
        Return phone
    End Function

    ''' <summary>
    ''' Each grid command click saves over the clicked row's bound record, passed as the
    ''' existing-record argument of SaveFieldValues.
    ''' </summary>
    Private Sub uxBuyerSellerGrid_CommandCellClick(sender As Object, e As GridViewCellEventArgs) Handles uxBuyerSellerGrid.CommandCellClick
        SaveFieldValues(e.Row.DataBoundItem)
    End Sub

    ''' <summary>
    ''' Looks up the client's files matching the property address through the API and lists their
    ''' numbers in the drop-down. When no files match, the existing items are left as they were.
    ''' </summary>
    Private Sub GetFileNoByPropertyStreet()
        Dim req As New FileByPropertyAddressRequest()
        req.ClientID = _buyersellerinfo.ClientID
        req.propCity = _buyersellerinfo.PropertyCity
        req.PropState = _buyersellerinfo.PropertyState
        req.PropStreet = _buyersellerinfo.PropertyStreet
        req.propZip = _buyersellerinfo.PropertyZip

        Dim resp As FileByPropertyAddressResponse = JsonConvert.DeserializeObject(Of FileByPropertyAddressResponse)(APIFunctions.CallBrariZaAPI(WebMethods.POSTMethod, "TelteNexApi/GetFilesByPropertyAddress", JsonConvert.SerializeObject(req)))

        If resp.files.Count > 0 Then
            Me.uxFileNumberDropDown.Items.Clear()
            For Each r In resp.files
                Me.uxFileNumberDropDown.Items.Add(New RadListDataItem(r.fileNo, r.fileNo))
            Next
        End If

    End Sub

    ''' <summary>
    ''' Selecting a file loads its master record, shows its track name, resolves _ccMasterId and
    ''' refreshes the current buyers/sellers grid. If no master record exists, the file state is
    ''' reset so the add button does nothing. A Nothing SelectedValue counts as empty in VB, so it
    ''' is skipped.
    ''' </summary>
    Private Sub uxFileNumberDropDown_SelectedIndexChanged(sender As Object, e As Telerik.WinControls.UI.Data.PositionChangedEventArgs) Handles uxFileNumberDropDown.SelectedIndexChanged
        Me.uxFileNumberLabel.Text = String.Empty
        If Me.uxFileNumberDropDown.SelectedValue <> String.Empty Then
            _fileNo = Me.uxFileNumberDropDown.SelectedValue
            Dim ccMaster As New CcMasterDAL(_dataPath, _dbEngine)
            _ccMaster = ccMaster.GetRecord(_fileNo)

            If _ccMaster IsNot Nothing Then
                Me.uxFileNumberLabel.Text = "(" + _ccMaster.TRACKNAME + ")"
                Using c As New ccLink.TelteNexClient()
                    _ccMasterId = c.GetCCMasterIdByClientIdAndFileNo(_buyersellerinfo.ClientID, _fileNo)
                End Using
                LoadCurrentBuyersSellers()
            Else
                _fileNo = String.Empty
                _ccMasterId = 0
                Me.uxFileNumberLabel.Text = String.Empty
                Me.uxBuyerSellerGrid.DataSource = Nothing
            End If
        End If
    End Sub

    ''' <summary>
    ''' Upper-cases each typed character so file numbers typed into the drop-down match the stored
    ''' upper-case form.
    ''' </summary>
    Private Sub uxFileNumberDropDown_KeyPress(sender As Object, e As KeyPressEventArgs) Handles uxFileNumberDropDown.KeyPress
        e.KeyChar = Char.ToUpper(e.KeyChar)
    End Sub

    ''' <summary>
    ''' Adding needs a selected file number; without one, the click is ignored.
    ''' </summary>
    Private Sub uxAddFileNoteButton_Click(sender As Object, e As EventArgs) Handles uxAddFileNoteButton.Click
        If String.IsNullOrEmpty(_fileNo) Then
            Exit Sub
        End If
        SaveFieldValues(Nothing)
    End Sub

End Class
