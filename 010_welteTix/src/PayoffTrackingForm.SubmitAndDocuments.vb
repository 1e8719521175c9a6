' Submits a payoff tracking order from this form and manages the documents attached to it. The
' submit handler checks the contact fields, then builds a label-to-value dictionary from the form,
' the existing mortgages and the parcel requirement text. It uploads the checked grid documents
' and posts everything as JSON to the PaymentTracking/EmailOrder endpoint. On a zero result it
' adds a required-items record through CritItemsDAL. The browse and file-selection handlers fill
' _docs, the list behind the attachment grid, and UploadDocument turns one grid path into a server
' document id. The two CellFormatting handlers change only appearance: file-type icons in one grid
' and image-only command buttons in the other.
Imports System.IO
Imports System.Web
Imports System.Web.Script.Serialization
Imports System.Net
Imports System.Text
Imports Telerik.WinControls.Enumerations
Imports Telerik.WinControls.UI

Partial Public Class PayoffTrackingForm
    Inherits Telerik.WinControls.UI.RadForm

#Region "Public attributes"
#End Region

#Region "Private attributes"
#End Region

    Private Sub uxSubmitPaymentTrackingButton_Click(sender As Object, e As EventArgs) Handles uxSubmitPaymentTrackingButton.Click
        Using New WaitCursor
            Try
                ' Nothing is sent unless name, email and phone all hold non-blank text. This early
                ' Return also skips Me.Close at the end, so the form stays open for correction.
                If uxContactTextBox.Text.Trim() = String.Empty OrElse uxEmailTextBox.Text.Trim() = String.Empty OrElse uxPhoneNumberTextBox.Text.Trim() = String.Empty Then
                    MessageBox.Show("Contact Name, Email, and Phone must be entered to submit the order.")
                    Return
                End If

                Dim uploadedDocs As New List(Of Long)
                ' Keys are the labels the server receives. Dictionary.Add throws on a duplicate
                ' key, so every key added below must be distinct, which is why the repeated
                ' contact and mortgage groups carry their index in the label.
                Dim bodyContent As New Dictionary(Of String, String)
                Dim referenceFileNumber As String = String.Empty
                bodyContent.Add("Client Name", uxNameTextBox.Text)
                bodyContent.Add("Client Street", uxAgentStreetTextBox.Text)
                bodyContent.Add("Client City/State/Zip", uxAgentCityStateZipTextBox.Text)
                bodyContent.Add("Contact Name", uxContactTextBox.Text)
                bodyContent.Add("Contact Email", uxEmailTextBox.Text)
                bodyContent.Add("Client Phone", uxPhoneNumberTextBox.Text)
                bodyContent.Add("Client File Number", uxFileNumberTextBox.Text)
                bodyContent.Add("Escrow Officer", uxEscrowOfficer.Text)
                bodyContent.Add("Closing Date", uxClosingDateDatePicker.Text)
                bodyContent.Add("Need By Date", uxNeedByDate.Text)
                ' The two check boxes are sent as the text YES or NO, never as booleans.
                If uxRefinance.ToggleState = ToggleState.On Then
                    bodyContent.Add("Refinance", "YES")
                Else
                    bodyContent.Add("Refinance", "NO")
                End If
                If uxSecuringCredit.ToggleState = ToggleState.On Then
                    bodyContent.Add("Mortgages Securing Credit Line", "YES")
                Else
                    bodyContent.Add("Mortgages Securing Credit Line", "NO")
                End If
                bodyContent.Add("Property Street", uxStreetTextBox.Text)
                bodyContent.Add("Property City", uxCityTextBox.Text)
                bodyContent.Add("Property State", uxStateTextBox.Text)
                bodyContent.Add("Property Zip", uxZipTextBox.Text)
                bodyContent.Add("Property County", uxCountyTextBox.Text)
                bodyContent.Add("Parcel Id", uxParcelIdTextBox.Text)
                bodyContent.Add("Legal", uxLegalTextBox.Text)
                bodyContent.Add("Seller/Owner Name", uxSellerInfoTextBox.Text)
                bodyContent.Add("Seller/Owner Email", uxSellerInfoEmail.Text)
                bodyContent.Add("Purchaser", uxBuyerInfoTextBox.Text)
                bodyContent.Add("Purchaser Email", uxBuyerInfoEmail.Text)
                bodyContent.Add("Notes", uxNotesTextBox.Text)
                ' Each additional-contact group is sent only when its name is non-blank. Type and
                ' email then go as typed, even if empty, while a blank name drops the whole group
                ' even when an email was entered.
                If uxAdditionalContactName1.Text.Trim() <> String.Empty Then
                    bodyContent.Add("Additional Contact Name 1", uxAdditionalContactName1.Text)
                    bodyContent.Add("Additional Contact Type 1", uxAdditionalContactType1.Text)
                    bodyContent.Add("Additional Contact Email 1", uxAdditionalContactEmail1.Text)
                End If
                If uxAdditionalContactName2.Text.Trim() <> String.Empty Then
                    bodyContent.Add("Additional Contact Name 2", uxAdditionalContactName2.Text)
                    bodyContent.Add("Additional Contact Type 2", uxAdditionalContactType2.Text)
                    bodyContent.Add("Additional Contact Email 2", uxAdditionalContactEmail2.Text)
                End If
                If uxAdditionalContactName3.Text.Trim() <> String.Empty Then
                    bodyContent.Add("Additional Contact Name 3", uxAdditionalContactName3.Text)
                    bodyContent.Add("Additional Contact Type 3", uxAdditionalContactType3.Text)
                    bodyContent.Add("Additional Contact Email 3", uxAdditionalContactEmail3.Text)
                End If
                If uxAdditionalContactName4.Text.Trim() <> String.Empty Then
                    bodyContent.Add("Additional Contact Name 4", uxAdditionalContactName4.Text)
                    bodyContent.Add("Additional Contact Type 4", uxAdditionalContactType4.Text)
                    bodyContent.Add("Additional Contact Email 4", uxAdditionalContactEmail4.Text)
                End If
                If uxAdditionalContactName5.Text.Trim() <> String.Empty Then
                    bodyContent.Add("Additional Contact Name 5", uxAdditionalContactName5.Text)
                    bodyContent.Add("Additional Contact Type 5", uxAdditionalContactType5.Text)
                    bodyContent.Add("Additional Contact Email 5", uxAdditionalContactEmail5.Text)
                End If

                ' The counter is incremented before use, so the first existing mortgage is
                ' labelled "Mortgage 1 ...", the second "Mortgage 2 ...", and so on.
                Dim existMortgageCounter As Integer = 0
                For Each element In ccFile.ExistMtg
                    existMortgageCounter += 1
                    bodyContent.Add($"Mortgage {existMortgageCounter.ToString} Mortgagee Name", element.MTGENAME)
                    bodyContent.Add($"Mortgage {existMortgageCounter.ToString} Mortgagor Name", element.MTGRNAME)
                    bodyContent.Add($"Mortgage {existMortgageCounter.ToString} Book/Instrument", element.MTGBOOKNO)
                    bodyContent.Add($"Mortgage {existMortgageCounter.ToString} Page", element.MTGPAGENO)
                    ' Amount and both dates are optional, and when null their keys are simply
                    ' absent. Example: 125000 formats as "$125,000.00", and 0.5 as "$.50" because
                    ' # shows no leading zero.
                    If element.MTGAMOUNT.HasValue Then
                        bodyContent.Add($"Mortgage {existMortgageCounter.ToString} Amount", element.MTGAMOUNT.Value.ToString("$###,###,###.00"))
                    End If
                    If element.MTGDATE.HasValue Then
                        Dim tempDate As String = element.MTGDATE.Value.ToString("MM/dd/yyyy")
                        bodyContent.Add($"Mortgage {existMortgageCounter.ToString} Dated", tempDate)
                    End If
                    If element.MTGRECDATE.HasValue Then
                        Dim tempDate As String = element.MTGRECDATE.Value.ToString("MM/dd/yyyy")
                        bodyContent.Add($"Mortgage {existMortgageCounter.ToString} Recording Date", tempDate)
                    End If
                    bodyContent.Add($"Mortgage {existMortgageCounter.ToString} Account No", element.MTGACCTNO)
                Next

                ' Picks the parcel text row of type CAR for the first property. SingleOrDefault
                ' gives Nothing when none match but throws when several do, and that exception,
                ' like an empty Property list, ends in the outer Catch.
                Dim prcl = (From r In ccFile.Parcel
                            Where r.TYPECODE = "CAR" AndAlso r.PROPID = ccFile.Property(0).PROPIDENT
                            Select r).SingleOrDefault()
                If prcl IsNot Nothing Then
                    ' The stored rich text is loaded into _textControl only so its Text property
                    ' yields plain text. The "[#]" markers in it are then turned into line breaks.
                    _textControl.Text = String.Empty
                    _textControl.Load(prcl.TEXT, TXTextControl.StringStreamType.RichTextFormat)
                    _textControl.SelectAll()
                    Dim formattedNotes As String = _textControl.Text
                    formattedNotes = formattedNotes.Replace("[#]", vbNewLine)
                    bodyContent.Add("Mortgage Requirements", formattedNotes)
                End If

                Dim request As WebRequest = Nothing
                ' Preset to success and switched to error on a non-zero result or any exception,
                ' so once validation has passed it reflects the outcome of this attempt.
                errorDesc = "**SUCCESS**"
                request = WebRequest.Create(APIFunctions.MakeRequestPath("User/PaymentTracking/EmailOrder"))
                request.Method = "POST"
                ' 60000 ms, that is 60 seconds, for the request and response calls below.
                request.Timeout = 60000
                request.ContentType = "application/json"
                Dim paymentTrackingEmailOrderRequest As New PaymentTrackingEmailOrderRequest
                With paymentTrackingEmailOrderRequest
                    .ClientNo = args(0)
                    .FileNo = args(1).Trim()
                    .EmailID = creds.userName
                    .PaymentTrackingPartner = partner
                    .BodyContent = bodyContent
                    .NeedByDate = uxNeedByDate.Value

                    ' Only rows whose first cell is non-zero are sent. With docsInCloud, a row
                    ' that already has a DocumentId reuses it; otherwise, and whenever docsInCloud
                    ' is False, the file at Path is uploaded and the new id is written back to the
                    ' row. Each sent row is then unchecked. If an upload throws, earlier uploads
                    ' stay done but no order is posted.
                    For Each row As GridViewRowInfo In uxAttachDocumentsGridView.Rows
                        If row.Cells(0).Value <> 0 Then       'Selected for submission
                            Dim cloudId As Long = 0
                            If docsInCloud Then
                                If row.Cells("DocumentId").Value = 0 Then
                                    cloudId = UploadDocument(row.Cells("Path").Value)
                                    uploadedDocs.Add(cloudId)
                                    row.Cells("DocumentId").Value = cloudId
                                    row.Cells(0).Value = 0
                                Else
                                    cloudId = row.Cells("DocumentId").Value
                                    uploadedDocs.Add(cloudId)
                                    row.Cells(0).Value = 0
                                End If
                            Else
                                cloudId = UploadDocument(row.Cells("Path").Value)
                                uploadedDocs.Add(cloudId)
                                row.Cells("DocumentId").Value = cloudId
                                row.Cells(0).Value = 0
                            End If
                        End If
                    Next
                    .documentIDList = uploadedDocs
                End With

                ' The raised limit lets large bodies, such as long notes or requirement text,
                ' serialize and deserialize without hitting the serializer's default length limit.
                Dim serializer As New JavaScriptSerializer With {.MaxJsonLength = Int32.MaxValue}
                Dim json As String = serializer.Serialize(paymentTrackingEmailOrderRequest)
                Dim byteArray As Byte() = Encoding.UTF8.GetBytes(json)
                ' The length is the UTF-8 byte count, not the character count, so non-ASCII text
                ' is measured correctly. It must be set before GetRequestStream is called.
                request.ContentLength = byteArray.Length
                Using dataStream As Stream = request.GetRequestStream()
                    dataStream.Write(byteArray, 0, byteArray.Length)
                End Using

                Dim fileResponse As New PaymentTrackingEmailOrderResponse
                ' GetResponse throws a WebException on HTTP error statuses, which the outer Catch
                ' reports.
                Using readStream As New StreamReader(request.GetResponse().GetResponseStream())
                    Dim line As String = readStream.ReadToEnd()
                    fileResponse = serializer.Deserialize(Of PaymentTrackingEmailOrderResponse)(line)
                End Using

                ' A non-zero Result is the server's failure signal. Only a zero result creates the
                ' required-items record.
                If fileResponse.Result <> 0 Then
                    errorDesc = "**ERROR**"
                    MessageBox.Show("Could not submit order." & vbCrLf & fileResponse.ErrorDescription)
                Else
                    Dim ci As New CritItemsDAL(args(2), dbEngine)
                    ' Starts from a record with default field values and fills in the order
                    ' details. Example: partner "X" gives the TYPE "Payoff Tracking - X". CRITDATE
                    ' takes the need-by picker's displayed text rather than its Value.
                    Dim dr As ccLink.CRITITEM = ci.Initialize_Field_Values()
                    dr.TYPE = "Payoff Tracking - " + partner
                    dr.NAMEADDRX = partner
                    dr.ORDERDATE = Format(Now(), "MM/dd/yyyy")
                    dr.CRITDATE = uxNeedByDate.Text
                    dr.NOTES = uxNotesTextBox.Text.Trim()
                    ' Stores the server's order id so the local record can be matched to the
                    ' submitted order.
                    dr.OrderID = fileResponse.orderID

                    ' AddRecord returns 0 on success. Any other number is shown as an error code,
                    ' but by this point the order itself has already been accepted.
                    Dim answer As Integer = ci.AddRecord(dr, args(1).Trim())
                    If answer <> 0 Then MessageBox.Show("Error " + answer.ToString() + " adding record To required items.")
                End If

            Catch ex As Exception
                MessageBox.Show("Could not submit order." & vbCrLf & ex.Message)
                errorDesc = "**ERROR**"
            End Try
        End Using
        ' Runs after success, server failure or exception alike. Only the validation Return keeps
        ' the form open.
        Me.Close()
    End Sub

    Private Sub uxUploadDocumentsButton_Click(sender As Object, e As EventArgs) Handles uxUploadDocumentsButton.Click
        ' Browsing starts in the folder built from args(2), "Archive Documents\" and the trimmed
        ' file number passed through ValidFileName.
        HelperFunctions.DocumentsBrowse(OpenFileDialog1, args(2) + "Archive Documents\" + HelperFunctions.ValidFileName(args(1).Trim()))
    End Sub
    Private Sub OpenFileDialog1_FileOk(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles OpenFileDialog1.FileOk
        ' DocumentsSelected receives the current list and its result replaces _docs.
        _docs = HelperFunctions.DocumentsSelected(OpenFileDialog1, _docs)
        uxAttachDocumentsGridView.AutoGenerateColumns = False
        ' Clearing DataSource first makes the grid rebind even when _docs is the same list object
        ' as before.
        uxAttachDocumentsGridView.DataSource = Nothing
        uxAttachDocumentsGridView.DataSource = _docs
        ' Guards ChildRows(0), which does not exist for an empty list; otherwise the first row
        ' becomes current.
        If _docs.Count > 0 Then
            uxAttachDocumentsGridView.ChildRows(0).IsCurrent = True
        End If
        HelperFunctions.ResizeGridColumns(uxAttachDocumentsGridView)
    End Sub

    ''' <summary>
    ''' The upload dialog is modal, and the id is then looked up by file name alone. If the lookup
    ''' throws, the message is shown and the exception is passed on to the caller.
    ''' </summary>
    Private Function UploadDocument(docName As String) As Long
        Dim uploadedDocument As Long = 0
        Try
            ' The dialog is given the credentials, full path, clientId and ccMasterId before it is
            ' shown, and Using disposes it once it closes.
            Using uploadDocument1 As New RadForm1
                uploadDocument1.creds = creds
                uploadDocument1.uploadDocumentFullName = docName
                uploadDocument1.clientId = clientId
                uploadDocument1.ccMasterId = ccMasterId
                uploadDocument1.ShowDialog()
            End Using
            ' Example: the path C:\Docs\deed.pdf is queried as deed.pdf, along with args(0), the
            ' trimmed args(1) and the user's credentials.
            uploadedDocument = APIFunctions.GetDocumentIdByName(args(0), args(1).Trim(), IO.Path.GetFileName(docName), creds.userName, creds.userPassword)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            ' A bare Throw keeps the original stack trace. Called from the submit handler, the
            ' user then sees this message and that handler's "Could not submit order" message.
            Throw
        End Try
        Return uploadedDocument
    End Function

    Private Sub uxAttachDocumentsGridView_CellFormatting(sender As Object, e As CellFormattingEventArgs) Handles uxAttachDocumentsGridView.CellFormatting
        ' Path.GetExtension returns the extension with its dot, or an empty string when there is
        ' none. Example: "report.pdf" gives ".pdf", while "README" gives "", which the check turns
        ' into ".", so all extensionless files share one icon key.
        If e.Column.Name = "DocName" Then
            Dim extension As String = IO.Path.GetExtension(e.CellElement.Text)
            If extension.IndexOf(".") = -1 Then
                extension = "." + extension
            End If
            ' Icons are cached in ImageList1 by extension, so the icon lookup runs once per
            ' distinct extension.
            If Not ImageList1.Images.ContainsKey(extension) Then
                ImageList1.Images.Add(extension, IconClass.GetSmallIconFromExtension(extension).ToBitmap())
            End If
            e.CellElement.Image = ImageList1.Images(extension)
            e.CellElement.ImageAlignment = ContentAlignment.MiddleLeft
            e.CellElement.TextImageRelation = TextImageRelation.ImageBeforeText
        Else
            ' The grid reuses cell elements across columns while scrolling, so other cells must
            ' clear these locally set values or they would show a stale icon.
            e.CellElement.ResetValue(LightVisualElement.ImageProperty, Telerik.WinControls.ValueResetFlags.Local)
            e.CellElement.ResetValue(LightVisualElement.ImageAlignmentProperty, Telerik.WinControls.ValueResetFlags.Local)
            e.CellElement.ResetValue(LightVisualElement.TextImageRelationProperty, Telerik.WinControls.ValueResetFlags.Local)
        End If
    End Sub

    Private Sub uxPaymentTrackingOrdersGridView_CellFormatting(sender As Object, e As CellFormattingEventArgs) Handles uxPaymentTrackingOrdersGridView.CellFormatting
        If e.CellElement.[GetType]() = GetType(GridCommandCellElement) Then
            Dim commandCell As GridCommandCellElement = TryCast(e.CellElement, GridCommandCellElement)

            ' Only command cells whose button carries an image lose their fill and border, so they
            ' draw as a bare icon. Text-only buttons keep their normal look.
            If commandCell IsNot Nothing AndAlso DirectCast(e.CellElement.Children(0), RadButtonElement).Image IsNot Nothing Then
                commandCell.CommandButton.ButtonFillElement.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
                commandCell.CommandButton.BorderElement.Visibility = Telerik.WinControls.ElementVisibility.Collapsed

            End If

        End If
    End Sub

End Class
