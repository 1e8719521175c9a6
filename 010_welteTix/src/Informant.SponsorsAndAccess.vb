' Handles the sponsoring, document-sharing and file-access parts of the Informant form. It sends
' HTTP requests built with MakeRequestPath and makes TelteNexClient calls, and every request is
' keyed by the file's ccMasterId and clientId. Turning on a role's sponsor toggle calls
' SponsorPlayer, and on success that role's file-access toggle is enabled. SetFileAccess then
' saves the whole set of access toggles that are On, replacing what was stored before. _loading
' stops the sponsor toggle handlers from acting while toggles are changed by code. _UserChanged
' records that the per-document viewer lists were edited by hand.
#Region "Imports"

Imports welteTix.ccLink
Imports ccicAgent_logon.AgentClass
Imports dalreZa
Imports CCTypeSelection
Imports ddc2mdi
Imports DocuTAPI.Forms
Imports System.IO
Imports System.Web
Imports System.Web.Script.Serialization
Imports Telerik.WinControls
Imports Telerik.WinControls.UI
Imports TXTextControl

#End Region

Partial Public Class Informant
    Inherits Telerik.WinControls.UI.RadForm

#Region "Events"

#Region "Main Tab"


    ''' <summary>
    ''' Turns On every access toggle that is currently enabled; disabled toggles keep their state.
    ''' _loading is held True during the changes so the handlers here that check it skip their work.
    ''' Then SetFileAccess runs once in Finally, so the stored set is rewritten a single time even
    ''' if a toggle assignment throws.
    ''' </summary>
    Private Sub uxAllowAccess_Click(sender As Object, e As EventArgs) Handles uxAllowAccess.Click
        Using New WaitCursor
            Try
                _loading = True
                If uxAllowFileAccessBuyers.Enabled Then uxAllowFileAccessBuyers.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On
                If uxAllowFileAccessSellers.Enabled Then uxAllowFileAccessSellers.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On
                If uxAllowFileAccessCustomer.Enabled Then uxAllowFileAccessCustomer.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On
                If uxAllowFileAccessInvestor.Enabled Then uxAllowFileAccessInvestor.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On
                If uxAllowFileAccessLender.Enabled Then uxAllowFileAccessLender.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On
                If uxAllowFileAccessListingBroker.Enabled Then uxAllowFileAccessListingBroker.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On
                If uxAllowFileAccessSellingBroker.Enabled Then uxAllowFileAccessSellingBroker.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On
            Catch ex As Exception
            Finally
                ' _loading must be cleared before SetFileAccess runs, so later user changes to the
                ' toggles are handled normally.
                _loading = False
                SetFileAccess()
            End Try
        End Using
    End Sub

#Region "Sharing"


    ''' <summary>
    ''' Moves the selected role label from the available list to the selected list as plain text.
    ''' With nothing selected, neither list changes and _UserChanged stays as it was.
    ''' </summary>
    Private Sub uxAddSingle_Click(sender As Object, e As EventArgs) Handles uxAddSingle.Click
        If (uxPlayersAvailable.SelectedItem IsNot Nothing) Then
            uxPlayersSelected.Items.Add(uxPlayersAvailable.SelectedItem.Text)
            uxPlayersAvailable.Items.Remove(uxPlayersAvailable.SelectedItem)
            _UserChanged = True
        End If
    End Sub

    ''' <summary>
    ''' Does the reverse of uxAddSingle_Click. The label goes back to the end of the available list,
    ''' not to its place in the original order.
    ''' </summary>
    Private Sub uxRemoveSingle_Click(sender As Object, e As EventArgs) Handles uxRemoveSingle.Click
        If (uxPlayersSelected.SelectedItem IsNot Nothing) Then
            uxPlayersAvailable.Items.Add(uxPlayersSelected.SelectedItem.Text)
            uxPlayersSelected.Items.Remove(uxPlayersSelected.SelectedItem)
            _UserChanged = True
        End If
    End Sub

    ''' <summary>
    ''' Copies every label before clearing the source list, because removing items inside the index
    ''' loop would shift the indices. _UserChanged is set even when the available list was already
    ''' empty.
    ''' </summary>
    Private Sub uxAddAll_Click(sender As Object, e As EventArgs) Handles uxAddAll.Click
        For i As Integer = 0 To uxPlayersAvailable.Items.Count - 1
            uxPlayersSelected.Items.Add(uxPlayersAvailable.Items.Item(i).Text)
        Next
        _UserChanged = True
        uxPlayersAvailable.Items.Clear()
    End Sub

    ''' <summary>
    ''' Mirror of uxAddAll_Click: the selected labels are appended to the available list and the
    ''' selected list is emptied.
    ''' </summary>
    Private Sub uxRemoveAll_Click(sender As Object, e As EventArgs) Handles uxRemoveAll.Click
        For i As Integer = 0 To uxPlayersSelected.Items.Count - 1
            uxPlayersAvailable.Items.Add(uxPlayersSelected.Items.Item(i).Text)
        Next
        _UserChanged = True
        uxPlayersSelected.Items.Clear()
    End Sub

#End Region

#Region "Sponsor"


    ''' <summary>
    ''' Returns False without any request when the email is empty. Otherwise the response body is
    ''' converted to Boolean by Visual Basic's implicit string conversion, so a body of "true" or
    ''' "false" gives that value. Any other body, or any request failure, throws inside the Try, and
    ''' the result stays False.
    ''' </summary>
    Private Function IsPlayerSponsored(ByVal email As String, ByVal section As String) As Boolean
        Dim toReturn As Boolean = False
        If email.Length Then
            Try
                ' The email is escaped before it is concatenated; the other query values reach the
                ' URL exactly as given.
                Dim request As System.Net.WebRequest = System.Net.WebRequest.Create(MakeRequestPath("user/isPlayerAlreadySponsoredForInformant" & "?emailAddress=" & Uri.EscapeDataString(email) & "&ancillaryUserType=" & section & "&clientId=" & clientId))
                request.Method = "GET"
                request.Timeout = 60000 '60 sec
                request.ContentType = "application/json"

                Using reader As New System.IO.StreamReader(request.GetResponse.GetResponseStream)
                    Dim resp = reader.ReadToEnd()
                    toReturn = resp
                End Using
            Catch ex As Exception

            End Try
        End If

        Return toReturn
    End Function

    Private Sub AddFileNoteToShare(noteKey As String, createdBy As String)
        Try
            ' Sends the request only for its side effect, and the response body is read and
            ' discarded. noteKey and createdBy are concatenated without escaping. Errors are
            ' swallowed, so the caller cannot tell whether the note was shared.
            Dim request As System.Net.WebRequest = System.Net.WebRequest.Create(APIFunctions.MakeRequestPath("file/informant/filenotes/addFilenoteToShare?fileNotesKey=" & noteKey & "&ccmasterid=" & ccMasterId.ToString() & "&createdBy=" & createdBy))
            request.Method = "GET"
            request.Timeout = 60000 '60 sec
            request.ContentType = "application/json"

            Using reader As New System.IO.StreamReader(request.GetResponse.GetResponseStream)
                reader.ReadToEnd()
            End Using
        Catch ex As Exception

        End Try
    End Sub

    Private Sub DeleteFileNoteToShare(noteKey As String)
        Try
            ' Same pattern as AddFileNoteToShare, but it removes the note key from the shared set
            ' for this file. Failures are swallowed silently.
            Dim request As System.Net.WebRequest = System.Net.WebRequest.Create(APIFunctions.MakeRequestPath("file/informant/filenotes/deleteFileNoteToShare?fileNotesKey=" & noteKey & "&ccmasterid=" & ccMasterId.ToString()))
            request.Method = "GET"
            request.Timeout = 60000 '60 sec
            request.ContentType = "application/json"

            Using reader As New System.IO.StreamReader(request.GetResponse.GetResponseStream)
                reader.ReadToEnd()
            End Using
        Catch ex As Exception

        End Try
    End Sub

    Private Function GetActiveFileNotesToShare() As List(Of String)
        Dim toReturn As New List(Of String)
        Try
            ' Expects a JSON array of strings. On any request or parse failure, the empty list
            ' created above is returned.
            Dim request As System.Net.WebRequest = System.Net.WebRequest.Create(APIFunctions.MakeRequestPath("file/informant/filenotes/getActiveFileNotesToShare?ccmasterid=" & ccMasterId.ToString()))
            request.Method = "GET"
            request.Timeout = 60000 '60 sec
            request.ContentType = "application/json"
            ' MaxJsonLength is raised to the maximum so a long list does not exceed the
            ' serializer's default length limit and throw.
            Dim json = New JavaScriptSerializer() With {
                .MaxJsonLength = Int32.MaxValue}
            Using reader As New StreamReader(request.GetResponse().GetResponseStream())
                Dim jsonResponse = reader.ReadToEnd()
                toReturn = json.Deserialize(jsonResponse, GetType(List(Of String)))
            End Using
        Catch ex As Exception

        End Try
        Return toReturn
    End Function

    ''' <summary>
    ''' Returns True only when the POST completes without an exception. For Buyers and Sellers, the
    ''' checked rows' BsOrder values become SponsorList, and with none checked the user is told and
    ''' False is returned before any request. The other roles send an empty SponsorList. An
    ''' unmatched who leaves request as Nothing, so the property access throws, the exception is
    ''' caught, and the result is False.
    ''' </summary>
    Private Function SponsorPlayer(ByVal who As String) As Boolean
        Dim request As System.Net.WebRequest = Nothing
        Dim toReturn As Boolean = False

        Dim playerToSponsorList As New List(Of Integer)

        Try
            Select Case who
                Case "Buyers"

                    request = System.Net.WebRequest.Create(MakeRequestPath("user/sponsorBuyers"))
                    playerToSponsorList = New List(Of Integer)

                    ' Only rows whose check state is On count. For example, three buyers with the
                    ' first and third checked send their two BsOrder values in list order.
                    For Each lvi In _
                        uxBuyersList.Items

                        If lvi.CheckState = Telerik.WinControls.Enumerations.ToggleState.On _
                        Then
                            playerToSponsorList.Add(
                            CType(lvi.DataBoundItem, BuyerSellerInfo).BsOrder)
                        End If
                    Next

                    If playerToSponsorList.Count = 0 Then
                        MsgBox("Please select atleast one Buyer to sponsor")
                        Return False
                    End If

                Case "Sellers"

                    request = System.Net.WebRequest.Create(MakeRequestPath("user/sponsorSellers"))
                    playerToSponsorList = New List(Of Integer)

                    For Each lvi In uxSellersList.Items

                        If lvi.CheckState = Telerik.WinControls.Enumerations.ToggleState.On Then
                            playerToSponsorList.Add(
                            CType(lvi.DataBoundItem, BuyerSellerInfo).BsOrder)
                        End If

                    Next

                    If playerToSponsorList.Count = 0 Then
                        MsgBox("Please select atleast one Seller to sponsor")
                        Return False
                    End If


                Case "Lender"
                    request = System.Net.WebRequest.Create(MakeRequestPath("user/sponsorLender"))
                Case "Customer"
                    request = System.Net.WebRequest.Create(MakeRequestPath("user/sponsorCustomer"))
                Case "ListingBroker"
                    request = System.Net.WebRequest.Create(MakeRequestPath("user/sponsorSellerRealEstateAgent"))
                Case "SellingBroker"
                    request = System.Net.WebRequest.Create(MakeRequestPath("user/sponsorBuyerRealEstateAgent"))
                Case "Investor"
                    request = System.Net.WebRequest.Create(MakeRequestPath("user/sponsorInvestorBroker"))

            End Select


            ' Method, timeout and content type are set after the Select so every role shares one
            ' configuration.
            request.Method = "POST"
            request.Timeout = 60000 '60 sec
            request.ContentType = "application/json"

            Dim temp = New InformantSponsorRequest()

            temp.ccMasterID = ccMasterId
            temp.currentUserID = creds.userName
            temp.FileClientID = clientId
            temp.SponsorList = playerToSponsorList

            Dim json = New JavaScriptSerializer() With {
                .MaxJsonLength = Int32.MaxValue}

            Dim data = json.Serialize(temp)

            ' ContentLength is the UTF-8 byte count, not the character count, so it stays correct
            ' for non-ASCII text. It is set before GetRequestStream, as WebRequest requires.
            Dim bytes = System.Text.Encoding.UTF8.GetBytes(data)

            request.ContentLength = bytes.Length

            Using astream = request.GetRequestStream
                astream.Write(bytes, 0, bytes.Length)
            End Using

            Using reader As New System.IO.StreamReader(request.GetResponse().GetResponseStream())
                ' The response body is only written to the console; success is judged by the
                ' absence of an exception.
                Console.WriteLine(reader.ReadToEnd)
            End Using
            toReturn = True

        Catch ex As Exception
            'Exception, just return false
        End Try

        Return toReturn
    End Function


    ''' <summary>
    ''' Asks the server whether a role can be sponsored and returns the message that ParseErrorMsg
    ''' extracts from the response. Buyer and seller messages get a role and ordinal prefix. For
    ''' example, who "Buyers", bscount "2" and parsed text "Email" give "Buyer 2 Missing: Email".
    ''' The other roles return the parsed text unchanged. On any exception the result is an empty
    ''' string.
    ''' </summary>
    Private Function CanPlayerBeSponsored(ByVal who As String, ByVal bsinfoid As String, bscount As String) As String
        Dim request As System.Net.WebRequest = Nothing
        Dim toReturn As String = String.Empty

        Try
            Select Case who
                Case "Buyers"
                    ' Buyers and sellers are checked one person at a time by bsinfoid and ordinal.
                    ' The other roles are checked per file only.
                    request = System.Net.WebRequest.Create(MakeRequestPath("user/canBuyerBeSponsored" & "?FileClientID=" & clientId & "&ccMasterID=" & ccMasterId & "&buyerOrSeller=buyer&bsinfoid=" & bsinfoid & "&buyerCount=" & bscount))
                Case "Sellers"
                    request = System.Net.WebRequest.Create(MakeRequestPath("user/canSellerBeSponsored" & "?FileClientID=" & clientId & "&ccMasterID=" & ccMasterId & "&buyerOrSeller=seller&bsinfoid=" & bsinfoid & "&sellerCount=" & bscount))
                Case "Lender"
                    request = System.Net.WebRequest.Create(MakeRequestPath("user/canLenderBeSponsored" & "?FileClientID=" & clientId & "&ccMasterID=" & ccMasterId))
                Case "Customer"
                    request = System.Net.WebRequest.Create(MakeRequestPath("user/canCustomerBeSponsored" & "?FileClientID=" & clientId & "&ccMasterID=" & ccMasterId))
                Case "ListingBroker"
                    request = System.Net.WebRequest.Create(MakeRequestPath("user/canSellerRealtorBeSponsored" & "?FileClientID=" & clientId & "&ccMasterID=" & ccMasterId))
                Case "SellingBroker"
                    request = System.Net.WebRequest.Create(MakeRequestPath("user/canBuyerRealtorBeSponsored" & "?FileClientID=" & clientId & "&ccMasterID=" & ccMasterId))
                Case "Investor"
                    request = System.Net.WebRequest.Create(MakeRequestPath("user/canInvestorBrokerBeSponsored" & "?FileClientID=" & clientId & "&ccMasterID=" & ccMasterId))
            End Select


            request.Method = "GET"
            request.Timeout = 60000 '60 sec
            request.ContentType = "application/json"

            Using stream As New System.IO.StreamReader(request.GetResponse.GetResponseStream)
                Dim canSponsorResponse As String = stream.ReadToEnd()

                canSponsorResponse = ParseErrorMsg(canSponsorResponse)

                ' Visual Basic treats a nonzero length as True, so the prefix is added only when
                ' ParseErrorMsg returned some text.
                If canSponsorResponse.Length Then
                    Select Case who
                        Case "Buyers"
                            canSponsorResponse = System.Globalization.CultureInfo.CurrentCulture.TextInfo.ToTitleCase("Buyer") & " " & bscount & " Missing: " & canSponsorResponse
                        Case "Sellers"
                            canSponsorResponse = System.Globalization.CultureInfo.CurrentCulture.TextInfo.ToTitleCase("Seller") & " " & bscount & " Missing: " & canSponsorResponse
                    End Select
                End If

                toReturn = canSponsorResponse
            End Using

        Catch ex As Exception


        End Try

        Return toReturn

    End Function

    ''' <summary>
    ''' The button is disabled only on success, so a failed or empty selection leaves it usable for
    ''' a retry. The lists are refreshed and resynchronised whether or not sponsoring succeeded.
    ''' </summary>
    Private Sub uxSponsorSellers_Click(sender As Object, e As EventArgs) Handles uxSponsorSellers.Click
        Using New WaitCursor
            Try
                If SponsorPlayer("Sellers") Then
                    uxSponsorSellers.Enabled = False
                End If
                RefreshBuyersSellers()
                SyncBuyerSellerControls()
                Exit Sub
            Catch ex As Exception
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' Same flow as uxSponsorSellers_Click, applied to the buyers list and its button.
    ''' </summary>
    Private Sub uxSponsorBuyers_Click(sender As Object, e As EventArgs) Handles uxSponsorBuyers.Click
        Using New WaitCursor
            Try
                If SponsorPlayer("Buyers") Then
                    uxSponsorBuyers.Enabled = False
                End If
                RefreshBuyersSellers()
                SyncBuyerSellerControls()
                Exit Sub
            Catch ex As Exception
            End Try
        End Using
    End Sub

#End Region

#End Region

#Region "Main Data Grid"


    ''' <summary>
    ''' Rebuilds both viewer lists for the newly current document. The available list is reset to
    ''' the role set for this client, and the selected list is emptied. A blank first cell means no
    ''' document, so the lists stay at those defaults. Otherwise each viewer returned for the
    ''' document ID in the second cell is moved into the selected list.
    ''' </summary>
    Private Sub uxAttachDocumentsGridView_CurrentRowChanged(ByVal sender As Object, ByVal e As CurrentRowChangedEventArgs) _
                                   Handles uxAttachDocumentsGridView.CurrentRowChanged
        If Not e.CurrentRow Is Nothing Then

            Try

                ResetPlayersAvailable()
                uxPlayersSelected.Items.Clear()

                Dim currentRowInfo As GridViewRowInfo = e.CurrentRow

                'Need to add our viewers
                If currentRowInfo.Cells(0).Value <> String.Empty Then

                    Dim docID As Long
                    docID = CLng(currentRowInfo.Cells(1).Value)

                    Dim viewers As String()
                    Using client As New TelteNexClient
                        viewers = client.GetViewersForADocumentID(args(0), docID)
                    End Using
                    If Not viewers Is Nothing Then
                        For Each viewer As String In viewers
                            'Ensure it is in our list of available:
                            Dim validIndex As Integer
                            ' FindStringExact returns -1 when the label is not offered. Such a
                            ' viewer is still added to the selected list, it just has nothing to
                            ' remove from the available list.
                            validIndex = uxPlayersAvailable.FindStringExact(viewer)
                            If validIndex > -1 Then
                                uxPlayersAvailable.Items.RemoveAt(validIndex)
                            End If
                            uxPlayersSelected.Items.Add(viewer)
                        Next
                    End If

                End If

            Catch ex As Exception

            End Try

        End If
    End Sub

    Private Sub uxAttachDocumentsGridView_CurrentRowChanging(ByVal sender As Object, ByVal e As CurrentRowChangingEventArgs) _
                                   Handles uxAttachDocumentsGridView.CurrentRowChanging

    End Sub

    ''' <summary>
    ''' Picks one role set by precedence: the lite feature wins over _timeTracker, which wins over
    ''' isClosersDocs, and the full seven-role list is the fallback. For example, a client with both
    ''' isInformantLite and isClosersDocs set gets only Buyer and Seller. The labels added here are
    ''' the text that the sharing buttons move between lists.
    ''' </summary>
    Private Sub ResetPlayersAvailable()
        uxPlayersAvailable.Items.Clear()
        If _clientFeatures.isInformantLite Then
            uxPlayersAvailable.Items.Add("Buyer")
            uxPlayersAvailable.Items.Add("Seller")
        ElseIf _timeTracker Then
            uxPlayersAvailable.Items.Add("Seller Real Estate Agent")
            uxPlayersAvailable.Items.Add("Buyer Real Estate Agent")
        Else
            If _clientFeatures.isClosersDocs Then
                uxPlayersAvailable.Items.Add("Customer")
            Else
                uxPlayersAvailable.Items.Add("Buyer")
                uxPlayersAvailable.Items.Add("Buyer Real Estate Agent")
                uxPlayersAvailable.Items.Add("Customer")
                uxPlayersAvailable.Items.Add("Investor")
                uxPlayersAvailable.Items.Add("Lender")
                uxPlayersAvailable.Items.Add("Seller")
                uxPlayersAvailable.Items.Add("Seller Real Estate Agent")
            End If
        End If
    End Sub

#End Region

#Region "Sponsor"

#Region "Main Tab"


    ''' <summary>
    ''' Only the On transition does anything, and turning the toggle Off is ignored. While _loading
    ''' is True, changes made by code are skipped and no request is sent.
    ''' </summary>
    Private Sub uxSponsorSellingBroker_ToggleStateChanged(ByVal sender As Object, ByVal args As StateChangedEventArgs) _
        Handles uxSponsorSellingBroker.ToggleStateChanged


        If (Not _loading) Then
            Select Case args.ToggleState
                Case Enumerations.ToggleState.Off

                Case Enumerations.ToggleState.On
                    Using New WaitCursor
                        ' The toggle is disabled and the access toggle enabled only when
                        ' SponsorPlayer succeeds, so turning the toggle On cannot be undone from
                        ' here after success.
                        If SponsorPlayer("SellingBroker") Then
                            uxSponsorSellingBroker.Enabled = False
                            uxAllowFileAccessSellingBroker.Enabled = True
                            uxSellingAgentStatus.Image = My.Resources.GreenCheckmark
                        End If
                    End Using
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Listing broker sponsorship goes to the seller real-estate-agent endpoint. If SponsorPlayer
    ''' fails, the toggle stays On and enabled, so the user must turn it Off and On again to retry.
    ''' </summary>
    Private Sub uxSponsorListingBroker_ToggleStateChanged(ByVal sender As Object, ByVal args As StateChangedEventArgs) _
        Handles uxSponsorListingBroker.ToggleStateChanged

        If (Not _loading) Then
            Select Case args.ToggleState
                Case Enumerations.ToggleState.Off

                Case Enumerations.ToggleState.On
                    Using New WaitCursor
                        If SponsorPlayer("ListingBroker") Then
                            uxSponsorListingBroker.Enabled = False
                            uxAllowFileAccessListingBroker.Enabled = True
                            uxListingAgentStatus.Image = My.Resources.GreenCheckmark
                        End If
                    End Using
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Same On-only pattern as the broker toggles. After success the lender toggle is locked and
    ''' the lender access toggle becomes available.
    ''' </summary>
    Private Sub uxSponsorLender_ToggleStateChanged(ByVal sender As Object, ByVal args As StateChangedEventArgs) _
        Handles uxSponsorLender.ToggleStateChanged


        If (Not _loading) Then
            Select Case args.ToggleState
                Case Enumerations.ToggleState.Off

                Case Enumerations.ToggleState.On
                    Using New WaitCursor
                        If SponsorPlayer("Lender") Then
                            uxSponsorLender.Enabled = False
                            uxAllowFileAccessLender.Enabled = True
                            uxLenderStatus.Image = My.Resources.GreenCheckmark
                        End If
                    End Using
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Investor sponsorship uses the investor-broker endpoint. Success enables the investor access
    ''' toggle, which SetFileAccess saves as "Investor Broker".
    ''' </summary>
    Private Sub uxSponsorInvestor_ToggleStateChanged(ByVal sender As Object, ByVal args As StateChangedEventArgs) _
        Handles uxSponsorInvestor.ToggleStateChanged


        If (Not _loading) Then
            Select Case args.ToggleState
                Case Enumerations.ToggleState.Off

                Case Enumerations.ToggleState.On
                    Using New WaitCursor
                        If SponsorPlayer("Investor") Then
                            uxSponsorInvestor.Enabled = False
                            uxAllowFileAccessInvestor.Enabled = True
                            uxInvestorStatus.Image = My.Resources.GreenCheckmark
                        End If
                    End Using
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Same On-only pattern, for the customer role. The status image changes only when
    ''' SponsorPlayer returns True.
    ''' </summary>
    Private Sub uxSponsorCustomer_ToggleStateChanged(ByVal sender As Object, ByVal args As StateChangedEventArgs) _
        Handles uxSponsorCustomer.ToggleStateChanged


        If (Not _loading) Then
            Select Case args.ToggleState
                Case Enumerations.ToggleState.Off

                Case Enumerations.ToggleState.On
                    Using New WaitCursor
                        If SponsorPlayer("Customer") Then
                            uxSponsorCustomer.Enabled = False
                            uxAllowFileAccessCustomer.Enabled = True
                            uxCustomerStatus.Image = My.Resources.GreenCheckmark
                        End If
                    End Using
            End Select
        End If
    End Sub

#End Region

#Region "Tool Tips"


    ''' <summary>
    ''' The tooltip text is read from the field each time it is needed, so it always shows the
    ''' field's current customer message.
    ''' </summary>
    Private Sub uxCustomer_ToolTipTextNeeded(sender As Object, e As ToolTipTextNeededEventArgs) Handles uxCustomer.ToolTipTextNeeded
        e.ToolTipText = _errorMsgCustomer
    End Sub


    Private Sub uxLender_ToolTipTextNeeded(sender As Object, e As ToolTipTextNeededEventArgs) Handles uxLender.ToolTipTextNeeded

        ' Shows the lender message held at the moment the tooltip opens.
        e.ToolTipText = _errorMsgLender
    End Sub

    Private Sub uxListingAgent_ToolTipTextNeeded(sender As Object, e As ToolTipTextNeededEventArgs) Handles uxListingAgent.ToolTipTextNeeded
        ' The listing agent label shares its message field with the listing broker sponsor logic.
        e.ToolTipText = _errorMsgListingBroker
    End Sub

    Private Sub uxSellingAgent_ToolTipTextNeeded(sender As Object, e As ToolTipTextNeededEventArgs) Handles uxSellingAgent.ToolTipTextNeeded
        ' The selling agent label shares its message field with the selling broker sponsor logic.
        e.ToolTipText = _errorMsgSellingBroker
    End Sub


    Private Sub uxInvestor_ToolTipTextNeeded(sender As Object, e As ToolTipTextNeededEventArgs) Handles uxInvestor.ToolTipTextNeeded
        ' Shows the investor message held at the moment the tooltip opens.
        e.ToolTipText = _errorMsgInvestor
    End Sub

#End Region

#End Region

#Region "File Access"

    ''' <summary>
    ''' Replaces the stored set rather than merging into it: every role is deleted first, then only
    ''' the roles whose toggles are On are added back. An exception between the two calls is
    ''' reported to the user, and the file is left with whatever the delete left.
    ''' </summary>
    Private Sub SetFileAccess()
        ' Any exception from the delete, the list building or the add is caught here. The user
        ' gets a generic message and no retry is made.
        Using New WaitCursor
            Try
                Using client As New TelteNexClient

                    client.DeleteInformantFileViewableByCCMasterID(ccMasterId, clientId)

                    Dim toAdd As New List(Of String)
                    ' The labels are added in this fixed order, not in screen order. For example,
                    ' with Buyers and Lender On the array sent is Buyer, Lender, and with every
                    ' toggle Off an empty array is sent.
                    If uxAllowFileAccessBuyers.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On Then toAdd.Add("Buyer")
                    If uxAllowFileAccessSellers.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On Then toAdd.Add("Seller")
                    If uxAllowFileAccessLender.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On Then toAdd.Add("Lender")
                    If uxAllowFileAccessCustomer.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On Then toAdd.Add("Customer")
                    ' The broker and investor toggles map to different labels: ListingBroker
                    ' becomes "Seller Real Estate Agent", SellingBroker becomes "Buyer Real Estate
                    ' Agent", and Investor becomes "Investor Broker".
                    If uxAllowFileAccessListingBroker.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On Then toAdd.Add("Seller Real Estate Agent")
                    If uxAllowFileAccessSellingBroker.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On Then toAdd.Add("Buyer Real Estate Agent")
                    If uxAllowFileAccessInvestor.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On Then toAdd.Add("Investor Broker")

                    ' The add uses the same ccMasterId and clientId as the delete, so it refills
                    ' the set that was just cleared.
                    client.AddInformantFileViewableByCCMasterID(ccMasterId, clientId, toAdd.ToArray)

                End Using
            Catch ex As Exception
                MsgBox("Unable to update file access. Please try again.")
            End Try
        End Using
    End Sub

#End Region

#End Region

End Class
