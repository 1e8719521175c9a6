' Runs a WinForms dialog that places, lists and cancels Florida homestead check orders for one
' file, and posts the order fee into the file's charges. Load reads the file's master, property
' and buyer/seller records through the DAL classes, fills the rep and user lists from web API
' calls, fetches existing orders, then selects the first check type, which fires the check-type
' handler that validates the parties and enables submitting. Submit validates again, refuses a
' second order of the same check type, posts a JSON request, writes the fee to a discount item or
' a settlement charge, and refreshes the order grid. The fields entCcMaster, entbsinfo and orders
' are shared by these handlers and are only valid once Load has run.
Imports Newtonsoft.Json
Imports welteTix.ccLink
Imports Telerik.WinControls.UI
Imports Telerik.WinControls.UI.Data
Imports Telerik.WinControls.Data

Public Class FloridaHomestead
    ''' <summary>
    ''' Public fields are set by the caller before the form is shown; Load and the order calls read
    ''' clientId, ccMasterId, dataPath, fileNo, dbEngine and creds, and they are not checked for
    ''' defaults here.
    ''' </summary>
    Public clientId As Integer = 0
    Public ccMasterId As Long = 0
    Public dataPath As String = String.Empty
    Public fileNo As String = String.Empty
    Public dbEngine As DbRoutines = Nothing
    Public creds As Models.Credentials.LinkCredentials = Nothing
    Public docsInCloud As Boolean = False
    Private entCcMaster As CCMASTER = Nothing
    Private entProperty As [PROPERTY] = Nothing
    ''' <summary>
    ''' Buyer and seller rows for the file: BSFLAG "B" marks buyers and "S" sellers, and rows with
    ''' BSTYPE "C" only need BSNAME, while all others need first name, last name and first e-mail.
    ''' </summary>
    Private entbsinfo As List(Of BSINFO) = Nothing
    Private users As List(Of WFUsers)
    ''' <summary>
    ''' Starts as an empty list so the duplicate-order loop in submit has something to walk before
    ''' the first fetch; GetHomesteadOrders replaces it, and the grid is bound to that same list.
    ''' </summary>
    Private orders As List(Of tblFloridaHomesteadCheck) = New List(Of tblFloridaHomesteadCheck)

    ''' <summary>
    ''' Re-checks the order form whenever the check type changes, including the first selection made
    ''' at the end of Load. Checks run in order: address fields, then at least one rep, then the
    ''' chosen party's rows; the first failure shows a message, disables submit and exits, so later
    ''' checks and field prefills are skipped.
    ''' </summary>
    Private Sub uxCheckType_SelectedIndexChanged(sender As Object, e As PositionChangedEventArgs) Handles uxCheckType.SelectedIndexChanged
        If uxSubmitOrder.Enabled = True Then
            uxSubmitOrder.Enabled = True
        End If

        ' An empty street, city, state or zip disables submit before any party checks run;
        ' otherwise submit is enabled only when the rep list has items, and the party checks below
        ' may disable it again.
        If uxStreetTextBox.Text.Trim() = String.Empty OrElse uxCityTextBox.Text.Trim() = String.Empty OrElse uxStateTextBox.Text.Trim() = String.Empty OrElse uxZipTextBox.Text.Trim() = String.Empty Then
            MsgBox("The property address must be completed before placing the order.", vbInformation, Me.Text)
            uxSubmitOrder.Enabled = False
            Exit Sub
        Else
            uxSubmitOrder.Enabled = uxRepresentative.Items.Count > 0
        End If


        ' Any value other than "Buyer" takes the seller branch, so the question panel is enabled
        ' only for sellers.
        If uxCheckType.Text = "Buyer" Then
            ' Buyers get cleared question fields before binding; the seller branch clears only
            ' after its rows are confirmed, then prefills the sale fields from the master record.
            ClearValues()
            uxCheckTypeuser.DataSource = entbsinfo.Where(Function(i) i.BSFLAG = "B").ToList()
            pnlAddlQuestions.Enabled = False
            If uxCheckTypeuser.Rows.Count = 0 Then
                MsgBox("Buyers not found on the file. Please enter Buyer information before ordering Florida Homestead check.", vbInformation, Me.Text)
                uxSubmitOrder.Enabled = False
                Exit Sub
            Else
                For Each bs As BSINFO In entbsinfo.Where(Function(i) i.BSFLAG = "B").ToList()
                    ' ToUpper makes the "C" test case-insensitive, e.g. "c" also takes the
                    ' name-only rule.
                    If bs.BSTYPE.ToUpper() = "C" Then
                        If String.IsNullOrEmpty(bs.BSNAME) Then
                            MsgBox("Buyers should have a Name. Please verify.", vbInformation, Me.Text)
                            uxSubmitOrder.Enabled = False
                            Exit Sub
                        End If
                    Else
                        If String.IsNullOrEmpty(bs.BSFIRST) OrElse String.IsNullOrEmpty(bs.BSLASTNAME) OrElse String.IsNullOrEmpty(bs.BSEMAIL1) Then
                            MsgBox("Buyers should have First Name, Last Name and E-Mail. Please verify.", vbInformation, Me.Text)
                            uxSubmitOrder.Enabled = False
                            Exit Sub
                        End If
                    End If
                Next
            End If
        Else
            uxCheckTypeuser.DataSource = entbsinfo.Where(Function(i) i.BSFLAG = "S").ToList()
            pnlAddlQuestions.Enabled = True
            If uxCheckTypeuser.Rows.Count = 0 Then
                MsgBox("Sellers not found on the file. Please enter Seller information before ordering Florida Homestead check.", vbInformation, Me.Text)
                uxSubmitOrder.Enabled = False
                Exit Sub
            Else
                ClearValues()
                ' Sales price and closing date are copied from the master record after
                ' ClearValues, so switching to Seller always overwrites anything typed there; the
                ' closing date is left null when the master has none.
                uxSalesPrice.Text = entCcMaster.SALESPRICE
                If entCcMaster.CLOSEDATE IsNot Nothing Then
                    uxClosingDate.Text = entCcMaster.CLOSEDATE
                End If
                For Each bs As BSINFO In entbsinfo.Where(Function(i) i.BSFLAG = "S").ToList()
                    If bs.BSTYPE.ToUpper() = "C" Then
                        If String.IsNullOrEmpty(bs.BSNAME) Then
                            MsgBox("Sellers should a Name. Please verify.", vbInformation, Me.Text)
                            uxSubmitOrder.Enabled = False
                            Exit Sub
                        End If
                    Else
                        If String.IsNullOrEmpty(bs.BSFIRST) OrElse String.IsNullOrEmpty(bs.BSLASTNAME) OrElse String.IsNullOrEmpty(bs.BSEMAIL1) Then
                            MsgBox("Sellers should have First Name, Last Name and E-Mail. Please verify.", vbInformation, Me.Text)
                            uxSubmitOrder.Enabled = False
                            Exit Sub
                        End If
                    End If
                Next
            End If
        End If

    End Sub

    ''' <summary>
    ''' Prepares the form: hides panel borders, loads the file records, fills address and list
    ''' controls, fetches orders, then selects a check type so the validation handler runs last.
    ''' </summary>
    Private Sub FloridaHomestead_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Only RadPanels that are direct children of the form lose their borders; panels nested
        ' inside other containers are not visited.
        For Each obj In Me.Controls
            If TypeOf (obj) Is RadPanel Then
                DirectCast(obj, RadPanel).PanelElement.PanelBorder.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
            End If
        Next

        Me.Text = "Services Gateway - Florida Homestead Check" & " - " & Me.fileNo
        Me.Refresh()

        ' The second argument 1 passed to the property DAL selects which property record of the
        ' file is shown; when none is found the address boxes stay empty and the check-type
        ' handler will block ordering.
        entCcMaster = (New CcMasterDAL(dataPath, dbEngine)).GetRecord(fileNo)
        entProperty = (New PropertyDAL(dataPath, dbEngine)).GetRecord(fileNo, 1)

        If entProperty IsNot Nothing Then
            uxStreetTextBox.Text = entProperty.PROPSTREET
            uxCityTextBox.Text = entProperty.PROPCITY
            uxStateTextBox.Text = entProperty.PROPSTATE
            uxZipTextBox.Text = entProperty.PROPZIP
            uxParcelID.Text = entProperty.PARCELID
        End If

        ' MinValue is set as the null date so an unset picker reads back as DateTime.MinValue, the
        ' sentinel tested in submit for required dates and for leaving closingDate and
        ' purchaseDate unset.
        uxDatePurchased.NullDate = DateTime.MinValue
        uxDatePurchased.SetToNullValue()
        uxClosingDate.NullDate = DateTime.MinValue
        uxClosingDate.SetToNullValue()

        ' Must be loaded before the check-type selection at the end of Load, because that handler
        ' filters this list.
        entbsinfo = (New BsInfoDAL(dataPath, dbEngine)).GetRecord(fileNo)

        uxRepresentative.DisplayMember = "Value"
        uxRepresentative.ValueMember = "Key"
        ' The rep service returns a JSON object whose keys are read as Short and whose values are
        ' the text shown; the add/remove lookup later casts DataSource back to this dictionary
        ' type.
        uxRepresentative.DataSource = JsonConvert.DeserializeObject(Of Dictionary(Of Short, String))(APIFunctions.CallBrariZaAPI(WebMethods.GETMethod, "TelteNexApi/GetHomeSteadMarketingRepsByClientID?ClientID=" & clientId & "&emailAddress=" & Uri.EscapeDataString(creds.userName), ""))

        uxUsers.DataSource = JsonConvert.DeserializeObject(Of List(Of String))(APIFunctions.CallBrariZaAPI(WebMethods.GETMethod, "TelteNexApi/GetAllUsersByClientID?ClientID=" & clientId, ""))
        uxccemailaddress.Text = creds.userName

        ' Orders are fetched before the check type is selected so the grid and the duplicate check
        ' use current data.
        GetHomesteadOrders()

        ' This enable state is provisional: setting SelectedIndex below fires the check-type
        ' handler, which can disable submit again.
        If uxRepresentative.Items.Count = 0 Then
            uxSubmitOrder.Enabled = False
        Else
            uxSubmitOrder.Enabled = True
        End If

        uxCheckType.SelectedIndex = 0

    End Sub

    ''' <summary>
    ''' Switches the rep button label depending on whether the chosen user already appears among the
    ''' rep names.
    ''' </summary>
    Private Sub uxUsers_SelectedIndexChanged(sender As Object, e As PositionChangedEventArgs) Handles uxUsers.SelectedIndexChanged
        ' FirstOrDefault on a KeyValuePair sequence returns the default pair when nothing matches,
        ' whose Value is Nothing, so a missing name yields "Add".
        If DirectCast(uxRepresentative.DataSource, Dictionary(Of Short, String)).Where(Function(i) i.Value = uxUsers.Text).FirstOrDefault.Value Is Nothing Then
            btnAddRemoveMarkRep.Text = "Add"
        Else
            btnAddRemoveMarkRep.Text = "Remove"
        End If
    End Sub

    ''' <summary>
    ''' Resets the homestead questions to their defaults: not already homestead, no current-year
    ''' values, pay now, and empty prices and dates.
    ''' </summary>
    Private Sub ClearValues()
        uxDatePurchased.SetToNullValue()
        uxAlreadyHomesteadYes.IsChecked = False
        uxAlreadyHomesteadNo.IsChecked = True
        uxHomesteadValuesYes.IsChecked = False
        uxHomesteadValuesNo.IsChecked = False
        uxMarketValue.Text = String.Empty
        uxAssessedValue.Text = String.Empty
        uxWhoWillPayRepNow.IsChecked = True
        uxSalesPrice.Text = String.Empty
        uxClosingDate.SetToNullValue()
        uxHomesteadValuesNo.IsChecked = True
        ' The toggle handler is called directly with no event args (it reads none) so the value
        ' panel's enabled state follows the reset radio buttons even when no toggle event fired.
        uxHomesteadValuesYes_ToggleStateChanged(uxHomesteadValuesYes, Nothing)
    End Sub

    ''' <summary>
    ''' Enables the current-value panel only while Yes is checked and always empties both value
    ''' boxes, so any toggle discards typed market and assessed values.
    ''' </summary>
    Private Sub uxHomesteadValuesYes_ToggleStateChanged(sender As Object, args As StateChangedEventArgs) Handles uxHomesteadValuesYes.ToggleStateChanged
        If uxHomesteadValuesYes.IsChecked Then
            uxCurrentValuePanel.Enabled = True
        Else
            uxCurrentValuePanel.Enabled = False
        End If
        uxMarketValue.Text = String.Empty
        uxAssessedValue.Text = String.Empty
    End Sub

    ''' <summary>
    ''' The client is disposed by Using after the call; the list it returns replaces orders and
    ''' becomes the grid's data source, keeping grid rows and the duplicate check in step.
    ''' </summary>
    Private Sub GetHomesteadOrders()
        Using clos As New TelteNexClient
            orders = clos.GetTblFloridaHomesteadCheckOrdersForAFile(ccMasterId, clientId).ToList
        End Using
        uxHomesteadOrdersGridView.DataSource = orders
        HelperFunctions.ResizeGridColumns(uxHomesteadOrdersGridView)
    End Sub

    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        GetHomesteadOrders()
    End Sub

    ''' <summary>
    ''' Validates the form, blocks a second order of the same check type, posts the order, records
    ''' the fee on the file when a pay option is chosen, and finally refreshes the order list.
    ''' </summary>
    Private Sub uxSubmitOrder_Click(sender As Object, e As EventArgs) Handles uxSubmitOrder.Click
        Dim response As FloridaHomesteadCheckOrderResponse

        'Basic validation
        If uxStreetTextBox.Text.Trim() = String.Empty OrElse uxCityTextBox.Text.Trim() = String.Empty OrElse uxStateTextBox.Text.Trim() = String.Empty OrElse uxZipTextBox.Text.Trim() = String.Empty Then
            MsgBox("The property address must be completed before placing the order.", vbInformation, Me.Text)
            Exit Sub
        End If
        If String.IsNullOrEmpty(uxccemailaddress.Text.Trim()) Then
            MsgBox("CC E-Mail address must be entered before placing the order", vbInformation, Me.Text)
            uxccemailaddress.Focus()
            Exit Sub
        End If

        ' Only the seller path requires dates, sales price and, when current-year values exist,
        ' market and assessed values; the buyer path checks party rows only.
        If uxCheckType.Text = "Seller" Then
            For Each bs As BSINFO In entbsinfo.Where(Function(i) i.BSFLAG = "S").ToList()
                If bs.BSTYPE.ToUpper() = "C" Then
                    If String.IsNullOrEmpty(bs.BSNAME) Then
                        MsgBox("Sellers should have a Name. Please verify.", vbInformation, Me.Text)
                        Exit Sub
                    End If
                Else
                    If String.IsNullOrEmpty(bs.BSFIRST) OrElse String.IsNullOrEmpty(bs.BSLASTNAME) OrElse String.IsNullOrEmpty(bs.BSEMAIL1) Then
                        MsgBox("Sellers should have First Name, Last Name and E-Mail. Please verify.", vbInformation, Me.Text)
                        Exit Sub
                    End If
                End If
            Next

            ' MinValue here means the picker was never set, because of the NullDate assigned in
            ' Load.
            If uxDatePurchased.Value = DateTime.MinValue Then
                MsgBox("Please enter Date Purchased", vbInformation, Me.Text)
                uxDatePurchased.Focus()
                Exit Sub
            End If

            If uxClosingDate.Value = DateTime.MinValue Then
                MsgBox("Please enter Closing Date", vbInformation, Me.Text)
                uxClosingDate.Focus()
                Exit Sub
            End If

            If String.IsNullOrEmpty(uxSalesPrice.Text) Then
                MsgBox("Please enter Sales Price", vbInformation, Me.Text)
                uxSalesPrice.Focus()
                Exit Sub
            End If

            If uxHomesteadValuesYes.IsChecked = True Then
                If String.IsNullOrEmpty(uxMarketValue.Text) Then
                    MsgBox("Please enter Market Value", vbInformation, Me.Text)
                    uxMarketValue.Focus()
                    Exit Sub
                End If
                If String.IsNullOrEmpty(uxAssessedValue.Text) Then
                    MsgBox("Please enter Assessed Value", vbInformation, Me.Text)
                    uxAssessedValue.Focus()
                    Exit Sub
                End If
            End If
        Else
            For Each bs As BSINFO In entbsinfo.Where(Function(i) i.BSFLAG = "B").ToList()
                If bs.BSTYPE.ToUpper() = "C" Then
                    If String.IsNullOrEmpty(bs.BSNAME) Then
                        MsgBox("Buyer should have a Name. Please verify.", vbInformation, Me.Text)
                        Exit Sub
                    End If
                Else
                    If String.IsNullOrEmpty(bs.BSFIRST) OrElse String.IsNullOrEmpty(bs.BSLASTNAME) OrElse String.IsNullOrEmpty(bs.BSEMAIL1) Then
                        MsgBox("Buyers should have First Name, Last Name and E-Mail. Please verify.", vbInformation, Me.Text)
                        Exit Sub
                    End If
                End If
            Next
        End If


        ' Matches the check type text against orders from the last fetch, so one Buyer and one
        ' Seller order can exist per file, but not two of the same type.
        For Each ord As tblFloridaHomesteadCheck In orders
            If ord.CheckType = uxCheckType.Text Then
                MessageBox.Show("There is already an order placed for the " & uxCheckType.Text)
                Exit Sub
            End If
        Next

        Dim _floridaHomesteadReq = New FloridaHomesteadCheckOrderRequest()
        With _floridaHomesteadReq
            .PROPSTREET = uxStreetTextBox.Text.Trim()
            .PROPCITY = uxCityTextBox.Text.Trim()
            ' State comes from the loaded property record, while street, city and zip come from
            ' the text boxes.
            .PROPSTATE = entProperty.PROPSTATE
            .PROPZIP = uxZipTextBox.Text.Trim()
            .PARCELID = uxParcelID.Text.Trim()
            ' The rep is sent as the displayed text of the rep combo, not its key.
            .REPEmailAddress = uxRepresentative.Text
            .emailAddress = creds.userName
            .assessedValue = uxAssessedValue.Text.Trim()
            .buyerSellerBoth = uxCheckType.Text
            .CCMasterID = ccMasterId
            .ClientID = clientId
            .ccEmailAddress = uxccemailaddress.Text
            If uxClosingDate.Value <> DateTime.MinValue Then
                ' closingDate is a String, so the Date is converted implicitly and its text
                ' follows the current culture; an unset picker leaves it unassigned.
                .closingDate = uxClosingDate.Value
            End If
            .estSaleDate = uxClosingDate.Text
            If uxHomesteadValuesYes.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On Then
                .currentYearValuesExist = "Yes"
            Else
                .currentYearValuesExist = "No"
            End If
            If uxAlreadyHomesteadYes.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On Then
                .homesteadPresent = "Yes"
            Else
                .homesteadPresent = "No"
            End If

            ' Sellers always send "Yes" for listed, sale next year and under contract; buyers send
            ' empty strings.
            If uxCheckType.Text = "Buyer" Then
                .Listed = String.Empty
                .saleNextYear = String.Empty
                .underContract = String.Empty
            Else
                .Listed = "Yes"
                .saleNextYear = "Yes"
                .underContract = "Yes"
            End If
            If uxDatePurchased.Value <> DateTime.MinValue Then
                ' The format keeps only month and four-digit year, e.g. a purchase in the third
                ' month becomes "03/" followed by the year; the day is dropped.
                .purchaseDate = uxDatePurchased.Value.ToString("MM/yyyy")
            End If
            .salesPrice = uxSalesPrice.Text.Trim()
            .totalMarketValue = uxMarketValue.Text.Trim()
            ' whoPays is sent as "Pay At Closing" whatever pay radio button is checked; those
            ' buttons only affect the fee written to the file below.
            .whoPays = "Pay At Closing"
            If ckWaiveFee.Checked Then
                .waive_fee = "Yes"
            Else
                .waive_fee = "No"
            End If
            If uxSendReport.Checked Then
                .send_email = "Yes"
            Else
                .send_email = "No"
            End If
        End With

        response = Nothing
        Try
            ' Any exception from the call or from deserializing lands in the Catch below and is
            ' shown as a message; the list refresh after the Try still runs.
            response = JsonConvert.DeserializeObject(Of FloridaHomesteadCheckOrderResponse)(APIFunctions.CallBrariZaAPI(WebMethods.POSTMethod, "Client/FloridaHomesteadCheck/submitFloridaHomesteadCheckOrder", JsonConvert.SerializeObject(_floridaHomesteadReq)))
            If response.hasErrors = True Then
                MessageBox.Show(response.errorDescription)
            ElseIf uxWhoWillPayRepNow.IsChecked = True OrElse uxWhoWillPayRepAtClosing.IsChecked = True Then
                ' The fee is 125 by default and 100 when the waive-fee box is checked.
                Dim amount = New Decimal(125.0)
                If ckWaiveFee.Checked Then
                    amount = New Decimal(100.0)
                End If
                ' When USENEWHUD equals 2 the fee goes to a discount item keyed "FLHOMESTEAD" in
                ' section "H"; any other value writes a settlement charge named "Florida Homestead
                ' Check".
                If entCcMaster.USENEWHUD = 2 Then
                    Dim _discItemsService = New DiscItemsDAL(Me.dataPath, dbEngine)
                    Dim discItem As DISCITEM = _discItemsService.GetRecord(Me.fileNo, "FLHOMESTEAD")
                    If discItem IsNot Nothing Then
                        If uxCheckType.Text.ToUpper() = "BUYER" Then
                            ' An existing item keeps its total and adds this party's amount, e.g.
                            ' a buyer order at 125 followed by a seller order at 125 gives
                            ' PAIDTOTAL 250.
                            discItem.PAIDATBUY = amount
                            discItem.PAIDTOTAL += discItem.PAIDATBUY
                        Else
                            discItem.PAIDATSEL = amount
                            discItem.PAIDTOTAL += discItem.PAIDATSEL
                        End If
                        _discItemsService.UpdateRecord(discItem, fileNo)
                    Else
                        Dim row = New DISCITEM
                        row.DESCKEY = "FLHOMESTEAD"
                        row.DESCNAME = "Florida Homestead Check"
                        row.LINENO = _discItemsService.GetNextLineNo(Me.fileNo, "H")
                        If uxCheckType.Text.ToUpper() = "BUYER" Then
                            row.PAIDATBUY = amount
                            row.PAIDTOTAL = amount
                        Else
                            row.PAIDATSEL = amount
                            row.PAIDTOTAL = amount
                        End If
                        ' Pay-now sets the payee to the master's settlement agent; pay-at-closing
                        ' names the check itself.
                        If uxWhoWillPayRepNow.IsChecked Then
                            row.PAYEENAME = entCcMaster.SETLAGENT
                        Else
                            row.PAYEENAME = "Florida Homestead Check"
                        End If
                        row.SECTION = "H"
                        _discItemsService.AddRecord(row, Me.fileNo)
                    End If
                Else
                    Dim _setlChrgsService = New SetlChrgsDAL(Me.dataPath, dbEngine)
                    Dim setlChrg As SETLCHRG = _setlChrgsService.GetRecord(Me.fileNo, "Florida Homestead Check")
                    If setlChrg IsNot Nothing Then
                        If uxCheckType.Text.ToUpper() = "BUYER" Then
                            setlChrg.SITMBUYER = amount
                            ' Same accumulation as the discount item: the seller amount is added
                            ' to SITMTOTAL on top of any earlier buyer amount.
                            setlChrg.SITMTOTAL += setlChrg.SITMBUYER
                        Else
                            setlChrg.SITMSELLER = amount
                            setlChrg.SITMTOTAL += setlChrg.SITMSELLER
                        End If
                        _setlChrgsService.UpdateRecord(setlChrg, Me.fileNo)
                    Else
                        Dim row = New SETLCHRG
                        row.SITMDESC = "Florida Homestead Check"
                        ' The next line number comes from the DAL, which is given the file and
                        ' 1300.
                        row.SITMNO = _setlChrgsService.GetNextAvailableLineNo(Me.fileNo, 1300)
                        If uxCheckType.Text.ToUpper() = "BUYER" Then
                            row.SITMBUYER = amount
                            row.SITMTOTAL = amount
                        Else
                            row.SITMSELLER = amount
                            row.SITMTOTAL = amount
                        End If
                        If uxWhoWillPayRepNow.IsChecked Then
                            row.SITMNAME = entCcMaster.SETLAGENT
                        Else
                            row.SITMNAME = "Florida Homestead Check"
                        End If
                        _setlChrgsService.AddRecord(row, Me.fileNo)
                    End If
                End If
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

        GetHomesteadOrders()
    End Sub

    ''' <summary>
    ''' Calls the marketing-rep endpoint for the selected user and, when it returns true, reloads
    ''' the rep list and re-evaluates whether submit is allowed.
    ''' </summary>
    Private Sub btnAddRemoveMarkRep_Click(sender As Object, e As EventArgs) Handles btnAddRemoveMarkRep.Click
        ' The same Add endpoint is called whether the button reads Add or Remove; only the message
        ' chosen below depends on the label. The reply text is converted with CBool.
        If CBool(APIFunctions.CallBrariZaAPI(WebMethods.GETMethod, $"TelteNexApi/AddHomeSteadMarketingRepsByClientID?ClientID={clientId}&MarketingRep={uxUsers.Text}&emailAddress={Uri.EscapeDataString(creds.userName)}", "")) Then
            ' DataSource is cleared before the members are reset so the combo rebinds fully to the
            ' new dictionary.
            uxRepresentative.DataSource = Nothing
            uxRepresentative.DisplayMember = "Value"
            uxRepresentative.ValueMember = "Key"
            uxRepresentative.DataSource = JsonConvert.DeserializeObject(Of Dictionary(Of Short, String))(APIFunctions.CallBrariZaAPI(WebMethods.GETMethod, "TelteNexApi/GetHomeSteadMarketingRepsByClientID?ClientID=" & clientId & "&emailAddress=" & Uri.EscapeDataString(creds.userName), ""))

            If btnAddRemoveMarkRep.Text = "Remove" Then
                MsgBox("Marketing Rep removed", vbInformation, Me.Text)
            Else
                MsgBox("Marketing Rep added", vbInformation, Me.Text)
            End If

            If uxRepresentative.Items.Count = 0 Then
                uxSubmitOrder.Enabled = False
            Else
                uxSubmitOrder.Enabled = True
            End If
        End If

    End Sub

    Private Sub uxHomesteadOrdersGridView_Click(sender As Object, e As EventArgs) Handles uxHomesteadOrdersGridView.Click
    End Sub

    ''' <summary>
    ''' Handles the grid's command cell by asking for a cancel reason and sending a cancel request
    ''' for that row's order, then refreshes the list.
    ''' </summary>
    Private Sub uxHomesteadOrdersGridView_CommandCellClick(sender As Object, e As GridViewCellEventArgs) Handles uxHomesteadOrdersGridView.CommandCellClick
        Using rej = New RejectForm()
            rej.isCancelOrder = True
            rej.ShowDialog()


            ' A dismissed dialog skips the request, but the list is still refreshed after the
            ' Using block.
            If rej.cancel = False Then

                Dim rejReason As String = rej.reason.Trim()
                ' A blank reason is sent as "N/A" so the reason parameter always carries text.
                If rejReason = String.Empty Then
                    rejReason = "N/A"
                End If

                Using New WaitCursor
                    Try
                        ' The row is bound to an item of orders, so DataBoundItem casts to the
                        ' order type and supplies OrderID and CCMasterID.
                        Dim item As tblFloridaHomesteadCheck = CType(e.Row.DataBoundItem, tblFloridaHomesteadCheck)
                        Dim request As Net.WebRequest = Net.WebRequest.Create(APIFunctions.MakeRequestPath("client/FloridaHomesteadCheck/cancelFloridaHomesteadCheckOrder?repEmailAddress=" & Uri.EscapeDataString(creds.userName) & "&telteNexID=" & item.OrderID & "&reason=" & Uri.EscapeDataString(rejReason) & "&CCMasterID=" & item.CCMasterID & "&ClientID=" & clientId))
                        request.Method = "GET"
                        ' The cancel request uses a 60-second timeout; failures, including
                        ' non-success HTTP status, are shown as a message.
                        request.Timeout = 60000
                        request.ContentType = "application/json"
                        Using response As IO.StreamReader = New IO.StreamReader(request.GetResponse.GetResponseStream)
                            ' The reply body is only written to the console; success is not
                            ' checked from its content.
                            Console.WriteLine(response.ReadToEnd())
                        End Using
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try
                End Using
            End If
        End Using
        GetHomesteadOrders()

    End Sub


    Private Sub uxWhoWillPayRepAtClosing_ToggleStateChanged(sender As Object, args As StateChangedEventArgs) Handles uxWhoWillPayRepAtClosing.ToggleStateChanged

    End Sub

    ''' <summary>
    ''' Data contract with snake_case string members; with DataContract present, Newtonsoft
    ''' serializes only DataMember-marked properties, using the property names as JSON keys.
    ''' </summary>
    <Runtime.Serialization.DataContract()>
    Private Class CcHomesteadCheck

        <Runtime.Serialization.DataMember()>
        Public Property rep_email As String

        <Runtime.Serialization.DataMember()>
        Public Property rep_name_first As String

        <Runtime.Serialization.DataMember()>
        Public Property rep_name_last As String

        <Runtime.Serialization.DataMember()>
        Public Property cc_email As String

        <Runtime.Serialization.DataMember()>
        Public Property owned_property As String

        <Runtime.Serialization.DataMember()>
        Public Property buying_property As String

        <Runtime.Serialization.DataMember()>
        Public Property address_street1 As String

        <Runtime.Serialization.DataMember()>
        Public Property address_street2 As String

        <Runtime.Serialization.DataMember()>
        Public Property address_city As String

        <Runtime.Serialization.DataMember()>
        Public Property address_state As String

        <Runtime.Serialization.DataMember()>
        Public Property address_zip As String

        <Runtime.Serialization.DataMember()>
        Public Property parcel_id As String

        <Runtime.Serialization.DataMember()>
        Public Property purchase_date As String

        <Runtime.Serialization.DataMember()>
        Public Property name_first As String

        <Runtime.Serialization.DataMember()>
        Public Property name_last As String

        <Runtime.Serialization.DataMember()>
        Public Property email As String

        <Runtime.Serialization.DataMember()>
        Public Property co_owner As String

        <Runtime.Serialization.DataMember()>
        Public Property co1_name_first As String

        <Runtime.Serialization.DataMember()>
        Public Property co1_name_last As String

        <Runtime.Serialization.DataMember()>
        Public Property co_owner2 As String

        <Runtime.Serialization.DataMember()>
        Public Property co2_name_first As String

        <Runtime.Serialization.DataMember()>
        Public Property co2_name_last As String

        <Runtime.Serialization.DataMember()>
        Public Property homestead_present As String

        <Runtime.Serialization.DataMember()>
        Public Property c_values_exist As String

        <Runtime.Serialization.DataMember()>
        Public Property c_market_value As String

        <Runtime.Serialization.DataMember()>
        Public Property c_assessed_value As String

        <Runtime.Serialization.DataMember()>
        Public Property est_mvalue As String

        <Runtime.Serialization.DataMember()>
        Public Property sale_next_yr As String

        <Runtime.Serialization.DataMember()>
        Public Property listed As String

        <Runtime.Serialization.DataMember()>
        Public Property under_contract As String

        <Runtime.Serialization.DataMember()>
        Public Property sales_price As String

        <Runtime.Serialization.DataMember()>
        Public Property closing_date As String

        <Runtime.Serialization.DataMember()>
        Public Property listing_price As String

        <Runtime.Serialization.DataMember()>
        Public Property est_sale_date As String

        <Runtime.Serialization.DataMember()>
        Public Property who_pays As String

        <Runtime.Serialization.DataMember()>
        Public Property invoice_at As String

        <Runtime.Serialization.DataMember()>
        Public Property teltenex_id As String

    End Class

    ''' <summary>
    ''' Wraps a single CcHomesteadCheck under the JSON key cc_homestead_check.
    ''' </summary>
    <Runtime.Serialization.DataContract()>
    Private Class FloridaHomesteadCheckRootObject

        <Runtime.Serialization.DataMember()>
        Public Property cc_homestead_check As CcHomesteadCheck

    End Class

    ''' <summary>
    ''' Request body posted by submit through JsonConvert; properties the submit handler never
    ''' assigns, such as the co-owner and client name fields, serialize as null under Newtonsoft's
    ''' default settings.
    ''' </summary>
    <Runtime.Serialization.DataContract()>
    Private Class FloridaHomesteadCheckOrderRequest

        <Runtime.Serialization.DataMember()>
        Public Property emailAddress As String

        <Runtime.Serialization.DataMember()>
        Public Property CCMasterID As Long

        <Runtime.Serialization.DataMember()>
        Public Property ClientID As Integer

        <Runtime.Serialization.DataMember()>
        Public Property REPEmailAddress As String

        <Runtime.Serialization.DataMember()>
        Public Property REPFirstName As String

        <Runtime.Serialization.DataMember()>
        Public Property REPLastName As String

        <Runtime.Serialization.DataMember()>
        Public Property ccEmailAddress As String

        <Runtime.Serialization.DataMember()>
        Public Property ClientEmailAddress As String

        <Runtime.Serialization.DataMember()>
        Public Property ClientFirstName As String

        <Runtime.Serialization.DataMember()>
        Public Property ClientLastName As String

        <Runtime.Serialization.DataMember()>
        Public Property ownedProperty As String

        <Runtime.Serialization.DataMember()>
        Public Property buyingProperty As String

        <Runtime.Serialization.DataMember()>
        Public Property CoOwner1 As String

        <Runtime.Serialization.DataMember()>
        Public Property CoOwner1FirstName As String

        <Runtime.Serialization.DataMember()>
        Public Property CoOwner1LastName As String

        <Runtime.Serialization.DataMember()>
        Public Property CoOwner2 As String

        <Runtime.Serialization.DataMember()>
        Public Property CoOwner2FirstName As String

        <Runtime.Serialization.DataMember()>
        Public Property CoOwner2LastName As String

        <Runtime.Serialization.DataMember()>
        Public Property purchaseDate As String

        <Runtime.Serialization.DataMember()>
        Public Property homesteadPresent As String

        <Runtime.Serialization.DataMember()>
        Public Property underContract As String

        <Runtime.Serialization.DataMember()>
        Public Property Listed As String

        <Runtime.Serialization.DataMember()>
        Public Property closingDate As String

        <Runtime.Serialization.DataMember()>
        Public Property listingPrice As String

        <Runtime.Serialization.DataMember()>
        Public Property salesPrice As String

        <Runtime.Serialization.DataMember()>
        Public Property whoPays As String

        <Runtime.Serialization.DataMember()>
        Public Property invoiceAt As String

        <Runtime.Serialization.DataMember()>
        Public Property estSaleDate As String

        <Runtime.Serialization.DataMember()>
        Public Property totalMarketValue As String

        <Runtime.Serialization.DataMember()>
        Public Property assessedValue As String

        <Runtime.Serialization.DataMember()>
        Public Property estMarketValue As String

        <Runtime.Serialization.DataMember()>
        Public Property saleNextYear As String

        <Runtime.Serialization.DataMember()>
        Public Property currentYearValuesExist As String

        <Runtime.Serialization.DataMember()>
        Public Property PROPCITY As String

        <Runtime.Serialization.DataMember()>
        Public Property PROPSTATE As String

        <Runtime.Serialization.DataMember()>
        Public Property PROPSTREET As String

        <Runtime.Serialization.DataMember()>
        Public Property PROPZIP As String

        <Runtime.Serialization.DataMember()>
        Public Property PARCELID As String

        <Runtime.Serialization.DataMember()>
        Public Property buyerSellerBoth As String

        <Runtime.Serialization.DataMember()>
        Public Property waive_fee As String

        <Runtime.Serialization.DataMember()>
        Public Property send_email As String

    End Class
    ''' <summary>
    ''' Reply to the order post; submit checks hasErrors first and shows errorDescription when it is
    ''' set.
    ''' </summary>
    <Runtime.Serialization.DataContract()>
    Public Class FloridaHomesteadCheckOrderResponse
        <Runtime.Serialization.DataMember()>
        Public Property hasErrors As Boolean
        <Runtime.Serialization.DataMember()>
        Public Property errorDescription As String
        <Runtime.Serialization.DataMember()>
        Public Property orderID As String
    End Class
End Class
