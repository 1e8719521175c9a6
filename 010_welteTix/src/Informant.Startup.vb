' Fills the closing-file screen of this form from the loaded master record and keeps its sponsor
' and file-access switches consistent. StartInformant reads each role's sponsored state, records
' why an unsponsored role cannot be sponsored, and disables every switch. It then re-enables
' switches per role, restores saved access from the service, and binds the detail fields and
' grids. The per-role error fields and switch states it sets are read again by its own later steps
' and by the Sponsor All handler. Two formatting handlers draw the buyer and seller list items
' from each item's "name", "errors" and "sponsored" data, and ParseErrorMsg shortens an error
' message to a list of field labels.
Imports System.IO
Imports System.ServiceModel
Imports CefSharp.WinForms
Imports welteTix.GlobalVariables
Imports welteTix.ccLink
Imports SKCLNET.Patterns
Imports Telerik.WinControls
Imports Telerik.WinControls.UI
Imports TXTextControl
Imports TXTextControl.DocumentServer

Partial Public Class Informant
    Inherits RadForm

#Region "GUI/ Form Methods"

    ''' <summary>
    ''' Fills the screen for one closing file. Steps run in order: read sponsor state, disable every
    ''' switch, sync the buyer and seller switches, re-enable per role, then restore saved file
    ''' access. An exception at any step skips everything after it and its message is shown.
    ''' </summary>
    Private Sub StartInformant()
        Dim firstName As String = String.Empty
        Dim lastName As String = String.Empty

        Try
            _timeTracker = DoesClientHaveTimeTracker()

            ''Populate Buyers and Sellers list
            RefreshBuyersSellers()

            ''Check if player are setup and sponsored
            If IsPlayerSponsored(_entCcMaster.CUSTEMAIL, "Customer") Then
                ' A sponsored role starts with its sponsor switch On. The enable pass below reads
                ' this ToggleState to choose between offering the sponsor switch and offering the
                ' file-access switch.
                uxSponsorCustomer.ToggleState = Enumerations.ToggleState.On
                uxCustomerStatus.Image = My.Resources.GreenCheckmark
            Else
                uxCustomerStatus.Image = My.Resources.RedWarning
                ' The message from CanPlayerBeSponsored is kept in the form field only when the
                ' role is not sponsored. A non-empty message later keeps the sponsor switch
                ' disabled, so a player with missing data cannot be sponsored from this screen.
                _errorMsgCustomer = CanPlayerBeSponsored("Customer", String.Empty, String.Empty)
            End If

            If IsPlayerSponsored(_entCcMaster.INVTEMAIL, "Investor") Then
                uxSponsorInvestor.ToggleState = Enumerations.ToggleState.On
                uxInvestorStatus.Image = My.Resources.GreenCheckmark
            Else
                uxInvestorStatus.Image = My.Resources.RedWarning
                _errorMsgInvestor = CanPlayerBeSponsored("Investor", String.Empty, String.Empty)
            End If

            If IsPlayerSponsored(_entCcMaster.LENDEMAIL, "Lender") Then
                uxSponsorLender.ToggleState = Enumerations.ToggleState.On
                uxLenderStatus.Image = My.Resources.GreenCheckmark
            Else
                uxLenderStatus.Image = My.Resources.RedWarning
                _errorMsgLender = CanPlayerBeSponsored("Lender", String.Empty, String.Empty)
            End If

            ' The role names cross over here. The buyer's agent (RLT2 fields) drives the
            ' SellingBroker controls, and the seller's agent (RLT1 fields) drives the
            ' ListingBroker controls. The same pairing is used in the saved-access loop below.
            If IsPlayerSponsored(_entCcMaster.RLT2AGTEML, "buyer real estate agent") Then
                uxSponsorSellingBroker.ToggleState = Enumerations.ToggleState.On
                uxSellingAgentStatus.Image = My.Resources.GreenCheckmark
            Else
                uxSellingAgentStatus.Image = My.Resources.RedWarning
                _errorMsgSellingBroker = CanPlayerBeSponsored("SellingBroker", String.Empty, String.Empty)
            End If

            If IsPlayerSponsored(_entCcMaster.RLT1AGTEML, "seller real estate agent") Then
                uxSponsorListingBroker.ToggleState = Enumerations.ToggleState.On
                uxListingAgentStatus.Image = My.Resources.GreenCheckmark
            Else
                uxListingAgentStatus.Image = My.Resources.RedWarning
                _errorMsgListingBroker = CanPlayerBeSponsored("ListingBroker", String.Empty, String.Empty)
            End If

            ' Initial enable/disable to avoid errors thrown by the File Access Trigger
            uxSponsorBuyers.Enabled = False
            uxAllowFileAccessBuyers.Enabled = False
            uxSponsorSellers.Enabled = False
            uxAllowFileAccessSellers.Enabled = False
            uxSponsorCustomer.Enabled = False
            uxAllowFileAccessCustomer.Enabled = False
            uxSponsorInvestor.Enabled = False
            uxAllowFileAccessInvestor.Enabled = False
            uxSponsorLender.Enabled = False
            uxAllowFileAccessLender.Enabled = False
            uxSponsorListingBroker.Enabled = False
            uxAllowFileAccessListingBroker.Enabled = False
            uxSponsorSellingBroker.Enabled = False
            uxAllowFileAccessSellingBroker.Enabled = False
            ' This runs only after every switch is disabled, so the buyer and seller switches
            ' start from the same disabled state as the other roles. The checks below read
            ' whatever Enabled state it leaves on the buyer and seller switches.
            SyncBuyerSellerControls()

            ''Check button enable status and if the users were a prospect def
            If uxSponsorCustomer.ToggleState = Enumerations.ToggleState.Off Then
                ' Each role ends in one of three states. Sponsored (On): only file access is
                ' enabled. Unsponsored with an empty message: only the sponsor switch is enabled.
                ' Unsponsored with a message: both switches stay disabled.
                If _errorMsgCustomer.Length = 0 Then
                    uxSponsorCustomer.Enabled = True
                End If
            Else
                uxAllowFileAccessCustomer.Enabled = True
            End If

            If uxSponsorInvestor.ToggleState = Enumerations.ToggleState.Off Then
                If _errorMsgInvestor.Length = 0 Then
                    uxSponsorInvestor.Enabled = True
                End If
            Else
                uxAllowFileAccessInvestor.Enabled = True
            End If

            If uxSponsorLender.ToggleState = Enumerations.ToggleState.Off Then
                If _errorMsgLender.Length = 0 Then
                    uxSponsorLender.Enabled = True
                End If
            Else
                uxAllowFileAccessLender.Enabled = True
            End If

            If uxSponsorListingBroker.ToggleState = Enumerations.ToggleState.Off Then
                If _errorMsgListingBroker.Length = 0 Then
                    uxSponsorListingBroker.Enabled = True
                End If
            Else
                uxAllowFileAccessListingBroker.Enabled = True
            End If

            If uxSponsorSellingBroker.ToggleState = Enumerations.ToggleState.Off Then
                If _errorMsgSellingBroker.Length = 0 Then
                    uxSponsorSellingBroker.Enabled = True
                End If
            Else
                uxAllowFileAccessSellingBroker.Enabled = True
            End If

            ' The combined buyer/seller access switch is only ever disabled here, never
            ' re-enabled. Otherwise it keeps whatever Enabled state it already had.
            If Not uxAllowFileAccessBuyers.Enabled And Not uxAllowFileAccessSellers.Enabled Then
                uxAllowBuyersSellers.Enabled = False
            End If

            ' The master access switch is disabled only when none of the seven per-role access
            ' switches came out enabled.
            If Not uxAllowFileAccessBuyers.Enabled And Not uxAllowFileAccessSellers.Enabled And Not uxAllowFileAccessCustomer.Enabled And Not uxAllowFileAccessInvestor.Enabled And Not uxAllowFileAccessLender.Enabled And
                Not uxAllowFileAccessListingBroker.Enabled And Not uxAllowFileAccessSellingBroker.Enabled Then
                uxAllowAccess.Enabled = False
            End If

            ' The flag starts True and any enabled sponsor switch clears it. For example, if only
            ' the lender sponsor switch is enabled, Sponsor All stays usable. If all seven are
            ' disabled, Sponsor All is turned off.
            Dim disableSponsorAll As Boolean = True

            If uxSponsorBuyers.Enabled Then
                disableSponsorAll = False
            End If

            If uxSponsorSellers.Enabled Then
                disableSponsorAll = False
            End If

            If uxSponsorCustomer.Enabled Then
                disableSponsorAll = False
            End If

            If uxSponsorInvestor.Enabled Then
                disableSponsorAll = False
            End If

            If uxSponsorLender.Enabled Then
                disableSponsorAll = False
            End If

            If uxSponsorListingBroker.Enabled Then
                disableSponsorAll = False
            End If

            If uxSponsorSellingBroker.Enabled Then
                disableSponsorAll = False
            End If

            If disableSponsorAll Then
                uxSponsorAll.Enabled = False
            End If

            ' The saved viewers for this file are fetched by ccMasterId and clientId, and the
            ' Using block disposes the client right after the single call. If the call fails, or
            ' the loop below throws on its result, the Catch skips the rest of the screen fill.
            Dim viewBy() As ccLink.tblInformantFileViewableBy
            Using CC As New ccLink.TelteNexClient
                viewBy = CC.GetInformantFileViewableByCCMasterID(ccMasterId, clientId)
            End Using
            ' A saved entry turns a switch On only if that switch is currently enabled, so saved
            ' access is not restored for roles the enable pass left disabled. "Investor Broker"
            ' maps to the investor switch, and any ViewableBy value not listed is ignored.
            For Each item In viewBy
                Select Case item.ViewableBy
                    Case "Buyer"
                        If uxAllowFileAccessBuyers.Enabled Then
                            uxAllowFileAccessBuyers.ToggleState = Enumerations.ToggleState.On
                        End If
                    Case "Seller"
                        If uxAllowFileAccessSellers.Enabled Then
                            uxAllowFileAccessSellers.ToggleState = Enumerations.ToggleState.On
                        End If
                    Case "Lender"
                        If uxAllowFileAccessLender.Enabled Then
                            uxAllowFileAccessLender.ToggleState = Enumerations.ToggleState.On
                        End If
                    Case "Customer"
                        If uxAllowFileAccessCustomer.Enabled Then
                            uxAllowFileAccessCustomer.ToggleState = Enumerations.ToggleState.On
                        End If
                    Case "Seller Real Estate Agent"
                        If uxAllowFileAccessListingBroker.Enabled Then
                            uxAllowFileAccessListingBroker.ToggleState = Enumerations.ToggleState.On
                        End If
                    Case "Buyer Real Estate Agent"
                        If uxAllowFileAccessSellingBroker.Enabled Then
                            uxAllowFileAccessSellingBroker.ToggleState = Enumerations.ToggleState.On
                        End If
                    Case "Investor Broker"

                        If uxAllowFileAccessInvestor.Enabled Then
                            uxAllowFileAccessInvestor.ToggleState = Enumerations.ToggleState.On
                        End If
                End Select
            Next

            ''Set previous file access settings
            SetFileAccess()

            ''*************** FIle INFO ***************
            ''Settlement Agent
            uxSettlementAgent.Text = _entCcMaster.SETLAGENT

            ''Close Date
            If _entCcMaster.CLOSEDATE.HasValue Then
                ' CStr formats the date with the current culture's short format, so the displayed
                ' text depends on the machine's settings.
                uxClosingDate.Text = CStr(_entCcMaster.CLOSEDATE.Value)
            Else
                uxClosingDate.Text = String.Empty
            End If

            ''Property Location
            uxLocation.Text = _entCcMaster.SETLSTREET & ", " & _entCcMaster.SETLCITYST

            ''Lender
            uxLender.Text = _entCcMaster.LENDNAME & "  " & _entCcMaster.LENDEMAIL
            ' uxLender shows name and email together. uxLenderName starts with the name alone so a
            ' "(No email listed)" note can be appended below.
            uxLenderName.Text = _entCcMaster.LENDNAME
            ' The "$###,###,###" format rounds to whole dollars and inserts group separators. For
            ' example, 1234567.6 shows as "$1,234,568". A zero amount shows only "$" because '#'
            ' suppresses zero digits.
            uxSalesPrice.Text = Format(_entCcMaster.SALESPRICE, "$###,###,###")
            uxLoanAmount.Text = Format(_entCcMaster.LOANAMOUNT, "$###,###,###")
            uxLoanNumber.Text = _entCcMaster.LOANNO

            If _entCcMaster.LENDEMAIL.Length >= 3 Then
                _lenderEmail = _entCcMaster.LENDEMAIL
                uxCBSelectLender.Enabled = True
            ElseIf Not IsNothing(_entCcMaster.LEND2EMAIL) Then
                If _entCcMaster.LEND2EMAIL.Length >= 3 Then
                    _lenderEmail = _entCcMaster.LEND2EMAIL
                    uxCBSelectLender.Enabled = True
                Else
                    uxLenderName.Text = uxLenderName.Text & " (No email listed)"
                End If
            Else
                uxLenderName.Text = uxLenderName.Text & " (No email listed)"
            End If

            ''Realtor/Customer
            uxCustomer.Text = _entCcMaster.CUSTNAME
            uxRealtorName.Text = _entCcMaster.CUSTNAME
            uxCustomerPhone.Text = _entCcMaster.CUSTPHONE1
            ' The extension is appended only when non-empty, giving for example "555-0100 (ext.
            ' 12)".
            If _entCcMaster.CUSTPHEXT1 <> String.Empty Then
                uxCustomerPhone.Text = uxCustomerPhone.Text & " (ext. " & _entCcMaster.CUSTPHEXT1 & ")"
            End If
            uxCustomerEmail.Text = _entCcMaster.CUSTEMAIL
            ' The customer has no second address to fall back on. A short or empty email leaves
            ' the realtor select button disabled and marks the name instead.
            If _entCcMaster.CUSTEMAIL.Length >= 3 Then
                _customerEmail = _entCcMaster.CUSTEMAIL
                uxCBSelectRealtor.Enabled = True
            Else
                uxRealtorName.Text = uxRealtorName.Text & " (No email listed)"
            End If

            ''Selling Agent
            uxSellingBroker.Text = _entCcMaster.RLT2NAME
            ' The agent and investor fields are copied as-is, with no email-length check, so no
            ' select button is enabled for them here.
            uxSellingAgent.Text = _entCcMaster.RLT2CONTCT
            uxSellingAgentPhone.Text = _entCcMaster.RLT2PHONE1
            If _entCcMaster.RLT2PHEXT1 <> String.Empty Then
                uxSellingAgentPhone.Text = uxSellingAgentPhone.Text & " (ext. " & _entCcMaster.RLT2PHEXT1 & ")"
            End If

            uxSellingAgentEmail.Text = _entCcMaster.RLT2AGTEML

            ''Listing Agent
            uxListingBroker.Text = _entCcMaster.RLT1NAME
            uxListingAgent.Text = _entCcMaster.RLT1CONTCT
            uxListingAgentPhone.Text = _entCcMaster.RLT1PHONE1
            If _entCcMaster.RLT1PHEXT1 <> String.Empty Then
                uxListingAgentPhone.Text = uxListingAgentPhone.Text & " (ext. " & _entCcMaster.RLT1PHEXT1 & ")"
            End If

            uxListingAgentEmail.Text = _entCcMaster.RLT1AGTEML

            ''Investor
            uxInvestor.Text = _entCcMaster.INVTNAME
            uxInvestorPhone.Text = _entCcMaster.INVTPHONE1
            If _entCcMaster.INVTPHEXT1 <> String.Empty Then
                uxInvestorPhone.Text = uxInvestorPhone.Text & " (ext. " & _entCcMaster.INVTPHEXT1 & ")"
            End If

            uxInvestorEmail.Text = _entCcMaster.INVTEMAIL

            ''Add saved documents
            _savedDocumentsThread.RunWorkerAsync()

            ''***************SATISFACTION ITEMS ***************
            uxTrackingItemsGrid.DataSource = _tracking
            ' The first row is made current only when rows exist, because ChildRows.Item(0) would
            ' throw on an empty grid and the Catch would skip the remaining sections.
            If _tracking.Count > 0 Then
                uxTrackingItemsGrid.ChildRows.Item(0).IsCurrent = True
            End If
            ' Columns are resized after binding so widths fit the loaded data.
            HelperFunctions.ResizeGridColumns(uxTrackingItemsGrid)

            ''***************ORDER HISTORY  ***************
            uxOrderedItemsGrid.DataSource = _entCritItem
            If _entCritItem.Count > 0 Then
                uxOrderedItemsGrid.ChildRows.Item(0).IsCurrent = True
            End If
            HelperFunctions.ResizeGridColumns(uxOrderedItemsGrid)

            ''***************FILE NOTES  ***************
            uxFileNotesGrid.DataSource = _entFileNotes
            If _entFileNotes.Count > 0 Then
                uxFileNotesGrid.ChildRows.Item(0).IsCurrent = True

                ' Each key from GetActiveFileNotesToShare marks the first note row whose "Key"
                ' cell matches by setting cell 0 to 1. Exit For stops at that first match, and
                ' keys with no matching row change nothing. This only runs when the notes list is
                ' non-empty.
                Dim arr As List(Of String) = GetActiveFileNotesToShare()

                If arr.Count > 0 Then
                    For Each key As String In arr
                        For Each row As GridViewRowInfo In uxFileNotesGrid.Rows
                            If row.Cells("Key").Value = key Then
                                row.Cells(0).Value = 1
                                Exit For
                            End If
                        Next
                    Next
                End If
            End If

            HelperFunctions.ResizeGridColumns(uxFileNotesGrid)

        Catch ex As Exception
            ' Any failure shows its message and leaves the screen filled only up to the step that
            ' threw.
            RadMessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Builds HTML-like text for buyer and seller items from the item's "name", "errors" and
    ''' "sponsored" data. An item with errors shows them in dark red on a second line and hides its
    ''' checkbox. A sponsored item ("true", exact lowercase) gets a green check and also hides the
    ''' checkbox, whatever its errors. Both branches set visibility explicitly so the checkbox state
    ''' is reset each time the item is formatted. Any exception, such as a missing data key, is
    ''' swallowed by the empty Catch and leaves the item partly formatted.
    ''' </summary>
    Private Sub uxBuyersList_VisualItemFormatting(sender As Object, e As ListViewVisualItemEventArgs) Handles uxSellersList.VisualItemFormatting, uxBuyersList.VisualItemFormatting
        Try

            Dim cb As ListViewItemCheckbox = TryCast(e.VisualItem.Children(0), ListViewItemCheckbox)

            If e.VisualItem.Data.Item("errors").ToString <> String.Empty Then
                ' Build name/errors string
                e.VisualItem.Text =
                    "<html><span style=""color:#040203;font-size:10pt;""><strong>" & e.VisualItem.Data.Item("name").ToString & "</strong></span>" &
                    "<br><span style=""color:#8B0000;font-size:8pt;"">" & e.VisualItem.Data.Item("errors").ToString & "</span>"

                cb.Visibility = Telerik.WinControls.ElementVisibility.Hidden
            Else
                e.VisualItem.Text =
                    "<html><span style=""color:#040203;font-size:10pt;""><strong>" & e.VisualItem.Data.Item("name").ToString & "</strong></span>"

                cb.Enabled = True
                cb.Visibility = Telerik.WinControls.ElementVisibility.Visible
            End If

            If e.VisualItem.Data.Item("sponsored").ToString = "true" Then
                e.VisualItem.Image = My.Resources.GreenCheckmark
                cb.Visibility = Telerik.WinControls.ElementVisibility.Hidden

            Else
                e.VisualItem.Image = My.Resources.RedWarning
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Same rules as the handler above, applied to the second buyer and seller lists.
    ''' </summary>
    Private Sub uxBuyersList2_VisualItemFormatting(sender As Object, e As ListViewVisualItemEventArgs) Handles uxBuyersList2.VisualItemFormatting, uxSellersList2.VisualItemFormatting
        Try

            Dim cb As ListViewItemCheckbox = TryCast(e.VisualItem.Children(0), ListViewItemCheckbox)

            If e.VisualItem.Data.Item("errors").ToString <> String.Empty Then
                ' Build name/errors string
                e.VisualItem.Text =
                    "<html><span style=""color:#040203;font-size:10pt;""><strong>" & e.VisualItem.Data.Item("name").ToString & "</strong></span>" &
                    "<br><span style=""color:#8B0000;font-size:8pt;"">" & e.VisualItem.Data.Item("errors").ToString & "</span>"

                cb.Visibility = Telerik.WinControls.ElementVisibility.Hidden
            Else
                e.VisualItem.Text =
                    "<html><span style=""color:#040203;font-size:10pt;""><strong>" & e.VisualItem.Data.Item("name").ToString & "</strong></span>"

                cb.Enabled = True
                cb.Visibility = Telerik.WinControls.ElementVisibility.Visible
            End If

            If e.VisualItem.Data.Item("sponsored").ToString = "true" Then
                e.VisualItem.Image = My.Resources.GreenCheckmark
                cb.Visibility = Telerik.WinControls.ElementVisibility.Hidden

            Else
                e.VisualItem.Image = My.Resources.RedWarning
            End If

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Turns a free-text error message into a comma-separated list of field labels using
    ''' case-sensitive substring tests. Each role-name keyword adds "Name, ", so a message naming
    ''' two roles lists "Name" twice. Example: "Lender Name missing, Phone invalid" builds "Name,
    ''' Phone Number, ", which becomes "Name, Phone Number". An empty message returns an empty
    ''' string.
    ''' </summary>
    Private Function ParseErrorMsg(errorMsg As String) As String
        Dim result As String = String.Empty

        If errorMsg.IndexOf("Lender Name") > -1 Then result = result & "Name, "
        If errorMsg.IndexOf("Customer Name") > -1 Then result = result & "Name, "
        If errorMsg.IndexOf("Buyer Realtor") > -1 Then result = result & "Name, "
        If errorMsg.IndexOf("Seller Realtor") > -1 Then result = result & "Name, "
        If errorMsg.IndexOf("Investor Broker") > -1 Then result = result & "Name, "

        If errorMsg.IndexOf("First") > -1 Then result = result & "First Name, "
        If errorMsg.IndexOf("Last") > -1 Then result = result & "Last Name, "
        If errorMsg.IndexOf("Full") > -1 Then result = result & "Full Name, "
        If errorMsg.IndexOf("Phone") > -1 Then result = result & "Phone Number, "
        If errorMsg.IndexOf("E-mail") > -1 Then result = result & "eMail Address, "
        If errorMsg.IndexOf("Street") > -1 Then result = result & "Street Address, "
        If errorMsg.IndexOf("City") > -1 Then result = result & "City, "
        If errorMsg.IndexOf("State") > -1 Then result = result & "State, "
        ' "Zip Code" is added without a trailing separator, so when it matches no comma needs
        ' removing.
        If errorMsg.IndexOf("Zip") > -1 Then result = result & "Zip Code"

        ' Trim removes the trailing space first, so the EndsWith(",") check can see the last
        ' separator.
        result = result.Trim()

        If result.EndsWith(",") Then
            result = result.Remove(result.Length - 1, 1)
        End If

        Return result
    End Function

    ''' <summary>
    ''' The wait cursor covers the whole run, and the Using block restores it even when an exception
    ''' is shown. Buyers and sellers are sponsored directly through SponsorPlayer, and then the list
    ''' is refreshed. The other roles get no direct call here: their enabled switches are only set
    ''' to On. An exception stops any switches not yet set.
    ''' </summary>
    Private Sub uxSponsorAll_Click(sender As Object, e As EventArgs) Handles uxSponsorAll.Click
        Using New WaitCursor
            Try
                If uxSponsorBuyers.Enabled Then SponsorPlayer("Buyers")

                If uxSponsorSellers.Enabled Then SponsorPlayer("Sellers")

                ''Populate Buyers and Sellers list
                RefreshBuyersSellers()
                If uxSponsorListingBroker.Enabled Then uxSponsorListingBroker.ToggleState = Enumerations.ToggleState.On
                If uxSponsorSellingBroker.Enabled Then uxSponsorSellingBroker.ToggleState = Enumerations.ToggleState.On
                If uxSponsorCustomer.Enabled Then uxSponsorCustomer.ToggleState = Enumerations.ToggleState.On
                If uxSponsorInvestor.Enabled Then uxSponsorInvestor.ToggleState = Enumerations.ToggleState.On
                If uxSponsorLender.Enabled Then uxSponsorLender.ToggleState = Enumerations.ToggleState.On

            Catch ex As Exception
                RadMessageBox.Show(ex.Message)
            End Try
        End Using
    End Sub

#End Region

End Class
