' Runs a Windows form that orders title searches through a remote title API and tracks the orders
' already placed on one file. The Load handler reads the file's local record, company options and
' client features. SetupPartnerScreen then fills the orders grid, and a single valid-values call
' fills the company, county and order type lists and supplies a token that later calls reuse. The
' company choice sets the underwriter list and the order type sets the product list, and both
' prefer values stored on the file record. Submitting validates every choice, posts the order,
' adds a required item keyed by master and client id, and reloads the grid, whose command cells
' open follow-up dialogs.
Imports System.Data.Common
Imports welteTix.Models.Credentials
Imports System.IO
Imports System.Xml
Imports welteTix.Helpers
Imports welteTix.ccLink
Imports Telerik.WinControls.UI
Imports IxmeFen
Imports welteTix.TitleSearchTypes
Imports welteTix.TitleSearchTypes.TitleWave
Imports Newtonsoft.Json

Public Class TitleWaveTitleSearch
    ''' <summary>
    ''' Positional arguments: index 0 is sent as the client number, index 1 (trimmed) is the file
    ''' number, and index 2 is a path from which the options, data and underwriter locations are
    ''' derived.
    ''' </summary>
    Public args() As String
    ''' <summary>
    ''' Status of the last order-type load or order submit: reset to "**SUCCESS**" at the start of
    ''' each and set to "**ERROR**" only when an exception is caught.
    ''' </summary>
    Public errorDesc As String = "**SUCCESS**"
    Public logo As Image = Nothing
    Public partner As String = String.Empty
    Public creds As LinkCredentials = Nothing
    Public docsInCloud As Boolean = False
    Private _docs As New List(Of AttachDocuments)
    ''' <summary>
    ''' Holds the width returned when a drop-down popup was last resized; it is only stored.
    ''' </summary>
    Private _widestOrderTypes As Integer = 0
    Public ccMasterId As Long = 0
    Public clientId As Integer = 0
    Public dbEngine As DbRoutines = Nothing
    ''' <summary>
    ''' The same list object bound to the order type drop-down, including the placeholder at index
    ''' 0, and searched by name to find the product types.
    ''' </summary>
    Private OrderTypes As List(Of TWOrderType) = Nothing
    ''' <summary>
    ''' Result of the last valid-values call: companies, counties, order types, underwriters, the
    ''' property county and the token sent with the order and passed to the notes dialog.
    ''' </summary>
    Private ValidValuesresponse As New GetValidValuesResponse()
    ''' <summary>
    ''' The file's local master record, or Nothing when none is found; it supplies the preselected
    ''' order type, product, underwriter, need-by date and close date.
    ''' </summary>
    Private entCcMaster As CCMASTER
    ''' <summary>
    ''' Title partner responses cached for the Refresh column; loaded in Load before the grid is
    ''' filled so that cell formatting has data to count.
    ''' </summary>
    Dim refreshResponses As tblTitlePartnerResponse() = Nothing
    Private _clientFeatures As ClientFeaturesAndUpdatesOnLaunch = Nothing
    Private Sub TitleWaveTitleSearch_Load(sender As Object, e As EventArgs) Handles Me.Load
        Using New WaitCursor
            ' The caption shows the partner and the trimmed file number from args(1).
            Me.Text = "Services Gateway - Title Search (" + partner + ") - " + args(1).Trim
            PictureBox1.SizeMode = PictureBoxSizeMode.Normal
            PictureBox1.Image = logo

            ' Only these two client ids get the deadline date panel, and the submit handler
            ' requires its dates for the same ids.
            If (clientId = 591 OrElse clientId = 857) Then
                uxDates.Visible = True

                Dim ccMaster As CCMASTER = Nothing
                Using CCLinkService As TelteNexClient = New TelteNexClient()
                    ccMaster = CCLinkService.GetCCMASTERByCCMasterID(clientId, ccMasterId)

                End Using

                ' Each picker is first set to now so that it holds a real date before its null
                ' state is defined.
                uxLoanCommitmentDate.Value = DateTime.Now
                uxSpecialEffDate.Value = DateTime.Now
                uxEscrowDeadlineDate.Value = DateTime.Now
                uxSecondEscrowDeadlineDate.Value = DateTime.Now
                uxInspectionDeadline.Value = DateTime.Now

                ' MinValue is the null sentinel: a picker cleared by SetToNullValue reports
                ' DateTime.MinValue, and that value is what the submit validation treats as "not
                ' entered".
                uxInspectionDeadline.NullDate = DateTime.MinValue
                uxLoanCommitmentDate.NullDate = DateTime.MinValue
                uxSpecialEffDate.NullDate = DateTime.MinValue
                uxEscrowDeadlineDate.NullDate = DateTime.MinValue
                uxSecondEscrowDeadlineDate.NullDate = DateTime.MinValue

                'update fields on this screen from CC MASTER
                If ccMaster.loanCommitmentDeadline Is Nothing Then
                    uxLoanCommitmentDate.SetToNullValue()
                Else
                    ' A stored loan commitment deadline also ticks its checkbox, so the toggle
                    ' handler enables the picker.
                    ckLoanCmmitDeadline.Checked = True
                    uxLoanCommitmentDate.Value = ccMaster.loanCommitmentDeadline
                End If
                If ccMaster.specialEffectiveDate Is Nothing Then
                    uxSpecialEffDate.SetToNullValue()
                Else
                    uxSpecialEffDate.Value = ccMaster.specialEffectiveDate
                End If
                If ccMaster.inspectionDeadline Is Nothing Then
                    uxInspectionDeadline.SetToNullValue()
                Else
                    uxInspectionDeadline.Value = ccMaster.inspectionDeadline
                End If

                ' The escrow flags are stored as text, and only the exact value "true" counts as
                ' applicable; any other value, or none, unticks the box and clears the date.
                If ccMaster.escrowDepositDeadlineApplicable IsNot Nothing AndAlso ccMaster.escrowDepositDeadlineApplicable = "true" Then
                    uxEscrowDeadlineApplicable.Checked = True
                    If ccMaster.escrowDepositDeadline Is Nothing Then
                        uxEscrowDeadlineDate.SetToNullValue()
                    Else
                        uxEscrowDeadlineDate.Value = ccMaster.escrowDepositDeadline
                    End If
                Else
                    uxEscrowDeadlineApplicable.Checked = False
                    uxEscrowDeadlineDate.SetToNullValue()
                End If

                If ccMaster.secondEscrowDepositDeadlineApplicable IsNot Nothing AndAlso ccMaster.secondEscrowDepositDeadlineApplicable = "true" Then
                    ckSecondEscrowDeadlin.Checked = True
                    If ccMaster.secondEscrowDepositDeadline Is Nothing Then
                        uxSecondEscrowDeadlineDate.SetToNullValue()
                    Else
                        uxSecondEscrowDeadlineDate.Value = ccMaster.secondEscrowDepositDeadline
                    End If
                Else
                    ckSecondEscrowDeadlin.Checked = False
                    uxSecondEscrowDeadlineDate.SetToNullValue()
                End If
            Else
                uxDates.Visible = False
            End If

            ToolTip1.SetToolTip(btnCredentials, "View/Update Credentials")
            ' The credentials button is always hidden here, so the test below always collapses the
            ' partner login items.
            btnCredentials.Visible = False

            uxUser.Text = creds.userName
            uxDocsInCloud.Text = docsInCloud.ToString()

            uxDocsInCloudLabel.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
            CommandBarSeparator1.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
            uxDocsInCloud.Visibility = Telerik.WinControls.ElementVisibility.Collapsed


            If (btnCredentials.Visible = False) Then
                uxPartnerLoginSep.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
                uxPartnerLoginLabel.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
                uxPartnerLogin.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
            End If

            Using ccApp As TelteNexClient = New TelteNexClient()
                ' Fills the response cache before the grid is populated; the Refresh cell text and
                ' its enabled state are computed from this array.
                refreshResponses = ccApp.GetTitlePartnerResponseByCCMasterID(ccMasterId, clientId)
                uxTitleSearchDocumentsGridView.TableElement.Update(GridUINotifyAction.DataChanged)
            End Using

            ' Defaults used when the options file leaves these settings missing, empty or "0": 3
            ' days before closing, or 5 days after today.
            Dim criticalDateDays As Integer = 3
            Dim criticalDateDaysAfterOrderDate = 5

            Dim xmlDoc As XmlDocument = New XmlDocument()
            ' The options file sits beside the data path: the last six characters of args(2) are
            ' dropped after upper-casing, so "C:\CO\FILES" becomes "C:\CO" plus "\Options.xml".
            xmlDoc.Load(args(2).ToUpper.Substring(0, args(2).Length - 6) + "\Options.xml")
            Dim compNode As XmlNode = xmlDoc.DocumentElement.SelectSingleNode("/CompanyOptions/CriticalDateDays")
            If (Not compNode Is Nothing) Then
                If (compNode.InnerText <> "0" AndAlso compNode.InnerText <> String.Empty) Then
                    ' The node text is converted implicitly to Integer.
                    criticalDateDays = compNode.InnerText
                End If
            End If
            compNode = Nothing
            compNode = xmlDoc.DocumentElement.SelectSingleNode("/CompanyOptions/CriticalDateDaysAfterOrderDate")
            If (Not compNode Is Nothing) Then
                If (compNode.InnerText <> "0" AndAlso compNode.InnerText <> String.Empty) Then
                    criticalDateDaysAfterOrderDate = compNode.InnerText
                End If
            End If

            _clientFeatures = APIFunctions.GetClientFeaturesAndUpdatesOnLaunch(clientId, True)
            ' Without client features the form closes here, before the master record, the notes
            ' and SetupPartnerScreen are loaded.
            If (_clientFeatures Is Nothing) Then
                Me.Close()
                Exit Sub
            End If

            Dim masterDal As New CcMasterDAL(args(2), dbEngine)
            entCcMaster = masterDal.GetRecord(args(1).Trim)

            ' Need-by date, in order of preference: the stored order-back date, else the close
            ' date minus criticalDateDays (a close on the 20th with the default 3 gives the 17th),
            ' else today plus criticalDateDaysAfterOrderDate.
            If (entCcMaster IsNot Nothing) Then
                If entCcMaster.ORDBACKDAT IsNot Nothing Then
                    ' Only the date is kept; the time of day is dropped.
                    uxNeedByDatePicker.Value = entCcMaster.ORDBACKDAT.Value.Date
                Else
                    If entCcMaster.CLOSEDATE IsNot Nothing Then
                        uxNeedByDatePicker.Value = entCcMaster.CLOSEDATE.Value.AddDays(-criticalDateDays)
                    Else
                        uxNeedByDatePicker.Value = Now.AddDays(criticalDateDaysAfterOrderDate)
                    End If
                End If
            Else
                uxNeedByDatePicker.Value = Now.AddDays(criticalDateDaysAfterOrderDate)
            End If

            Dim notesList As List(Of FILENOTE) = Nothing
            Dim notes As New FileNotesDAL(args(2), dbEngine)
            ' Only the first file note of type "QAPP" pre-fills the instructions box; with no
            ' notes the box stays empty.
            notesList = notes.GetRecord(args(1), "QAPP")
            If (Not IsNothing(notesList)) Then
                If (notesList.Count > 0) Then
                    uxInstructionsTextBox.Text = notesList.Item(0).TEXT
                End If
            End If


            SetupPartnerScreen()
        End Using
    End Sub

    Public Sub GetOrderTypes()
        ' Also reached from SetupPartnerScreen; all failures are reported in a message box, and
        ' only an exception sets the error status.
        errorDesc = "**SUCCESS**"
        Try
            If (uxCompany.Items.Count > 0) Then
                ' Clearing first prevents company items from piling up when this runs more than
                ' once.
                uxCompany.Items.Clear()
            End If

            Dim validValRequest = New TitleWaveGetValidValuesRequest()
            validValRequest.EmailID = creds.userName
            validValRequest.ClientID = clientId
            validValRequest.FileNo = args(1).Trim
            ' One POST returns every list the form needs; the request carries the user, client id
            ' and trimmed file number.
            Dim response = JsonConvert.DeserializeObject(Of GetValidValuesResponse)(APIFunctions.CallBrariZaAPI(WebMethods.POSTMethod, "Title/TitleWave/JWT/GetValidValues", JsonConvert.SerializeObject(validValRequest)))
            ValidValuesresponse = response

            If (ValidValuesresponse.success) Then

                uxCompany.DisplayMember = "Value"
                uxCompany.ValueMember = "Key"
                ' The placeholder's value is a single space; the submit check rejects it by its
                ' text before CompanyId is converted with CInt.
                uxCompany.Items.Add(New RadListDataItem("-- Please Select --", " "))
                For Each key In ValidValuesresponse.Companies.Keys
                    uxCompany.Items.Add(New RadListDataItem(ValidValuesresponse.Companies(key), key))
                Next
                ' Two items means the placeholder plus exactly one company, so that company is
                ' selected for the user automatically.
                If uxCompany.Items.Count = 2 Then
                    uxCompany.SelectedItem = uxCompany.Items(1)
                End If

                ValidValuesresponse.Counties.Insert(0, "-- Please Select --")
                uxCounty.DataSource = ValidValuesresponse.Counties
                ' An empty property county leaves the placeholder selected; otherwise the county
                ' matching the returned value is selected.
                If ValidValuesresponse.PropertyCounty = String.Empty Then
                    uxCounty.SelectedIndex = 0
                Else
                    uxCounty.SelectedValue = ValidValuesresponse.PropertyCounty
                End If

                Dim firstOrderType = New TWOrderType()
                firstOrderType.Name = "-- Please Select --"

                ' The placeholder is inserted into the response list itself, which OrderTypes also
                ' references, so the name lookup in the order type handler sees the same entries
                ' as the drop-down.
                ValidValuesresponse.OrderTypes.Insert(0, firstOrderType)
                OrderTypes = ValidValuesresponse.OrderTypes


                uxOrderTypesDropDown.DisplayMember = "Name"
                uxOrderTypesDropDown.ValueMember = "Name"
                uxOrderTypesDropDown.DataSource = ValidValuesresponse.OrderTypes
                If (Not entCcMaster Is Nothing AndAlso Not String.IsNullOrEmpty(entCcMaster.ORDERTYPE)) Then
                    ' Preselects the order type stored on the file, comparing case-insensitively;
                    ' if there is no match, the current selection is left alone.
                    Dim selectedItem = uxOrderTypesDropDown.Items.Where(Function(i) String.Equals(CStr(i.Value), entCcMaster.ORDERTYPE, StringComparison.OrdinalIgnoreCase)).FirstOrDefault()

                    If (selectedItem IsNot Nothing) Then
                        uxOrderTypesDropDown.SelectedItem = selectedItem
                    End If
                End If
            Else
                MessageBox.Show("Error loading order types: " + vbCrLf + vbCrLf + ValidValuesresponse.ErrorMessage)
            End If
        Catch ex As Exception
            MessageBox.Show("Could not load Order Types" + vbCrLf + ex.Message)
            errorDesc = "**ERROR**"
        End Try
    End Sub

    Private Sub uxOrderTypesDropDown_SelectedIndexChanged(sender As Object, e As Telerik.WinControls.UI.Data.PositionChangedEventArgs) Handles uxOrderTypesDropDown.SelectedIndexChanged
        ' With no real order type chosen, the product list is unbound so that a product from
        ' another order type cannot be submitted.
        If (uxOrderTypesDropDown.SelectedItem Is Nothing OrElse uxOrderTypesDropDown.SelectedItem.Text = "-- Please Select --") Then
            uxProductType.DataSource = Nothing
            Exit Sub
        End If

        ' Finds the order type by its display name in the shared list; a name that occurs twice
        ' resolves to the first entry.
        Dim orgType As TWOrderType = (From v In OrderTypes
                                      Where v.Name = uxOrderTypesDropDown.SelectedItem.Text Select v).FirstOrDefault

        If (orgType IsNot Nothing) Then
            ' The product list belongs to the cached order type object, so the placeholder is
            ' added only once; without this check every reselection would add another copy.
            If orgType.ProductTypes.Count = 0 OrElse orgType.ProductTypes(0) <> "-- Please Select --" Then
                orgType.ProductTypes.Insert(0, "-- Please Select --")
            End If
            uxProductType.DataSource = orgType.ProductTypes
            ' Preselects the product matching the file's stored agent code, case-insensitively, or
            ' falls back to the placeholder; with no stored code the binding's default selection
            ' is kept.
            If (entCcMaster IsNot Nothing AndAlso Not String.IsNullOrEmpty(entCcMaster.AGNTCODE)) Then
                Dim selectedItem = uxProductType.Items.Where(Function(i) String.Equals(CStr(i.Value), entCcMaster.AGNTCODE, StringComparison.OrdinalIgnoreCase)).FirstOrDefault()

                If (selectedItem IsNot Nothing) Then
                    uxProductType.SelectedItem = selectedItem
                Else
                    uxProductType.SelectedIndex = 0
                End If
            End If
        End If
    End Sub

    Private Sub uxGetTitleSearchButton_Click(sender As Object, e As EventArgs) Handles uxGetTitleSearchButton.Click
        Dim titleSearches As List(Of tblTitleSearch) = Nothing
        Using ccApp As TelteNexClient = New TelteNexClient
            titleSearches = ccApp.GetTitleSearchesByCCMasterID(ccMasterId, clientId).ToList()
        End Using
        ' An existing search counts as a duplicate when its request type equals the product text,
        ' whichever underwriter it was ordered from; the user may still choose to order again.
        Dim searches As List(Of tblTitleSearch) = titleSearches.Where(Function(i) i.RequestType = uxProductType.Text).ToList
        If (Not searches Is Nothing AndAlso searches.Count > 0) Then
            Dim ret As DialogResult = MessageBox.Show(Me, "There is " + "search ordered for this product with this or another underwriter. Do you want " + "To order another?", "Already Ordered", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If (ret = DialogResult.No) Then
                Exit Sub
            End If
        End If
        ' The checks run in screen order and stop at the first missing choice, so only one message
        ' is shown per click.
        If (uxCompany.SelectedItem Is Nothing OrElse uxCompany.SelectedItem.Text = "-- Please Select --") Then
            MsgBox("Please Select Company", MsgBoxStyle.OkOnly, Text)
            Exit Sub
        End If

        If (uxUnderWriter.SelectedItem Is Nothing OrElse uxUnderWriter.SelectedItem.Text = "-- Please Select --") Then
            MsgBox("Please Select UnderWriter", MsgBoxStyle.OkOnly, Text)
            Exit Sub
        End If

        If (uxOrderTypesDropDown.SelectedItem Is Nothing OrElse uxOrderTypesDropDown.SelectedItem.Text = "-- Please Select --") Then
            MsgBox("Please Select Order Type", MsgBoxStyle.OkOnly, Text)
            Exit Sub
        End If

        If (uxProductType.SelectedItem Is Nothing OrElse uxProductType.SelectedItem.Text = "-- Please Select --") Then
            MsgBox("Please Select Product Type", MsgBoxStyle.OkOnly, Text)
            Exit Sub
        End If

        If (uxCounty.SelectedItem Is Nothing OrElse uxCounty.SelectedItem.Text = "-- Please Select --") Then
            MsgBox("Please Select Property County", MsgBoxStyle.OkOnly, Text)
            Exit Sub
        End If

        If (clientId = 591 OrElse clientId = 857) Then
            ' Deadline dates are enforced only when the refinance box is unticked; each check
            ' compares the picker with the MinValue null sentinel set in Load.
            If Me.ckisRefinance.Checked = False Then
                If uxSpecialEffDate.Value = DateTime.MinValue Then
                    MsgBox("Please enter Contract Effective date", , Nothing)
                    Exit Sub
                End If

                ' Escrow deadlines are checked only when there is no master record or it is not
                ' marked refinance, and only for the boxes that are ticked.
                If entCcMaster Is Nothing OrElse entCcMaster.REFINANCE Is Nothing OrElse Not entCcMaster.REFINANCE Then
                    If uxEscrowDeadlineApplicable.Checked = True AndAlso uxEscrowDeadlineDate.Value = DateTime.MinValue Then
                        MsgBox("Please enter Escrow Deadline Date", , Nothing)
                        Exit Sub
                    End If
                    If ckSecondEscrowDeadlin.Checked = True AndAlso uxSecondEscrowDeadlineDate.Value = DateTime.MinValue Then
                        MsgBox("Please enter Second Escrow Deadline Date", , Nothing)
                        Exit Sub
                    End If
                End If
                ' The loan commitment date is required only when a master record exists with a
                ' close type other than 3 and its box is ticked.
                If entCcMaster IsNot Nothing AndAlso entCcMaster.CLOSETYPE IsNot Nothing AndAlso entCcMaster.CLOSETYPE <> 3 AndAlso ckLoanCmmitDeadline.Checked = True AndAlso uxLoanCommitmentDate.Value = DateTime.MinValue Then
                    MsgBox("Please enter Loan Commitment Deadline Date", , Nothing)
                    Exit Sub
                End If
                If uxInspectionDeadline.Value = DateTime.MinValue Then
                    MsgBox("Please enter Inspection Deadline Date", , Nothing)
                    Exit Sub
                End If

            End If
        End If

        errorDesc = "**SUCCESS**"
        Try
            Dim titleSearchRequest = New TWOrderSubmitRequest()
            With titleSearchRequest
                ' Company, order type, product, underwriter and county are sent by their display
                ' text, while the company is sent by its numeric key.
                .ClientNo = args(0).Trim()
                .CountyName = uxCounty.SelectedItem.Text
                .Notes = uxInstructionsTextBox.Text
                .orderType = uxOrderTypesDropDown.SelectedItem.Text
                .ProductType = uxProductType.SelectedItem.Text
                .UnderWriter = uxUnderWriter.SelectedItem.Text

                .emailID = creds.userName
                .ClientID = clientId
                .FileNo = args(1).Trim
                .CompanyId = CInt(uxCompany.SelectedItem.Value)
                ' The need-by date is sent as a short date string in the current culture, without
                ' time.
                .NeededBy = uxNeedByDatePicker.Value.ToShortDateString
                ' Reuses the token from the last valid-values call, so GetOrderTypes must have
                ' succeeded before an order can be submitted.
                .jwtToken = ValidValuesresponse.jwtToken
                If (clientId = 591 OrElse clientId = 857) Then
                    .specialEffDate = uxSpecialEffDate.Value
                    .escrowApplicable = uxEscrowDeadlineApplicable.Checked
                    .secondescrowApplicable = ckSecondEscrowDeadlin.Checked
                    ' Escrow and loan deadlines are sent only when their boxes are ticked; the
                    ' contract and inspection dates are always sent for these clients.
                    If .escrowApplicable = True Then
                        .escrowDeadlineDate = CDate(uxEscrowDeadlineDate.Value)
                    End If
                    If .secondescrowApplicable = True Then
                        .secondescrowDeadlineDate = CDate(uxSecondEscrowDeadlineDate.Value)
                    End If
                    If ckLoanCmmitDeadline.Checked = True Then
                        .loanCommitmentDeadline = CDate(uxLoanCommitmentDate.Value)
                    End If
                    .InspectionDeadline = CDate(uxInspectionDeadline.Value)
                End If

            End With
            Dim orderResponse = New Response()
            ' The order is posted as JSON and the reply is read into a success flag and an error
            ' message.
            orderResponse = JsonConvert.DeserializeObject(Of Response)(APIFunctions.CallBrariZaAPI(WebMethods.POSTMethod, "Title/TitleWave/JWT/SubmitOrder", JsonConvert.SerializeObject(titleSearchRequest)))

            If (orderResponse.success = True) Then
                Dim critItems As New CritItemsDAL(args(2), dbEngine)
                Dim rec As ccLink.CRITITEM = critItems.Initialize_Field_Values()

                rec.TYPE = "Title Search - " + partner
                rec.NAMEADDRX = partner
                rec.ORDERDATE = Format(Now, "MM/dd/yyyy")
                rec.CRITDATE = uxNeedByDatePicker.Text
                rec.NOTES = uxInstructionsTextBox.Text.Trim
                ' The "masterId-clientId" key, e.g. "1234-591", is rebuilt by the Refresh command
                ' to stamp this item's received date.
                rec.OrderID = ccMasterId.ToString & "-" & clientId

                ' Add record to the critical items data file.
                Dim addRes As Integer = critItems.AddRecord(rec, args(1).Trim)
                If addRes <> 0 Then
                    MessageBox.Show("Error: " & addRes.ToString & " adding record to required items.")
                End If

                GetTitleSearchDocuments()
            Else
                MessageBox.Show("Error submitting Title Wave order : " & orderResponse.ErrorMessage)
            End If
        Catch ex As Exception
            MessageBox.Show("Error submitting Title Wave order" + vbCrLf + ex.Message)
            errorDesc = "**ERROR**"
        End Try
    End Sub
    ''' <summary>
    ''' Rebinds the orders grid from the partner's document list for this file; any failure is only
    ''' written to the console and the grid keeps its previous rows.
    ''' </summary>
    Private Sub GetTitleSearchDocuments()
        Try
            Dim titleSearchRequest = New TitleSearchGetDocumentsRequest()
            titleSearchRequest.ClientNo = args(0)
            titleSearchRequest.FileNo = args(1).Trim
            titleSearchRequest.TitleSearchPartner = partner
            titleSearchRequest.EmailID = creds.userName

            Dim docs = JsonConvert.DeserializeObject(Of List(Of TitleSearch))(APIFunctions.CallBrariZaAPI(WebMethods.POSTMethod, "User/TitleSearch/GetTitleSearchDocumentsByPartner", JsonConvert.SerializeObject(titleSearchRequest)))
            uxTitleSearchDocumentsGridView.AutoGenerateColumns = False
            uxTitleSearchDocumentsGridView.DataSource = docs

            ' Makes the first row current so that a row is selected after each reload.
            If (docs.Count > 0) Then
                uxTitleSearchDocumentsGridView.ChildRows(0).IsCurrent = True
            End If
            HelperFunctions.ResizeGridColumns(uxTitleSearchDocumentsGridView)
        Catch ex As Exception
            Console.WriteLine(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Shared by the order type and product drop-downs; sender is the popup's list element, and
    ''' resize errors are ignored so that the popup still opens.
    ''' </summary>
    Private Sub uxOrderTypesDropDown_PopupOpened(sender As Object, e As EventArgs) Handles uxOrderTypesDropDown.PopupOpened, uxProductType.PopupOpened
        Try
            _widestOrderTypes = HelperFunctions.ResizeDropDownWindow(DirectCast(sender, RadDropDownListElement))
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Runs for every visible cell and sets each command button's text and enabled state from the
    ''' row's order status and the cached responses.
    ''' </summary>
    Private Sub uxTitleSearchDocumentsGridView_CellFormatting(sender As Object, e As CellFormattingEventArgs) Handles uxTitleSearchDocumentsGridView.CellFormatting
        Dim row As GridViewRowInfo = e.Row
        Dim packageOrder As TitleSearch = CType(e.Row.DataBoundItem, TitleSearch)
        If (e.CellElement.ColumnInfo.Name = "Refresh") Then

            ' Retrieve count of response files to display
            Dim response = refreshResponses.Where(Function(i) i.OrderId = packageOrder.OrderID).ToList()

            Dim gridViewCommandColumn1 = TryCast(e.CellElement.ColumnInfo, GridViewCommandColumn)
            gridViewCommandColumn1.UseDefaultText = True
            gridViewCommandColumn1.DefaultText = "Refresh (" & response.Count & ")"
            uxTitleSearchDocumentsGridView.TableElement.Update(GridUINotifyAction.DataChanged)

            ' Refresh is enabled only for completed orders that have at least one cached response.
            If (row.Cells("OrderStatus").Value = "Complete") Then

                e.CellElement.Enabled = True

                If (response.Count = 0) Then
                    e.CellElement.Enabled = False
                Else
                    e.CellElement.Enabled = True
                End If


            Else
                e.CellElement.Enabled = False
            End If

            ' The cache is reloaded after each Refresh cell is formatted, so the count shown for a
            ' cell comes from the responses loaded before that cell was drawn.
            Using ccApp = New TelteNexClient
                refreshResponses = ccApp.GetTitlePartnerResponseByCCMasterID(ccMasterId, clientId)
                uxTitleSearchDocumentsGridView.TableElement.Update(GridUINotifyAction.DataChanged)
            End Using
        ElseIf (e.CellElement.ColumnInfo.Name = "Bringdown") Then
            If row.Cells("OrderStatus").Value <> "Complete" Then
                e.CellElement.Enabled = False
            Else
                ' Bringdown needs both a completed order and the client feature flag set to True;
                ' a missing flag disables it.
                If (_clientFeatures.ShowBringDownForTitleWaveOrders.HasValue) Then
                    If (_clientFeatures.ShowBringDownForTitleWaveOrders.Value = True) Then
                        e.CellElement.Enabled = True
                    Else
                        e.CellElement.Enabled = False
                    End If
                Else
                    e.CellElement.Enabled = False
                End If
            End If
        ElseIf e.CellElement.ColumnInfo.Name = "NotesDocs" Then
            ' Notes/documents and history are unavailable while an order is being created or after
            ' it was rejected.
            If packageOrder.OrderStatus = "Rejected" OrElse packageOrder.OrderStatus = "Creating Order" Then
                e.CellElement.Enabled = False

            Else
                e.CellElement.Enabled = True
            End If
        ElseIf e.CellElement.ColumnInfo.Name = "ViewHistory" Then
            If packageOrder.OrderStatus = "Rejected" OrElse packageOrder.OrderStatus = "Creating Order" Then
                e.CellElement.Enabled = False

            Else
                e.CellElement.Enabled = True
            End If


        End If

        ' Buttons that show an image lose their fill and border, so only the image is drawn.
        If (e.CellElement.GetType() = GetType(GridCommandCellElement)) Then
            Dim cmdElement As GridCommandCellElement = CType(e.CellElement, GridCommandCellElement)
            If (Not cmdElement Is Nothing) Then
                If (Not CType(cmdElement.Children(0), Telerik.WinControls.UI.RadButtonElement).Image Is Nothing) Then
                    cmdElement.CommandButton.ButtonFillElement.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
                    cmdElement.CommandButton.BorderElement.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
                End If
            End If
        End If
    End Sub
    Private Sub uxTitleSearchDocumentsGridView_CommandCellClick(sender As Object, e As GridViewCellEventArgs) Handles uxTitleSearchDocumentsGridView.CommandCellClick

        ' Best-fits the notes column on every command click, before the command is handled.
        uxTitleSearchDocumentsGridView.Columns("NotesDocs").BestFit()

        Select Case e.Column.Name
            Case "Refresh"
                Dim responses As tblTitlePartnerResponse() = Nothing
                Using ccApp = New TelteNexClient()
                    ' Fetches fresh responses rather than using the cache, so the dialog sees
                    ' replies that arrived after the grid was drawn.
                    responses = ccApp.GetTitlePartnerResponseByCCMasterID(ccMasterId, clientId)
                End Using

                If (responses.Count > 0) Then
                    Dim critItems As New CritItemsDAL(args(2), dbEngine)
                    ' Stamps the received date on the required item that was added under the same
                    ' "masterId-clientId" key when the order was submitted.
                    critItems.UpdateRecordReceivedDate(ccMasterId.ToString & "-" & clientId, Now, args(1).Trim)
                    Using diff As New TitleWaveDifferences()
                        diff.args = args
                        diff.responses = responses
                        diff.dbEngine = dbEngine
                        diff.docsInCloud = docsInCloud
                        diff.ccMasterId = ccMasterId
                        diff.clientId = clientId
                        diff.creds = creds
                        ' The differences dialog is scoped to the clicked row's order id,
                        ' converted to Long.
                        diff.orderId = CLng(e.Row.Cells("OrderId").Value)
                        diff.StartPosition = FormStartPosition.CenterParent
                        diff.ShowDialog()
                    End Using
                End If
                ' For every client except 16, the documents form opens after the differences
                ' dialog, even when there were no responses.
                If clientId <> 16 Then
                    Dim isXChangeClient As Boolean = False
                    Using formDoc As New JalsaLorDocuments()
                        formDoc.args = args
                        formDoc.partnerName = partner
                        formDoc.isXChangeClient = isXChangeClient
                        formDoc.creds = creds
                        formDoc.orderId = e.Row.Cells("OrderId").Value
                        formDoc.clientId = clientId
                        formDoc.ccMasterId = ccMasterId
                        formDoc.dbEngine = dbEngine
                        formDoc.StartPosition = FormStartPosition.CenterParent
                        formDoc.ShowDialog()
                    End Using
                End If
            Case "NotesDocs"
                Using formDoc As New RennoMexNotesDocuments()
                    formDoc.orderNumber = e.Row.Cells("OrderId").Value
                    formDoc.creds = creds
                    formDoc.args = args
                    formDoc.ccMasterId = ccMasterId
                    formDoc.clientId = clientId
                    formDoc.partner = partner
                    formDoc.docsInCloud = docsInCloud
                    ' The notes dialog gets the token from the last valid-values call.
                    formDoc.jwtToken = ValidValuesresponse.jwtToken
                    formDoc.StartPosition = FormStartPosition.CenterParent
                    formDoc.ShowDialog()
                End Using

            Case "ViewHistory"
                Using formDoc As New NotesHistory()
                    formDoc.orderId = e.Row.Cells("OrderId").Value
                    formDoc.creds = creds
                    formDoc.args = args
                    formDoc.partnerName = partner
                    formDoc.ccMasterId = ccMasterId
                    formDoc.clientId = clientId
                    formDoc.StartPosition = FormStartPosition.CenterParent
                    formDoc.ShowDialog()
                End Using
            Case "Bringdown"
                Using frmBringDown As New TitleWaveBringDown()
                    frmBringDown.args = args
                    frmBringDown.ccMasterId = ccMasterId
                    frmBringDown.clientId = clientId
                    frmBringDown.creds = creds
                    ' The partner name is fixed here rather than taken from the partner field.
                    frmBringDown.partner = "TitleWave"

                    frmBringDown.OrderID = e.Row.Cells("OrderId").Value
                    frmBringDown.StartPosition = FormStartPosition.CenterParent
                    ' The close date is passed only when a master record was loaded.
                    If entCcMaster IsNot Nothing Then
                        frmBringDown.CloseDate = entCcMaster.CLOSEDATE
                    End If
                    frmBringDown.ShowDialog()
                End Using

            Case "RequestResponse"
                Using viewReqResponse As New frmViewReqResponse()
                    ' The order id comes from the row's bound object rather than from its cell.
                    Dim sMasterTitleSearch As TitleSearch = CType(e.Row.DataBoundItem, TitleSearch)
                    viewReqResponse.ccMasterID = ccMasterId
                    viewReqResponse.clientID = clientId
                    viewReqResponse.rType = RequestType.Title
                    viewReqResponse.args = args
                    viewReqResponse.Partner = partner
                    viewReqResponse.orderId = sMasterTitleSearch.OrderID
                    viewReqResponse.ShowDialog()
                End Using

         End Select
    End Sub
    ''' <summary>
    ''' Rebuilds the underwriter list for the chosen company and tries to preselect the underwriter
    ''' stored on the file.
    ''' </summary>
    Private Sub uxCompany_SelectedIndexChanged(sender As Object, e As Telerik.WinControls.UI.Data.PositionChangedEventArgs) Handles uxCompany.SelectedIndexChanged
        If (uxCompany.SelectedItem Is Nothing OrElse uxCompany.SelectedItem.Text = "-- Please Select --" OrElse uxCompany.SelectedItem.Text = String.Empty) Then
            uxUnderWriter.DataSource = Nothing
            Return
        End If

        Dim underWriters As New List(Of String)
        Dim uwCodes As List(Of Underwriter) = ValidValuesresponse.UnderWriters

        ' Matches the underwriters whose CompanyID equals the selected item's value, the company
        ' key from the valid-values response.
        Dim found = From i In uwCodes
                   Where i.CompanyID = uxCompany.SelectedItem.Value


        underWriters = found.Select(Function(i) i.BrandName).ToList()
        underWriters.Insert(0, "-- Please Select --")
        uxUnderWriter.DataSource = underWriters

        If entCcMaster IsNot Nothing AndAlso entCcMaster.UWCODE <> String.Empty Then

            Dim uwDir As String = String.Empty
            ' Underwriter names are looked up under the same base as the options file:
            ' "C:\CO\FILES" becomes "C:\CO\UNDERWRITERS\".
            uwDir = args(2).ToUpper.Substring(0, args(2).Length - 6) + "\UNDERWRITERS\"
            Dim uwCodesDal As UwCodesDAL = New UwCodesDAL(uwDir, dbEngine)

            ' Only the first two words of the stored underwriter name are matched, e.g. "Alpha
            ' Beta Title Co" becomes "Alpha Beta", because list entries are brand names that start
            ' with them.
            Dim splitUw As String() = uwCodesDal.GetUwName(entCcMaster.UWCODE).Split(" "c)

            Dim uwName As String = String.Empty
            If splitUw.Count >= 2 Then
                uwName = splitUw(0) & " " & splitUw(1)
            Else
                uwName = splitUw(0)
            End If

            ' Picks the first entry whose text starts with that prefix; with no match, the
            ' selection is set to Nothing.
            uxUnderWriter.SelectedItem = uxUnderWriter.Items.Where(Function(i) i.Text.StartsWith(uwName)).FirstOrDefault()
        End If
    End Sub
    ''' <summary>
    ''' Loads the grid before the order types; any exception from either call is swallowed so that
    ''' the form still opens.
    ''' </summary>
    Private Sub SetupPartnerScreen()
        Try
            GetTitleSearchDocuments()
            GetOrderTypes()
        Catch ex As Exception
        End Try
    End Sub
    Private Sub uxRefreshOrders_Click(sender As Object, e As EventArgs) Handles uxRefreshOrders.Click
        GetTitleSearchDocuments()
    End Sub
    Private Sub uxTitleSearchDocumentsGridView_Click(sender As Object, e As EventArgs) Handles uxTitleSearchDocumentsGridView.Click
    End Sub
    ''' <summary>
    ''' Each list item is drawn in the drop-down's own font; the same pattern repeats for the other
    ''' drop-downs.
    ''' </summary>
    Private Sub uxCompany_VisualListItemFormatting(sender As Object, args As VisualItemFormattingEventArgs) Handles uxCompany.VisualListItemFormatting
        args.VisualItem.Font = uxCompany.Font
    End Sub
    Private Sub uxUnderWriter_SelectedIndexChanged(sender As Object, e As Data.PositionChangedEventArgs) Handles uxUnderWriter.SelectedIndexChanged
    End Sub
    Private Sub uxUnderWriter_VisualListItemFormatting(sender As Object, args As VisualItemFormattingEventArgs) Handles uxUnderWriter.VisualListItemFormatting
        args.VisualItem.Font = uxUnderWriter.Font
    End Sub
    Private Sub uxOrderTypesDropDown_VisualListItemFormatting(sender As Object, args As VisualItemFormattingEventArgs) Handles uxOrderTypesDropDown.VisualListItemFormatting
        args.VisualItem.Font = uxOrderTypesDropDown.Font
    End Sub
    Private Sub uxProductType_SelectedIndexChanged(sender As Object, e As Data.PositionChangedEventArgs) Handles uxProductType.SelectedIndexChanged
    End Sub
    Private Sub uxProductType_VisualListItemFormatting(sender As Object, args As VisualItemFormattingEventArgs) Handles uxProductType.VisualListItemFormatting
        args.VisualItem.Font = uxProductType.Font
    End Sub
    Private Sub uxCounty_SelectedIndexChanged(sender As Object, e As Data.PositionChangedEventArgs) Handles uxCounty.SelectedIndexChanged
    End Sub
    Private Sub uxCounty_VisualListItemFormatting(sender As Object, args As VisualItemFormattingEventArgs) Handles uxCounty.VisualListItemFormatting
        args.VisualItem.Font = uxCounty.Font
    End Sub
    Private Sub uxVideos_Click(sender As Object, e As EventArgs) Handles uxVideos.Click
        ' Opens the tutorial page in the default browser.
        System.Diagnostics.Process.Start("http://webinar.example/tutorial.html")
    End Sub

    ''' <summary>
    ''' Each deadline checkbox enables or disables its label and picker together; Load sets the
    ''' boxes from the record, which keeps the pickers in step.
    ''' </summary>
    Private Sub uxEscrowDeadlineApplicable_ToggleStateChanged(sender As Object, args As StateChangedEventArgs) Handles uxEscrowDeadlineApplicable.ToggleStateChanged
        If (uxEscrowDeadlineApplicable.Checked) Then
            lblEscrowDeadline.Enabled = True
            uxEscrowDeadlineDate.Enabled = True
        Else
            lblEscrowDeadline.Enabled = False
            uxEscrowDeadlineDate.Enabled = False
        End If
    End Sub
    Private Sub ckSecondEscrowDeadlin_ToggleStateChanged(sender As Object, args As StateChangedEventArgs) Handles ckSecondEscrowDeadlin.ToggleStateChanged
        If (ckSecondEscrowDeadlin.Checked) Then
            lblSecondEscDeadlineDate.Enabled = True
            uxSecondEscrowDeadlineDate.Enabled = True
        Else
            lblSecondEscDeadlineDate.Enabled = False
            uxSecondEscrowDeadlineDate.Enabled = False
        End If
    End Sub
    Private Sub ckLoanCmmitDeadline_ToggleStateChanged(sender As Object, args As StateChangedEventArgs) Handles ckLoanCmmitDeadline.ToggleStateChanged
        If (ckLoanCmmitDeadline.Checked) Then
            lblLoanComitDeadlineDate.Enabled = True
            uxLoanCommitmentDate.Enabled = True
        Else
            lblLoanComitDeadlineDate.Enabled = False
            uxLoanCommitmentDate.Enabled = False
        End If
    End Sub
End Class
