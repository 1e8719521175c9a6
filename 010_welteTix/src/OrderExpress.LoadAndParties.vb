' Fills the order-acceptance form from the order response in myResponse when the form loads, then
' keeps the buyer and seller detail boxes in step with the name chosen in each list. Load writes
' order, loan, property, party, commission, critical-item, document and fee data into controls,
' and gathers free-text lines in a local list that ends up in the notes box. Each buyer and seller
' list entry is paired by position with an entry in buyerPartyTypes or sellerPartyTypes, and the
' two SelectedIndexChanged handlers read those to find the party record to show. Load must
' therefore fill both lists before it sets SelectedIndex. The remaining handlers fill the file
' number, enable Accept only when a file number is present, and send a rejection to the order
' service before closing.
Imports welteTix.HelperFunctions
Imports welteTix.SimpleDataSource
Imports Telerik.WinControls
Imports Telerik.WinControls.Data
Imports Telerik.WinControls.UI
Imports Telerik.WinControls.UI.Data
Imports Telerik.WinControls.Enumerations
Imports TitlePlant

Partial Public Class OrderExpress
    Inherits Telerik.WinControls.UI.RadForm

    ''' <summary>
    ''' Read only by Load, where True adds a suffix to the window title, so it must be set before
    ''' the form loads to have any effect.
    ''' </summary>
    Public bZoccamOrder As Boolean
    ''' <summary>
    ''' Runs parallel to uxBuyers.Items: entry i holds "Borrower" or "CoBorrower" for list item i.
    ''' Load always adds to both together, so the counts match, and the bounds check in
    ''' uxBuyers_SelectedIndexChanged depends on that.
    ''' </summary>
    Private buyerPartyTypes As New List(Of String)
    ''' <summary>
    ''' Parallel to uxSellers.Items in the same way, holding "Seller" or "CoSeller" for each list
    ''' position.
    ''' </summary>
    Private sellerPartyTypes As New List(Of String)

    ''' <summary>
    ''' myResponse must not be Nothing when Load runs, because highPriority is read before the Try
    ''' block and any exception there leaves Load unhandled.
    ''' </summary>
    Private Sub OrderExpress_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Lines are added in this order: property owner, broker commissions in party order, total
        ' commission, seller's closing costs, and finally myResponse.notes. They are joined near
        ' the end of Load.
        Dim notes As New List(Of String)

        Me.Text = "Services Gateway - Order Express Accept Order"
        If bZoccamOrder Then
            Text = Text & " - Zoccam Order"
        End If

        'if High Priority Order, make label visible
        If myResponse.highPriority = True Then
            uxHighPriorityLabel.Visible = True
        End If

        ' The WaitCursor lives for the whole fill and is disposed when the Using block ends,
        ' including after the early Return in the Catch.
        Using Wait = New WaitCursor
            ' Any exception in this block, for example CDec on a non-numeric amount or CInt
            ' overflow on a fee, ends Load with an error message. Every control after the failing step stays
            ' empty or at its designer state.
            Try
                ' Only these two client IDs make the searcher label and drop-down visible. For
                ' every other client their visibility is left unchanged.
                If uwClientId = 710 OrElse uwClientId = 591 Then
                    uxSearcherLabel.Visible = True
                    uxSearcherDropDown.Visible = True
                End If
                ' If no user is found for email, the ordered-by box is left untouched and the rest
                ' of the form still fills.
                Dim currentUser As AspNetUser = HelperFunctions.GetUserInfo(email)
                If currentUser IsNot Nothing Then

                    ' Builds a block of up to four lines: name, address, phone, user name. Empty
                    ' address, phone or user name lines are skipped, and the last line has no
                    ' trailing CRLF. The name line is always written, so a user with both name
                    ' parts empty shows a single space.
                    uxOrderedBy.Text = currentUser.FirsName & " " & currentUser.LastName & vbCrLf
                    Dim addy As String = String.Empty
                    ' The second street line is passed as empty, and an empty result means no
                    ' address line is added.
                    addy = MakeAddress(currentUser.StreetAddress, String.Empty, currentUser.City, currentUser.State, currentUser.PostalCode)
                    If addy <> String.Empty Then
                        uxOrderedBy.Text += addy & vbCrLf
                    End If
                    If currentUser.PhoneNumber <> String.Empty Then
                        uxOrderedBy.Text += currentUser.PhoneNumber & vbCrLf
                    End If
                    If currentUser.UserName <> String.Empty Then
                        uxOrderedBy.Text += currentUser.UserName
                    End If
                End If
                If myResponse.orderTypeDescription <> String.Empty Then
                    uxOrderType.Text = myResponse.orderTypeDescription
                End If
                If myResponse.additionalInfo IsNot Nothing Then

                    ' CDec parses using the current culture. The format keeps two decimals and
                    ' suppresses leading zeros, so "250000" shows as "$250,000.00" and "0.5" as
                    ' "$.50".
                    If myResponse.additionalInfo.loanamount <> String.Empty Then
                        uxLoanAmount.Text = String.Format("{0:$###,###,###.00}", CDec(myResponse.additionalInfo.loanamount))
                    End If
                    If myResponse.additionalInfo.closingDate IsNot Nothing Then
                        ' closingDate is nullable. CStr renders its value in the current culture's
                        ' date format.
                        uxClosingDate.Text = CStr(myResponse.additionalInfo.closingDate.Value)
                    End If
                    ' A loanType not listed here leaves the box unchanged.
                    Select Case myResponse.additionalInfo.loanType
                        Case loanType.Cash
                            uxLoanType.Text = "Cash"
                        Case loanType.Conventional
                            uxLoanType.Text = "Conventional"
                        Case loanType.FHA
                            uxLoanType.Text = "FHA"
                        Case loanType.RHS
                            uxLoanType.Text = "RHS"
                        Case loanType.VA
                            uxLoanType.Text = "VA"
                        Case loanType.Other
                            uxLoanType.Text = "Other"
                        Case loanType.LocalAgency
                            uxLoanType.Text = "Local Agency"
                        Case loanType.PublicAndIndianHousing
                            uxLoanType.Text = "Public and Indian Housing"
                        Case loanType.StateAgency
                            uxLoanType.Text = "State Agency"
                        Case loanType.USDARuralDevelopment
                            uxLoanType.Text = "USDA Rural Development"
                    End Select
                    uxLoanNumber.Text = myResponse.additionalInfo.loannumber

                    If myResponse.additionalInfo.salesPrice <> String.Empty Then
                        uxSalesPrice.Text = String.Format("{0:$###,###,###.00}", CDec(myResponse.additionalInfo.salesPrice))
                    End If
                    uxAgentFileNo.Text = myResponse.additionalInfo.UserFileNo
                    ' The toggle is only ever switched on. False leaves it in its designer state.
                    If myResponse.additionalInfo.isRefinance = True Then
                        uxRefinance.ToggleState = ToggleState.On
                    End If
                    If myResponse.additionalInfo.propertyOwnerName <> String.Empty Then
                        notes.Add("Property Owner: " & myResponse.additionalInfo.propertyOwnerName)
                    End If
                End If
                If myResponse.propertyAddress IsNot Nothing Then
                    uxPropertyStreet.Text = myResponse.propertyAddress.street
                    uxPropertyCity.Text = myResponse.propertyAddress.city
                    uxPropertyState.Text = myResponse.propertyAddress.state
                    uxPropertyZip.Text = myResponse.propertyAddress.zipcode
                    uxShortLegal.Text = myResponse.propertyAddress.shortLegalDescription
                    uxParcelID.Text = myResponse.propertyAddress.parcelid
                End If
                ' Only the first Lender fills the lender boxes. With three lenders the count goes
                ' 1, 2, 3, and the second and third are skipped by Continue For.
                Dim lenderCount As Integer = 0
                If myResponse.parties IsNot Nothing Then
                    For Each party In myResponse.parties
                        ' Parties with no party type, or with a type not listed below, are
                        ' ignored.
                        If party.partytype IsNot Nothing Then

                            Select Case party.partytype
                                Case "Borrower"
                                    ' Buyers are added in party order and unnamed ones are
                                    ' skipped. The party type of each added buyer is recorded
                                    ' by list position for use on selection.
                                    If party.name <> String.Empty Then
                                        buyerPartyTypes.Add("Borrower")
                                        uxBuyers.Items.Add(party.name)
                                    End If
                                Case "CoBorrower"
                                    If party.name <> String.Empty Then
                                        buyerPartyTypes.Add("CoBorrower")
                                        uxBuyers.Items.Add(party.name)
                                    End If
                                Case "Seller"
                                    If party.name <> String.Empty Then
                                        sellerPartyTypes.Add("Seller")
                                        uxSellers.Items.Add(party.name)
                                    End If
                                Case "CoSeller"
                                    If party.name <> String.Empty Then
                                        sellerPartyTypes.Add("CoSeller")
                                        uxSellers.Items.Add(party.name)
                                    End If
                                Case "Lender"
                                    lenderCount += 1
                                    If lenderCount > 1 Then Continue For
                                    uxLenderName.Text = party.name
                                    uxLenderContact.Text = party.contact
                                ' A later ListingBroker or SellingBroker overwrites the name and
                                ' contact boxes, but each one with a non-zero percentage still
                                ' adds its own commission note.
                                Case "ListingBroker"
                                    uxListingBroker.Text = party.name
                                    uxListingAgent.Text = party.contact
                                    If party.agentPercentage <> 0 Then
                                        notes.Add("Listing Broker Commission: " & CStr(party.agentPercentage))
                                    End If
                                Case "SellingBroker"
                                    uxSellingBroker.Text = party.name
                                    uxSellingAgent.Text = party.contact
                                    If party.agentPercentage <> 0 Then
                                        notes.Add("Selling Broker Commission: " & CStr(party.agentPercentage))
                                    End If
                            End Select
                        End If
                    Next
                End If

                If myResponse.totalCommissionAmount <> 0 Then
                    notes.Add("Total Commission Amount: " & CStr(myResponse.totalCommissionAmount))
                End If
                ' The closing cost amount is labelled as dollars when ClosingCostType is True and
                ' as a percent otherwise. Nothing is added unless paidClosingCost is True.
                If myResponse.paidClosingCost = True Then
                    If myResponse.ClosingCostType = True Then
                        notes.Add("Seller's Closing Costs($): " & CStr(myResponse.closingCostAmount))
                    Else
                        notes.Add("Seller's Closing Costs(%): " & CStr(myResponse.closingCostAmount))
                    End If
                End If

                ' Each recognised nameType adds one row to criticalItems, keeping its display
                ' label, name and notes in list order. Unrecognised types are skipped.
                If myResponse.criticalItemsList IsNot Nothing Then
                    For Each item In myResponse.criticalItemsList
                        Select Case item.nameType
                            Case criticalNameType.AssumptionPackageRequest
                                Dim critical As New CriticalItemsClass
                                critical.Type = "Assumption Package"
                                critical.Name = item.name
                                critical.Notes = item.notes
                                criticalItems.Add(critical)
                            Case criticalNameType.FloodInsurance
                                Dim critical As New CriticalItemsClass
                                critical.Type = "Flood Insurance"
                                critical.Name = item.name
                                critical.Notes = item.notes
                                criticalItems.Add(critical)
                            Case criticalNameType.HazardInsuranceRequest
                                Dim critical As New CriticalItemsClass
                                critical.Type = "Hazard Insurance"
                                critical.Name = item.name
                                critical.Notes = item.notes
                                criticalItems.Add(critical)
                            Case criticalNameType.HOALetter
                                Dim critical As New CriticalItemsClass
                                critical.Type = "HOA Letter"
                                critical.Name = item.name
                                critical.Notes = item.notes
                                criticalItems.Add(critical)
                            Case criticalNameType.Payoff1
                                Dim critical As New CriticalItemsClass
                                critical.Type = "Payoff 1"
                                critical.Name = item.name
                                critical.Notes = item.notes
                                criticalItems.Add(critical)
                            Case criticalNameType.Payoff2
                                Dim critical As New CriticalItemsClass
                                critical.Type = "Payoff 2"
                                critical.Name = item.name
                                critical.Notes = item.notes
                                criticalItems.Add(critical)
                            Case criticalNameType.PestInspectionRequest
                                Dim critical As New CriticalItemsClass
                                critical.Type = "Pest Inspection"
                                critical.Name = item.name
                                critical.Notes = item.notes
                                criticalItems.Add(critical)
                            Case criticalNameType.SearchRequest
                                Dim critical As New CriticalItemsClass
                                critical.Type = "Search Request"
                                critical.Name = item.name
                                critical.Notes = item.notes
                                criticalItems.Add(critical)
                            Case criticalNameType.SurveyRequest
                                Dim critical As New CriticalItemsClass
                                critical.Type = "Survey Request"
                                critical.Name = item.name
                                critical.Notes = item.notes
                                criticalItems.Add(critical)
                            Case criticalNameType.HomeWarranty
                                Dim critical As New CriticalItemsClass
                                critical.Type = "Home Warranty"
                                critical.Name = item.name
                                critical.Notes = item.notes
                                criticalItems.Add(critical)
                        End Select
                    Next
                End If

                ' The grid is bound after criticalItems is complete. Row 0 is made current only
                ' when rows exist, because ChildRows(0) on an empty grid would throw.
                uxRequiredItems.DataSource = criticalItems
                If criticalItems.Count > 0 Then uxRequiredItems.ChildRows(0).IsCurrent = True
                HelperFunctions.ResizeGridColumns(uxRequiredItems)

                ' Selecting index 0 raises SelectedIndexChanged, which fills the detail boxes for
                ' the first listed buyer. The same happens for the sellers on the next line.
                If uxBuyers.Items.Count > 0 Then uxBuyers.SelectedIndex = 0
                If uxSellers.Items.Count > 0 Then uxSellers.SelectedIndex = 0
                ' The response's own notes always come last. Each entry is then appended to
                ' uxNotes with CRLF only between entries, so "A", "B", "C" become "A", CRLF, "B",
                ' CRLF, "C". Any text already in the box stays in front.
                If myResponse.notes <> String.Empty Then notes.Add(myResponse.notes)
                For i As Integer = 0 To notes.Count - 1
                    uxNotes.Text += notes(i)
                    If i <> notes.Count - 1 Then uxNotes.Text += vbCrLf
                Next
                ' The grid is bound even when documents is Nothing. Only the current-row step is
                ' guarded.
                uxDocumentGrid.DataSource = myResponse.documents
                If myResponse.documents IsNot Nothing AndAlso myResponse.documents.Count > 0 Then
                    uxDocumentGrid.ChildRows(0).IsCurrent = True
                End If
                HelperFunctions.ResizeGridColumns(uxDocumentGrid)

                'show the fees in the fees popup
                If myResponse.Fees IsNot Nothing Then
                    uxViewFees.Visible = True
                    Dim fees As New List(Of ClosingFee)
                    For Each fci As Fee In myResponse.Fees
                        ' Each line in fci.Fees becomes one ClosingFee carrying the parent's Name
                        ' and the line's description, buyer and seller amounts and percents, the
                        ' columns of the fees grid.
                        fees.AddRange(fci.Fees.Select(Function(fee1 As Fee1) New ClosingFee With {.Name = fci.Name, .Description = fee1.Description, .BuyerAmount = fee1.BuyerAmount, .SellerAmount = fee1.SellerAmount, .BuyerPercent = fee1.BuyerPercent, .SellerPercent = fee1.SellerPercent}).ToList)
                    Next

                    ' Rows are grouped by the parent Name, ascending, with groups expanded. For
                    ' parents "Title" with two lines and "Recording" with one, there are three
                    ' rows in two groups, with Recording first. Clearing the descriptors first
                    ' stops a second grouping from stacking on an earlier one.
                    uxFeesGrid.DataSource = fees
                    uxFeesGrid.GroupDescriptors.Clear()
                    Dim groupDesc As New GroupDescriptor
                    groupDesc.GroupNames.Add("Name", System.ComponentModel.ListSortDirection.Ascending)
                    uxFeesGrid.GroupDescriptors.Add(groupDesc)
                    uxFeesGrid.AutoExpandGroups = True
                Else
                    ' Without a Fees collection the fees popup button is hidden.
                    uxViewFees.Visible = False
                End If

                'set lbl visible for existing property, if necessary
                If myResponse.existingProperty = True Then
                    lblExistingProperty.Visible = True
                Else
                    lblExistingProperty.Visible = False
                End If

                'use multiple property count to make label visible if propertycount is > 1
                If TitleRequestPropertyCount > 1 Then
                    lblMultipleProperties.Text = "Multiple Properties: " & CStr(TitleRequestPropertyCount)

                    lblMultipleProperties.Visible = True

                End If

            Catch ex As Exception
                ' Controls filled before the failure keep their values, and the form stays open.
                RadMessageBox.Show(ex.Message)
                Return
            End Try

        End Using

    End Sub


    ''' <summary>
    ''' Also raised during Load when SelectedIndex is set to 0. The bounds check covers position -1
    ''' when the selection is cleared, and any position with no recorded type. myResponse.parties is
    ''' not Nothing here, because buyerPartyTypes only gains entries while Load loops over it.
    ''' </summary>
    Private Sub uxBuyers_SelectedIndexChanged(sender As Object, e As PositionChangedEventArgs) Handles uxBuyers.SelectedIndexChanged
        If e.Position < 0 OrElse e.Position >= buyerPartyTypes.Count Then Return
        Select Case buyerPartyTypes(e.Position)
            ' The party type recorded for the list position picks the record. If several parties
            ' share the type, the last one in the loop wins.
            Case "Borrower"
                For Each party In myResponse.parties
                    Select Case party.partytype
                        Case "Borrower"
                            uxBuyerFirst.Text = party.firstname
                            uxBuyerMiddle.Text = party.middlename
                            uxBuyerLast.Text = party.lastname
                            uxBuyerFullName.Text = party.name
                            ' When the matched party has no Address, the street, city, state and
                            ' zip boxes keep whatever they showed before.
                            If party.Address IsNot Nothing Then

                                uxBuyerStreet.Text = party.Address.street
                                uxBuyerCity.Text = party.Address.city
                                uxBuyerState.Text = party.Address.state
                                uxBuyerZip.Text = party.Address.zipcode
                            End If
                            ' VB string comparison treats Nothing as empty, so a missing home
                            ' phone also falls back to the cell phone.
                            If party.homephone <> String.Empty Then
                                uxBuyerPhone.Text = party.homephone
                            Else
                                uxBuyerPhone.Text = party.cellphone

                            End If
                            uxBuyerEmail.Text = party.email
                            uxBuyerSsn.Text = party.SSN
                    End Select
                Next
            Case "CoBorrower"
                For Each party In myResponse.parties
                    Select Case party.partytype
                        Case "CoBorrower"
                            uxBuyerFirst.Text = party.firstname
                            uxBuyerMiddle.Text = party.middlename
                            uxBuyerLast.Text = party.lastname
                            uxBuyerFullName.Text = party.name
                            If party.Address IsNot Nothing Then

                                uxBuyerStreet.Text = party.Address.street
                                uxBuyerCity.Text = party.Address.city
                                uxBuyerState.Text = party.Address.state
                                uxBuyerZip.Text = party.Address.zipcode
                            End If
                            ' Same fallback as for the borrower: the cell phone is shown when the
                            ' home phone is Nothing or empty.
                            If party.homephone <> String.Empty Then
                                uxBuyerPhone.Text = party.homephone
                            Else
                                uxBuyerPhone.Text = party.cellphone

                            End If
                            uxBuyerEmail.Text = party.email
                            uxBuyerSsn.Text = party.SSN
                    End Select
                Next
        End Select
    End Sub

    Private Sub uxSellers_SelectedIndexChanged(sender As Object, e As PositionChangedEventArgs) Handles uxSellers.SelectedIndexChanged
        ' Same bounds check as the buyer handler. This one also runs during Load when the first
        ' seller is selected.
        If e.Position < 0 OrElse e.Position >= sellerPartyTypes.Count Then Return
        Select Case sellerPartyTypes(e.Position)
            ' Same mapping as the buyer list: the party type recorded for the list position picks
            ' the record, and the last matching party overwrites earlier ones.
            Case "Seller"
                For Each party In myResponse.parties
                    Select Case party.partytype
                        Case "Seller"
                            uxSellerFirst.Text = party.firstname
                            uxSellerMiddle.Text = party.middlename
                            uxSellerLast.Text = party.lastname
                            uxSellerFullName.Text = party.name
                            ' As with buyers, a party without an Address leaves the previous
                            ' address in the seller boxes.
                            If party.Address IsNot Nothing Then

                                uxSellerStreet.Text = party.Address.street
                                uxSellerCity.Text = party.Address.city
                                uxSellerState.Text = party.Address.state
                                uxSellerZip.Text = party.Address.zipcode
                            End If
                            If party.homephone <> String.Empty Then
                                uxSellerPhone.Text = party.homephone
                            Else
                                uxSellerPhone.Text = party.cellphone

                            End If
                            uxSellerEmail.Text = party.email
                            uxSellerSsn.Text = party.SSN
                    End Select
                Next
            Case "CoSeller"
                For Each party In myResponse.parties
                    Select Case party.partytype
                        Case "CoSeller"
                            uxSellerFirst.Text = party.firstname
                            uxSellerMiddle.Text = party.middlename
                            uxSellerLast.Text = party.lastname
                            uxSellerFullName.Text = party.name
                            If party.Address IsNot Nothing Then

                                uxSellerStreet.Text = party.Address.street
                                uxSellerCity.Text = party.Address.city
                                uxSellerState.Text = party.Address.state
                                uxSellerZip.Text = party.Address.zipcode
                            End If
                            If party.homephone <> String.Empty Then
                                uxSellerPhone.Text = party.homephone
                            Else
                                uxSellerPhone.Text = party.cellphone

                            End If
                            uxSellerEmail.Text = party.email
                            uxSellerSsn.Text = party.SSN
                    End Select
                Next
        End Select
    End Sub


    ''' <summary>
    ''' Writing the box raises TextChanged, which updates the Accept button's state.
    ''' </summary>
    Private Sub uxNextFileNumber_Click(sender As Object, e As EventArgs) Handles uxNextFileNumber.Click
        uxFileNumber.Text = GetNextFileNumber()
    End Sub

    ''' <summary>
    ''' Accept stays greyed out until a file number is typed; a number already on file is offered
    ''' for merging when Accept is clicked.
    ''' </summary>
    Private Sub uxFileNumber_TextChanged(sender As Object, e As EventArgs) Handles uxFileNumber.TextChanged
        ' Trim makes a file number of only spaces count as empty, so Accept stays disabled and
        ' grey. Any other text enables it and turns it green.
        uxAcceptOrder.Enabled = uxFileNumber.Text.Trim <> String.Empty
        uxAcceptOrder.BackColor = If(uxAcceptOrder.Enabled, Color.Green, Color.Gray)
    End Sub

    ''' <summary>
    ''' Rejects the order with the reason typed in RejectForm and closes; cancelling that dialog
    ''' leaves the order as it is. A blank reason is sent as "N/A".
    ''' </summary>
    Private Sub uxReject_Click(sender As Object, e As EventArgs) Handles uxReject.Click
        ' ShowDialog is modal, so cancel and reason are read only after the dialog has closed.
        Using f As New RejectForm
            f.ShowDialog()
            If f.cancel Then Return
            ' The reason is trimmed before use: "  Out of area " is sent as "Out of area", and "
            ' " is sent as "N/A".
            Dim reason As String = If(f.reason.Trim = String.Empty, "N/A", f.reason.Trim)
            Try
                ' The reason and user name are escaped with Uri.EscapeDataString, so "Out of area"
                ' becomes "Out%20of%20area". orderNumber and uwClientId are concatenated
                ' unescaped.
                Dim request As Net.WebRequest = Net.WebRequest.Create(APIFunctions.MakeRequestPath("client/orderexpress/updateOrderExpressCancelWithReason?orderNumber=" & orderNumber & "&clientId=" & uwClientId & "&orderStatus=Rejected&cancelReason=" & Uri.EscapeDataString(reason) & "&actedByUser=" & Uri.EscapeDataString(creds.userName) & "&isCanceledByTitlePlant=true"))
                request.Method = "GET"
                ' The call waits up to 60 seconds. A timeout or an error status code raises a
                ' WebException, which is shown, and the form stays open.
                request.Timeout = 60000
                Using reader As New IO.StreamReader(request.GetResponse.GetResponseStream)
                    ' The response body is read to completion and discarded. Only reaching this
                    ' point without an exception counts as success.
                    reader.ReadToEnd()
                End Using
            Catch ex As Exception
                MessageBox.Show(ex.Message)
                Return
            End Try
        End Using
        ' Reached only after a successful rejection call. Both the cancel path and the error path
        ' return before it.
        Close()
    End Sub


End Class
