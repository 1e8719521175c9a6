' Submits the partner order form, choosing a path from the partner and section values. One partner
' value goes straight to SubmitMELandOrder. Two partner values get their own branches: one posts a
' JSON order through APIFunctions.CallBrariZaAPI, and the other sends a GET with a query string.
' Every other order is built into a label-to-value dictionary and posted to an email-order
' endpoint chosen by section. On success most paths record a required item through CritItemsDAL,
' and the generic path always closes the form unless a validation Return stops it early.
Imports Telerik.WinControls
Imports Telerik.WinControls.UI
Imports System.Text
Imports System.IO
Imports System.Net
Imports Newtonsoft.Json

Partial Public Class PartnerEmailForm

    Private Sub uxSubmitLienSearchButton_Click(sender As Object, e As EventArgs) Handles uxSubmitLienSearchButton.Click
        ' This partner value is handed off before the contact validation below, so its orders are
        ' not held to the name, email and phone check.
        If partner = "ME Land" Then
            SubmitMELandOrder()
            Return
        End If
        ' Trim makes input that is only whitespace count as empty. Any one of the three fields
        ' being blank stops the submit, and the form stays open.
        If uxContactTextBox.Text.Trim = String.Empty OrElse uxEmailTextBox.Text.Trim = String.Empty OrElse uxPhoneNumberTextBox.Text.Trim = String.Empty Then
            MessageBox.Show("Contact Name, Email, And Phone must be entered To submit the order.")
            Return
        End If

        ' This branch sends a JSON body built from an anonymous object and parses the reply with
        ' Newtonsoft. It is not inside a Try, so an exception here is not handled in this method.
        If partner = "TargetSurvey" Then
            '#####################################################################################################################################
            '############################################    TargetSurvey Order Entry          ##################################################
            '#####################################################################################################################################
            Dim DocumentIDList As New List(Of Long)
            ' Only rows whose first cell is nonzero are sent. When docsInCloud is set, a row that
            ' already holds a DocumentId reuses it; otherwise the file at Path is uploaded.
            ' Example: rows with first-cell values 1, 0 and 1, where the third already has
            ' DocumentId 57 and docsInCloud is set. The first row is uploaded, the second is
            ' skipped, and the list ends as the new id followed by 57.
            For Each aRow As GridViewRowInfo In uxAttachDocumentsGridView.Rows
                If aRow.Cells(0).Value <> 0 Then
                    Dim docid As Long = 0
                    If docsInCloud Then
                        If aRow.Cells("DocumentId").Value = 0 Then
                            docid = UploadDocument(aRow.Cells("Path").Value)
                            DocumentIDList.Add(docid)
                            ' Storing the returned id on the row lets a later pass reuse it
                            ' instead of uploading the same file again when docsInCloud is set.
                            aRow.Cells("DocumentId").Value = docid
                            ' Clearing the selection cell means a second click does not resend
                            ' this row unless the user selects it again.
                            aRow.Cells(0).Value = 0
                        Else
                            docid = aRow.Cells("DocumentId").Value
                            DocumentIDList.Add(docid)
                            aRow.Cells(0).Value = 0
                        End If
                    Else
                        ' Without docsInCloud, every selected row is uploaded, even if it already
                        ' carries a DocumentId.
                        docid = UploadDocument(aRow.Cells("Path").Value)
                        DocumentIDList.Add(docid)
                        aRow.Cells("DocumentId").Value = docid
                        aRow.Cells(0).Value = 0
                    End If
                End If
            Next

            ' The anonymous type's property names become the JSON keys exactly as spelled,
            ' including their casing, so renaming one changes the payload the endpoint receives.
            ' FinanceType reads SelectedItem.Text, so the mortgage type drop-down needs a selected
            ' item; with none, the read fails after the documents above have already been
            ' uploaded.
            Dim TSReq = New With {
                .emailAddress = creds.userName,
                .ClientID = clientId,
                .ccMasterID = ccMasterId,
                .DateNeeded = uxNeedByDatePicker.Value,
                .ClientFileNumber = args(1),
                .ElevationCertRequired = uxElevationCertificate.Checked,
                .FinanceType = uxMortgageTypeDropDown.SelectedItem.Text,
                .PropertyAddressLine1 = uxStreetTextBox.Text,
                .PropertyCity = uxCityTextBox.Text,
                .PropertyState = uxStateTextBox.Text,
                .PropertyZip = uxZipTextBox.Text,
                .PropertyCounty = uxCountyTextBox.Text,
                .DeliverToREquestor = creds.userName,
                .NotInFloodZone = uxNotFloodZone.Checked,
                .PropertyComments = uxNotesTextBox.Text,
                .Quoteonly = uxQuoteOnly.Checked,
                .documentIds = DocumentIDList,
                .closingDate = uxClosingDateDatePicker.Value,
                .uwName = uxUnderwriterNameTextBox.Text
            }
            ' The reply is expected to deserialize into Response, with success, orderId and
            ' ErrorMessage read below.
            Dim orderResponse As Response = JsonConvert.DeserializeObject(Of Response)(APIFunctions.CallBrariZaAPI(WebMethods.POSTMethod, "Survey/TargetSurvey/CreateOrder", JsonConvert.SerializeObject(TSReq)))
            ' A required item is recorded only when the service reports success. On failure only
            ' the error message is shown.
            If orderResponse.success Then
                ' args(2) and dbEngine select the data store. Initialize_Field_Values supplies a
                ' record with defaults before the fields below are set.
                Dim critDal As New CritItemsDAL(args(2), dbEngine)
                Dim newCritItem = critDal.Initialize_Field_Values
                newCritItem.TYPE = "Survey - " + partner
                newCritItem.NAMEADDRX = partner
                ' The order date is today's date formatted as month/day/year, with two-digit month
                ' and day. The due date is taken as the date picker's display text.
                newCritItem.ORDERDATE = Format(Now(), "MM/dd/yyyy")
                newCritItem.CRITDATE = uxNeedByDatePicker.Text
                newCritItem.NOTES = uxNotesTextBox.Text.Trim()
                newCritItem.OrderID = orderResponse.orderId
                ' AddRecord returns an Integer, and the record is keyed by the trimmed args(1),
                ' the same value sent as ClientFileNumber.
                Dim x As Integer = critDal.AddRecord(newCritItem, args(1).Trim)
                ' An Integer used as the If condition is True when nonzero, so any nonzero return
                ' code is reported. Zero is silent.
                If x Then MessageBox.Show("Error " & x.ToString & " adding record To required items.")
                MsgBox("Order Submitted Successfully", vbInformation, "Order Submitted")
                ' The IsBusy check keeps RunWorkerAsync from being started a second time while a
                ' run is already in progress.
                If Not _surveyDocuments.IsBusy Then _surveyDocuments.RunWorkerAsync()
            Else
                MsgBox("Error  " & orderResponse.ErrorMessage, vbCritical, "Error")
            End If
            Return
        ElseIf partner = "Exacta Lien Search" Then
            '#####################################################################################################################################
            '############################################    Exacta Lien Search Order Entry          #############################################
            '#####################################################################################################################################
            Try
                ' At least one of the three product checkboxes must be ticked. Returning here
                ' leaves the form open.
                If Not uxLienCodeSearchCheckBox.Checked AndAlso Not uxOpenPermitSearchCheckBox.Checked AndAlso Not uxAssociationEstoppelRequest.Checked Then
                    MessageBox.Show("You must Select a product type.")
                    Return
                End If


                ' The rush flags are sent as the literal strings YES or NO rather than as
                ' Booleans.
                Dim rush24 As String = "NO"
                If ux24HourRush.Checked Then rush24 = "YES"
                Dim rush48 As String = "NO"
                If ux48HourRush.Checked Then rush48 = "YES"
                Dim exactaProductName As String = String.Empty

                ' Select Case True takes the first Case whose condition is True. Example: lien and
                ' permit ticked, estoppel not ticked, matches the third case and gives the
                ' lien-with-permitting product name. Estoppel ticked together with either other
                ' box matches no case, so the product name stays empty.
                Select Case True
                    Case uxLienCodeSearchCheckBox.Checked AndAlso Not uxOpenPermitSearchCheckBox.Checked AndAlso Not uxAssociationEstoppelRequest.Checked
                        exactaProductName = "Lien Search With No Permitting Information"
                    Case Not uxLienCodeSearchCheckBox.Checked AndAlso uxOpenPermitSearchCheckBox.Checked AndAlso Not uxAssociationEstoppelRequest.Checked
                        exactaProductName = "Permitting ONLY Search"
                    Case uxLienCodeSearchCheckBox.Checked AndAlso uxOpenPermitSearchCheckBox.Checked AndAlso Not uxAssociationEstoppelRequest.Checked
                        exactaProductName = "Lien Search With Permitting Information"
                    Case Not uxLienCodeSearchCheckBox.Checked AndAlso Not uxOpenPermitSearchCheckBox.Checked AndAlso uxAssociationEstoppelRequest.Checked
                        exactaProductName = "Estoppel"
                End Select

                ' The whole order is carried in the query string built onto the path from
                ' APIFunctions.MakeRequestPath. The four email values pass through
                ' Uri.EscapeDataString, so characters such as @ and + stay part of their values.
                ' The other values are appended as entered.
                Dim request As WebRequest = WebRequest.Create(
                                                    APIFunctions.MakeRequestPath(
                                                    "LienSearch/Exacta/submitLienSearch?ccMasterId=" & ccMasterId &
                                                    "&clientid=" & clientId.ToString &
                                                    "&is24HourRush=" & rush24 &
                                                    "&is48HourRush=" & rush48 &
                                                    "&needByDate=" & uxNeedByDatePicker.Text &
                                                    "&notes=" & uxNotesTextBox.Text.Trim &
                                                    "&productName=" & exactaProductName &
                                                    "&purchaser=" & uxBuyerInfoTextBox.Text.Trim &
                                                    "&purchaserEmail=" & Uri.EscapeDataString(uxBuyerEmail.Text.Trim) &
                                                    "&sellerOwnerName=" & uxSellerInfoTextBox.Text.Trim &
                                                    "&sellerOwnerEmail=" & Uri.EscapeDataString(uxSellerEmail.Text.Trim) &
                                                    "&lenderName=" & uxLenderNameTextBox.Text.Trim &
                                                    "&listingAgent=" & uxListingAgent.Text.Trim &
                                                    "&sellingAgent=" & uxSellingAgent.Text.Trim &
                                                    "&userEmail=" & Uri.EscapeDataString(creds.userName) &
                                                    "&contactEmail=" & Uri.EscapeDataString(uxEmailTextBox.Text.Trim))
                                                    )
                request.Method = "Get"
                ' WebRequest.Timeout is in milliseconds, so 60000 allows 60 seconds for the call.
                request.Timeout = 60000
                request.ContentType = "application/json"
                Dim serializer As New System.Web.Script.Serialization.JavaScriptSerializer()
                ' Raising MaxJsonLength to Int32.MaxValue removes the serializer's default cap on
                ' the length of JSON it will read.
                serializer.MaxJsonLength = Int32.MaxValue
                Dim orderResponse As ExactaLienSearchResult
                ' GetResponse performs the call. The Using block disposes the reader once the body
                ' has been read into responseText.
                Using responseStream As StreamReader = New StreamReader(request.GetResponse.GetResponseStream)
                    Dim responseText As String = responseStream.ReadToEnd()
                    orderResponse = serializer.Deserialize(Of ExactaLienSearchResult)(responseText)
                End Using

                ' A non-empty errors string is treated as failure. The message is shown and no
                ' required item is recorded.
                If orderResponse.errors <> String.Empty Then
                    MessageBox.Show("Error submitting Exacta Lien Search." & vbNewLine & vbNewLine & orderResponse.errors, "Error")
                Else
                    Dim critDal As New CritItemsDAL(args(2), dbEngine)
                    Dim newCritItem = critDal.Initialize_Field_Values
                    newCritItem.TYPE = "Lien Search - Exacta"
                    newCritItem.NAMEADDRX = "Exacta Lien Search"
                    newCritItem.ORDERDATE = Format(Now(), "MM/dd/yyyy")
                    newCritItem.CRITDATE = uxNeedByDatePicker.Text
                    newCritItem.NOTES = uxNotesTextBox.Text.Trim()
                    ' StarsOrderID from the reply becomes the required item's OrderID.
                    newCritItem.OrderID = orderResponse.StarsOrderID
                    Dim x As Integer = critDal.AddRecord(newCritItem, args(1).Trim)
                    If x Then MessageBox.Show("Error  " & x.ToString & " adding record To required items.")
                End If
            Catch ex As Exception

            End Try

            ' This sits after the Try, so the document worker starts whether the submit succeeded,
            ' failed or threw. Only the product-type Return above skips it, and this branch never
            ' closes the form.
            If Not _lienSearchDocuments.IsBusy Then _lienSearchDocuments.RunWorkerAsync()
            Return

        End If

        ' Dictionary.Add throws on a duplicate key, so every label added below must be unique
        ' within one submit. Each label becomes a field in the emailed order.
        Dim BodyContent As New Dictionary(Of String, String)
        Dim partnerDisplayName As String = String.Empty

        Try
            ' Everything from building the body to handling the reply runs inside this Using, so
            ' the WaitCursor is disposed when the block ends, including on an exception or on the
            ' Return for a missing closing date.
            Using wc As New WaitCursor
                BodyContent.Add("Client Name", uxNameTextBox.Text)
                BodyContent.Add("Client Street", uxAgentStreetTextBox.Text)
                BodyContent.Add("Client City/State/Zip", uxAgentCityStateZipTextBox.Text)
                BodyContent.Add("Contact Name", uxContactTextBox.Text)
                BodyContent.Add("Contact Email", uxEmailTextBox.Text)
                BodyContent.Add("Client Phone", uxPhoneNumberTextBox.Text)
                BodyContent.Add("Client File Number", uxFileNumberTextBox.Text)
                BodyContent.Add("Closing Date", uxClosingDateDatePicker.Text)
                BodyContent.Add("Need By Date", uxNeedByDatePicker.Text)
                BodyContent.Add("Lender Name", uxLenderNameTextBox.Text)
                BodyContent.Add("Underwriter Name", uxUnderwriterNameTextBox.Text)
                BodyContent.Add("Listing Agent", uxListingAgent.Text)
                BodyContent.Add("Selling Agent", uxSellingAgent.Text)
                ' These fields are added only when their control is visible, so the body lists
                ' only what the current partner's layout shows.
                If uxOrderTypePanel.Visible Then BodyContent.Add("Order Type", uxOrderTypesDropDown.Text)
                If uxSalesPrice.Visible Then BodyContent.Add("Sales Price", uxSalesPrice.Text)
                If uxLoanAmount.Visible Then BodyContent.Add("Loan Amount", uxLoanAmount.Text)
                If uxSurveyPanel.Visible Then BodyContent.Add("Mortgage Type", uxMortgageTypeDropDown.Text)
                ' All three survey flags are added together, as YES or NO, whenever the boundary
                ' survey panel is visible.
                If uxBoundarySurveyPanel.Visible Then
                    If uxBoundarySurveyCheckBox.ToggleState = Enumerations.ToggleState.On Then
                        BodyContent.Add("Boundary Survey", "YES")
                    Else
                        BodyContent.Add("Boundary Survey", "NO")
                    End If
                    If uxElevationCertificate.ToggleState = Enumerations.ToggleState.On Then
                        BodyContent.Add("Elevation Certificate", "YES")
                    Else
                        BodyContent.Add("Elevation Certificate", "NO")
                    End If
                    If uxNotFloodZone.ToggleState = Enumerations.ToggleState.On Then
                        BodyContent.Add("Not In Flood Zone", "YES")
                    Else
                        BodyContent.Add("Not In Flood Zone", "NO")
                    End If
                End If
                If uxLakeRidgePanel.Visible Then
                    BodyContent.Add("Survey Type", uxSurveyTypeLakeRidgeDropDown.Text)
                End If
                ' The lien checkboxes are read through CheckState, while most other toggles use
                ' ToggleState. Both yield a YES or NO entry.
                If uxLienSearchPanel.Visible Then
                    If uxLienCodeSearchCheckBox.CheckState = CheckState.Checked Then
                        BodyContent.Add("Lien/Code Search", "YES")
                    Else
                        BodyContent.Add("Lien/Code Search", "NO")
                    End If
                    If uxOpenPermitSearchCheckBox.CheckState = CheckState.Checked Then
                        BodyContent.Add("Open Permit Search", "YES")
                    Else
                        BodyContent.Add("Open Permit Search", "NO")
                    End If
                    If uxAssociationEstoppelRequest.CheckState = CheckState.Checked Then
                        BodyContent.Add("Association Estoppel Request", "YES")
                    Else
                        BodyContent.Add("Association Estoppel Request", "NO")
                    End If
                End If
                ' Quote Only is added on every submit, whether or not its control is visible.
                If uxQuoteOnly.ToggleState = Enumerations.ToggleState.On Then
                    BodyContent.Add("For Quote Only", "YES")
                Else
                    BodyContent.Add("For Quote Only", "NO")
                End If
                If uxEliteSurveyPanel.Visible Then
                    If uxOtherSurveyCheckBox.ToggleState = Enumerations.ToggleState.On Then
                        BodyContent.Add("Other Survey", "YES")
                    Else
                        BodyContent.Add("Other Survey", "NO")
                    End If
                End If

                ' Each property record for the trimmed args(1) adds six keys with a running
                ' number. Example: two records give "Property Street 1" through "Parcel Id 1",
                ' then "Property Street 2" through "Parcel Id 2". With no records, no property
                ' keys are added.
                Dim propertyAccess As New PropertyDAL(args(2), dbEngine)
                Dim rsProperties As List(Of ccLink.PROPERTY) = propertyAccess.GetRecord(args(1).Trim)
                Dim i As Integer = 0
                For Each rs In rsProperties
                    i += 1
                    BodyContent.Add("Property Street " + i.ToString, rs.PROPSTREET)
                    BodyContent.Add("Property City " + i.ToString, rs.PROPCITY)
                    BodyContent.Add("Property State " + i.ToString, rs.PROPSTATE)
                    BodyContent.Add("Property Zip " + i.ToString, rs.PROPZIP)
                    BodyContent.Add("Property County " + i.ToString, rs.PROPCOUNTY)
                    BodyContent.Add("Parcel Id " + i.ToString, rs.PARCELID)
                Next
                BodyContent.Add("Access Code", uxAccessCode.Text)
                BodyContent.Add("Legal", uxLegalTextBox.Text)
                BodyContent.Add("Long Legal", uxLongLegalTextBox.Text)
                BodyContent.Add("Association Name(s)", uxSubcondoTextBox.Text)
                BodyContent.Add("Seller/Owner Name", uxSellerInfoTextBox.Text)
                BodyContent.Add("Seller/Owner Email", uxSellerEmail.Text)
                BodyContent.Add("Purchaser", uxBuyerInfoTextBox.Text)
                BodyContent.Add("Purchaser Email", uxBuyerEmail.Text)
                BodyContent.Add("Notes", uxNotesTextBox.Text)
                If uxDogs.CheckState = CheckState.Checked Then
                    BodyContent.Add("Dogs", "YES")
                Else
                    BodyContent.Add("Dogs", "NO")
                End If
                If uxGate.CheckState = CheckState.Checked Then
                    BodyContent.Add("Gate", "YES")
                Else
                    BodyContent.Add("Gate", "NO")
                End If
                ' The Rush Order field reflects only the 24-hour rush toggle.
                If ux24HourRush.ToggleState = Enumerations.ToggleState.On Then
                    BodyContent.Add("Rush Order", "YES")
                Else
                    BodyContent.Add("Rush Order", "NO")
                End If
                BodyContent.Add("Notification Received By", uxNotifyEmail.Text)

                Dim request As WebRequest = Nothing

                ' errorDesc starts as the success marker. Only the failure paths below and the
                ' Catch overwrite it with the error marker.
                errorDesc = "**SUCCESS**"
                ' Only one Case below runs, so this list holds just that branch's document ids.
                Dim DocumentIDList As New List(Of Long)
                ' section chooses the endpoint, the request and response types, and the
                ' required-item prefix. Any value other than the three named ones falls to Case
                ' Else.
                Select Case section
                    Case "Title"
                        partnerDisplayName = partner
                        request = WebRequest.Create(APIFunctions.MakeRequestPath("User/Title/EmailOrder"))
                        request.Method = "POST"
                        request.Timeout = 60000
                        request.ContentType = "application/json"

                        ' BodyContent is passed whole and serializes as a JSON object of
                        ' label-value pairs. The documentIDList property is filled after the
                        ' upload pass below.
                        Dim orderRequest As New TitleEmailOrderRequest With {
                            .ClientNo = args(0),
                                .FileNo = args(1).Trim,
                                .EmailID = creds.userName,
                                .TitlePartner = partner,
                                .BodyContent = BodyContent
                            }
                        ' This is the same selection and upload pass used by the first partner
                        ' branch. Uploads happen before the request is sent, so a failed send can
                        ' leave rows already uploaded and cleared.
                        For Each aRow As GridViewRowInfo In uxAttachDocumentsGridView.Rows
                            If aRow.Cells(0).Value <> 0 Then
                                Dim docid As Long = 0
                                If docsInCloud Then
                                    If aRow.Cells("DocumentId").Value = 0 Then
                                        docid = UploadDocument(aRow.Cells("Path").Value)
                                        DocumentIDList.Add(docid)
                                        aRow.Cells("DocumentId").Value = docid
                                        aRow.Cells(0).Value = 0
                                    Else
                                        docid = aRow.Cells("DocumentId").Value
                                        DocumentIDList.Add(docid)
                                        aRow.Cells(0).Value = 0
                                    End If
                                Else
                                    docid = UploadDocument(aRow.Cells("Path").Value)
                                    DocumentIDList.Add(docid)
                                    aRow.Cells("DocumentId").Value = docid
                                    aRow.Cells(0).Value = 0
                                End If
                            End If
                        Next
                        orderRequest.documentIDList = DocumentIDList

                        Dim serializer As New System.Web.Script.Serialization.JavaScriptSerializer()
                        serializer.MaxJsonLength = Int32.MaxValue
                        ' ContentLength must be the UTF-8 byte count, not the character count, and
                        ' it must be set before GetRequestStream opens the body. Example: "é" is
                        ' one character but two bytes.
                        Dim requestString As String = serializer.Serialize(orderRequest)
                        Dim byteArray As Byte() = Encoding.UTF8.GetBytes(requestString)
                        request.ContentLength = byteArray.Length
                        Using dataStream As Stream = request.GetRequestStream
                            dataStream.Write(byteArray, 0, byteArray.Length)
                        End Using
                        Dim orderResponse As New TitleEmailOrderResponse
                        ' A reply with a non-success HTTP status makes GetResponse throw, which
                        ' jumps to the Catch at the end without recording anything.
                        Using responseStream As StreamReader = New StreamReader(request.GetResponse.GetResponseStream)
                            Dim responseText As String = responseStream.ReadToEnd()
                            orderResponse = serializer.Deserialize(Of TitleEmailOrderResponse)(responseText)
                        End Using

                        ' All four response types are checked against the same
                        ' Result.Success value. On failure no required item is
                        ' logged.
                        If orderResponse.Result <> Result.Success Then
                            errorDesc = "**Error**"
                            MessageBox.Show("Could Not submit order." & vbNewLine & orderResponse.ErrorDescription)
                        Else

                            Dim critDal As New CritItemsDAL(args(2), dbEngine)
                            Dim newCritItem = critDal.Initialize_Field_Values
                            ' The required-item type is the fixed prefix plus the partner name, so
                            ' it reads "Title Search - " followed by that name.
                            newCritItem.TYPE = "Title Search - " + partnerDisplayName
                            newCritItem.NAMEADDRX = partnerDisplayName
                            newCritItem.ORDERDATE = Format(Now(), "MM/dd/yyyy")
                            newCritItem.CRITDATE = uxNeedByDatePicker.Text
                            newCritItem.NOTES = uxNotesTextBox.Text.Trim()
                            newCritItem.OrderID = orderResponse.orderId
                            Dim x As Integer = critDal.AddRecord(newCritItem, args(1).Trim)
                            If x Then MessageBox.Show("Error " & x.ToString & " adding record To required items.")
                        End If
                    Case "Survey"
                        ' partner is not a local variable, so rewriting this email-variant value
                        ' to its base name outlives the call. The request and the required item
                        ' carry the base name.
                        If partner = "TargetSurveyEmail" Then
                            partner = "TargetSurvey"
                        End If
                        partnerDisplayName = partner
                        request = WebRequest.Create(APIFunctions.MakeRequestPath("User/Survey/EmailOrder"))
                        request.Method = "POST"
                        request.Timeout = 60000
                        request.ContentType = "application/json"

                        ' This is the same shape as the title request, except the partner goes in
                        ' SurveyPartner and the reply is read as SurveyEmailOrderResponse.
                        Dim orderRequest As New SurveyEmailOrderRequest With {
                            .ClientNo = args(0),
                                .FileNo = args(1).Trim,
                                .EmailID = creds.userName,
                                .SurveyPartner = partner,
                                .BodyContent = BodyContent
                            }
                        For Each aRow As GridViewRowInfo In uxAttachDocumentsGridView.Rows
                            If aRow.Cells(0).Value <> 0 Then
                                Dim docid As Long = 0
                                If docsInCloud Then
                                    If aRow.Cells("DocumentId").Value = 0 Then
                                        docid = UploadDocument(aRow.Cells("Path").Value)
                                        DocumentIDList.Add(docid)
                                        aRow.Cells("DocumentId").Value = docid
                                        aRow.Cells(0).Value = 0
                                    Else
                                        docid = aRow.Cells("DocumentId").Value
                                        DocumentIDList.Add(docid)
                                        aRow.Cells(0).Value = 0
                                    End If
                                Else
                                    docid = UploadDocument(aRow.Cells("Path").Value)
                                    DocumentIDList.Add(docid)
                                    aRow.Cells("DocumentId").Value = docid
                                    aRow.Cells(0).Value = 0
                                End If
                            End If
                        Next
                        orderRequest.documentIDList = DocumentIDList

                        Dim serializer As New System.Web.Script.Serialization.JavaScriptSerializer()
                        serializer.MaxJsonLength = Int32.MaxValue
                        Dim requestString As String = serializer.Serialize(orderRequest)
                        Dim byteArray As Byte() = Encoding.UTF8.GetBytes(requestString)
                        request.ContentLength = byteArray.Length
                        Using dataStream As Stream = request.GetRequestStream
                            dataStream.Write(byteArray, 0, byteArray.Length)
                        End Using
                        Dim orderResponse As New SurveyEmailOrderResponse
                        Using responseStream As StreamReader = New StreamReader(request.GetResponse.GetResponseStream)
                            Dim responseText As String = responseStream.ReadToEnd()
                            orderResponse = serializer.Deserialize(Of SurveyEmailOrderResponse)(responseText)
                        End Using

                        If orderResponse.Result <> Result.Success Then
                            errorDesc = "**Error**"
                            MessageBox.Show("Could Not submit order." & vbNewLine & orderResponse.ErrorDescription)
                        Else

                            Dim critDal As New CritItemsDAL(args(2), dbEngine)
                            Dim newCritItem = critDal.Initialize_Field_Values
                            ' Survey required items use the "Survey - " prefix, the same prefix
                            ' the first partner branch writes.
                            newCritItem.TYPE = "Survey - " + partnerDisplayName
                            newCritItem.NAMEADDRX = partnerDisplayName
                            newCritItem.ORDERDATE = Format(Now(), "MM/dd/yyyy")
                            newCritItem.CRITDATE = uxNeedByDatePicker.Text
                            newCritItem.NOTES = uxNotesTextBox.Text.Trim()
                            newCritItem.OrderID = orderResponse.orderId
                            Dim x As Integer = critDal.AddRecord(newCritItem, args(1).Trim)
                            If x Then MessageBox.Show("Error " & x.ToString & " adding record To required items.")
                        End If
                    ' This section reuses LienSearchEmailOrderRequest for the body and
                    ' TitleEmailOrderResponse for the reply. On success it records no required
                    ' item; it only sets errorDesc and shows a message on failure.
                    Case "TitleCurative"
                        partnerDisplayName = partner
                        request = WebRequest.Create(APIFunctions.MakeRequestPath("User/TitleCurative/EmailTitleCurativeOrder"))
                        request.Method = "POST"
                        request.Timeout = 60000
                        request.ContentType = "application/json"

                        Dim orderRequest As New LienSearchEmailOrderRequest With {
                            .ClientNo = args(0),
                            .FileNo = args(1).Trim,
                            .EmailID = creds.userName,
                            .LienSearchPartner = partner,
                            .BodyContent = BodyContent
                            }
                        For Each aRow As GridViewRowInfo In uxAttachDocumentsGridView.Rows
                            If aRow.Cells(0).Value <> 0 Then
                                Dim docid As Long = 0
                                If docsInCloud Then
                                    If aRow.Cells("DocumentId").Value = 0 Then
                                        docid = UploadDocument(aRow.Cells("Path").Value)
                                        DocumentIDList.Add(docid)
                                        aRow.Cells("DocumentId").Value = docid
                                        aRow.Cells(0).Value = 0
                                    Else
                                        docid = aRow.Cells("DocumentId").Value
                                        DocumentIDList.Add(docid)
                                        aRow.Cells(0).Value = 0
                                    End If
                                Else
                                    docid = UploadDocument(aRow.Cells("Path").Value)
                                    DocumentIDList.Add(docid)
                                    aRow.Cells("DocumentId").Value = docid
                                    aRow.Cells(0).Value = 0
                                End If
                            End If
                        Next
                        orderRequest.documentIDList = DocumentIDList

                        Dim serializer As New System.Web.Script.Serialization.JavaScriptSerializer()
                        serializer.MaxJsonLength = Int32.MaxValue
                        Dim requestString As String = serializer.Serialize(orderRequest)
                        Dim byteArray As Byte() = Encoding.UTF8.GetBytes(requestString)
                        request.ContentLength = byteArray.Length
                        Using dataStream As Stream = request.GetRequestStream
                            dataStream.Write(byteArray, 0, byteArray.Length)
                        End Using
                        Dim orderResponse As New TitleEmailOrderResponse
                        Using responseStream As StreamReader = New StreamReader(request.GetResponse.GetResponseStream)
                            Dim responseText As String = responseStream.ReadToEnd()
                            orderResponse = serializer.Deserialize(Of TitleEmailOrderResponse)(responseText)
                        End Using

                        If orderResponse.Result <> Result.Success Then
                            errorDesc = "**Error**"
                            MessageBox.Show("Could Not submit order." & vbNewLine & orderResponse.ErrorDescription)
                        End If
                    Case Else
                        ' A closing date is required only when section is "Lien". An unset picker
                        ' is detected as DateTime.MinValue. The Return leaves the Using and Try
                        ' and skips Me.Close, so the form stays open for correction.
                        If section = "Lien" AndAlso uxClosingDateDatePicker.Value = DateTime.MinValue Then
                            MessageBox.Show("You must enter a closing Date.")
                            Return
                        End If
                        ' Every section other than the three named above posts to the lien search
                        ' email endpoint, with the partner name in LienSearchPartner.
                        request = WebRequest.Create(APIFunctions.MakeRequestPath("User/LienSearch/EmailOrder"))
                        request.Method = "POST"
                        request.Timeout = 60000
                        request.ContentType = "application/json"

                        Dim orderRequest As New LienSearchEmailOrderRequest With {
                            .ClientNo = args(0),
                                .FileNo = args(1).Trim,
                                .EmailID = creds.userName,
                                .LienSearchPartner = partner,
                                .BodyContent = BodyContent
                            }
                        For Each aRow As GridViewRowInfo In uxAttachDocumentsGridView.Rows
                            If aRow.Cells(0).Value <> 0 Then
                                Dim docid As Long = 0
                                If docsInCloud Then
                                    If aRow.Cells("DocumentId").Value = 0 Then
                                        docid = UploadDocument(aRow.Cells("Path").Value)
                                        DocumentIDList.Add(docid)
                                        aRow.Cells("DocumentId").Value = docid
                                        aRow.Cells(0).Value = 0
                                    Else
                                        docid = aRow.Cells("DocumentId").Value
                                        DocumentIDList.Add(docid)
                                        aRow.Cells(0).Value = 0
                                    End If
                                Else
                                    docid = UploadDocument(aRow.Cells("Path").Value)
                                    DocumentIDList.Add(docid)
                                    aRow.Cells("DocumentId").Value = docid
                                    aRow.Cells(0).Value = 0
                                End If
                            End If
                        Next
                        orderRequest.documentIDList = DocumentIDList

                        Dim serializer As New System.Web.Script.Serialization.JavaScriptSerializer()
                        serializer.MaxJsonLength = Int32.MaxValue
                        Dim requestString As String = serializer.Serialize(orderRequest)
                        Dim byteArray As Byte() = Encoding.UTF8.GetBytes(requestString)
                        request.ContentLength = byteArray.Length
                        Using dataStream As Stream = request.GetRequestStream
                            dataStream.Write(byteArray, 0, byteArray.Length)
                        End Using
                        ' The lien reply type is checked against the same Result.Success value.
                        ' Its orderId goes into the required item.
                        Dim orderResponse As New LienSearchEmailOrderResponse
                        Using responseStream As StreamReader = New StreamReader(request.GetResponse.GetResponseStream)
                            Dim responseText As String = responseStream.ReadToEnd()
                            orderResponse = serializer.Deserialize(Of LienSearchEmailOrderResponse)(responseText)
                        End Using


                        If orderResponse.Result <> Result.Success Then
                            errorDesc = "**Error**"
                            MessageBox.Show("Could Not submit order." & vbNewLine & orderResponse.ErrorDescription)
                        Else
                            Dim critDal As New CritItemsDAL(args(2), dbEngine)
                            Dim newCritItem = critDal.Initialize_Field_Values
                            ' The lien required-item type uses the partner name directly, so it
                            ' reads "Lien Search - " followed by that name.
                            newCritItem.TYPE = "Lien Search - " + partner
                            newCritItem.NAMEADDRX = partner
                            newCritItem.ORDERDATE = Format(Now(), "MM/dd/yyyy")
                            newCritItem.CRITDATE = uxNeedByDatePicker.Text
                            newCritItem.NOTES = uxNotesTextBox.Text.Trim()
                            newCritItem.OrderID = orderResponse.orderId
                            Dim x As Integer = critDal.AddRecord(newCritItem, args(1).Trim)
                            If x Then MessageBox.Show("Error " & x.ToString & " adding record To required items.")
                        End If
                End Select
            End Using
        Catch ex As Exception
            ' This catches any exception from the generic path, such as network and HTTP failures,
            ' a duplicate dictionary key, serialization or data-access errors. It shows the
            ' message and sets the error marker, and then the form still closes.
            MessageBox.Show("Could Not submit order." & vbNewLine & ex.Message)
            errorDesc = "**Error**"
        End Try
        ' The form closes after success and after a handled failure alike. Only the early Returns
        ' above keep it open.
        Me.Close()
    End Sub

End Class
