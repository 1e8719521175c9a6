' Lets a user edit and resubmit an existing signing order. On load, the form lists the saved
' documents for the file and fetches the prior order from NLGetOrderDataByOrderID to prefill the
' signing location, time, delivery mode and service type. It then fetches the notary list to show
' the agency whose id matches the order's agency_id, so the order fetch must come first.
' Submitting validates the form, uploads or reuses ids for checked documents and posts everything
' to NLUpdateOrder, closing the form on success. Each web call posts a JSON body built with
' JavaScriptSerializer and reads a JSON reply with a success flag, and failures are shown in a
' message box.
Imports System.Windows.Forms

Public Class NotaryLoopUpdate
    ''' <summary>
    ''' Must be set before the form loads: index 0 is sent as the client number, index 1 (trimmed)
    ''' as the file number, and index 2 is used as a folder path prefix for saved and archived
    ''' documents.
    ''' </summary>
    Public args() As String
    Public Command As String = String.Empty
    ''' <summary>
    ''' Identifies the order being updated and is sent both when fetching the prior order and when
    ''' posting the update.
    ''' </summary>
    Public orderID As String
    Dim _notaries As List(Of Notary)
    ''' <summary>
    ''' Set to the error marker after failed web calls; within this class it is only assigned, never
    ''' read.
    ''' </summary>
    Public errorDesc As String = "**ERROR**"
    ''' <summary>
    ''' Passed to the saved-document lookup and, on submit, decides whether a row that already holds
    ''' a document id is reused instead of uploaded again.
    ''' </summary>
    Public docsInCloud As Boolean = False
    Dim partner As String = "NotaryLoop"
    Public ccMasterId As Long = 0
    Public clientId As Integer = 0
    ''' <summary>
    ''' Its userName goes into every request as emailID, and userName and userPassword are used for
    ''' the document id lookup; if it is Nothing when the form loads, the calls throw and only the
    ''' message box appears.
    ''' </summary>
    Public creds As welteTix.Models.Credentials.LinkCredentials = Nothing
    Public credsCollab As welteTix.Models.Credentials.StoredCredentialResponse = Nothing
    ''' <summary>
    ''' Rows bound to the attachment grid, replaced by the saved-document list on load and by the
    ''' merged selection after each file pick.
    ''' </summary>
    Private _docs As New List(Of AttachDocuments)
    ''' <summary>
    ''' Taken from the prior order, matched against notary ids in LoadNotaryAddress and sent back
    ''' unchanged on submit.
    ''' </summary>
    Private agency_id As String

    Private Sub NotaryLoopUpdate_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Using New WaitCursor
            Try
                Me.uxSigningTime.Format = DateTimePickerFormat.Custom
                Me.uxSigningTime.CustomFormat = "hh:mm tt"
                Me.uxSigningTime.ShowUpDown = True
                ' Values 1 to 3 must exist before GetOrderRequestContent sets SelectedValue from
                ' document_delivery_type, or the stored mode would not be selected.
                Me.UxDocsDeliveredBy.Items.Add(New Telerik.WinControls.UI.RadListDataItem("Integration", "1"))
                Me.UxDocsDeliveredBy.Items.Add(New Telerik.WinControls.UI.RadListDataItem("Email", "2"))
                Me.UxDocsDeliveredBy.Items.Add(New Telerik.WinControls.UI.RadListDataItem("Carrier Service", "3"))

                ' Loads previously saved documents for this client and file into the grid before
                ' the order data is fetched.
                Me._docs = HelperFunctions.GetSavedDocuments(Me.clientId, Me.ccMasterId, Me.args(2), Me.args(1).Trim(), Me.docsInCloud, Me.uxAttachDocumentsGridView)
                Me.GetOrderRequestContent()
                ' Must follow GetOrderRequestContent, which sets the agency_id used to pick the
                ' notary address.
                Me.LoadNotaryAddress()
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End Using
    End Sub
    ''' <summary>
    ''' Posts the client number, file number, user email and order id with requestType Update, then
    ''' splits the returned history: document entries are joined one per line into uxDocsSent, and
    ''' the last non-document entry, whose requestContent is itself JSON, is parsed to prefill the
    ''' fields.
    ''' </summary>
    Private Sub GetOrderRequestContent()
        Try
            Dim request As System.Net.WebRequest = System.Net.WebRequest.Create(APIFunctions.MakeRequestPath("TelteNexApi/NLGetOrderDataByOrderID"))

            request.Method = "POST"
            request.Timeout = 60000
            request.ContentType = "application/json"

            Dim data As New NLSubmitSigningOrderRequest
            data.ClientNo = args(0)
            data.fileNo = args(1).Trim()
            data.emailID = creds.userName.Trim()
            data.OrderID = orderID
            data.requestType = "Update"

            Dim serializer As New System.Web.Script.Serialization.JavaScriptSerializer
            serializer.MaxJsonLength = Int32.MaxValue
            Dim json As String = serializer.Serialize(data)

            Dim byteArray() As Byte = System.Text.Encoding.UTF8.GetBytes(json)

            request.ContentLength = byteArray.Length
            Using oStream As IO.Stream = request.GetRequestStream()
                oStream.Write(byteArray, 0, byteArray.Length)
            End Using
            Dim logJson As String = String.Empty
            Dim responseData As NLOrderContentResponse
            ' GetResponse throws on an HTTP error status, which lands in the Catch below.
            Using sr As New System.IO.StreamReader(request.GetResponse.GetResponseStream)
                logJson = sr.ReadToEnd
                responseData = serializer.Deserialize(Of NLOrderContentResponse)(logJson)
            End Using

            If responseData.success Then
                Dim sb As New System.Text.StringBuilder
                Dim NLOrderHistory As New NLOrderHistory
                ' Each non-document entry overwrites the previous one, so with several the last in
                ' list order is used.
                For Each item As NLOrderHistory In responseData.orderHistory
                    If item.isDocument = False Then
                        NLOrderHistory = item
                    Else
                        sb.Append(item.requestContent).Append(vbNewLine)

                    End If
                Next
                Me.uxDocsSent.Text = sb.ToString
                Dim NLOrderContent As NLOrderContent = serializer.Deserialize(Of NLOrderContent)(NLOrderHistory.requestContent)
                Me.agency_id = NLOrderContent.agency_id
                ' Stored as city,state with no space, the form the submit handler splits on.
                Me.uxSigningCityState.Text = NLOrderContent.signing_address_data.city + "," + NLOrderContent.signing_address_data.state
                Me.uxSigningZip.Text = NLOrderContent.signing_address_data.zip
                Me.UxDocsDeliveredBy.SelectedValue = NLOrderContent.document_delivery_type
                Me.uxsigningAddress.Text = NLOrderContent.signing_address_data.address
                ' Skips unset times: a missing timestamp or one equal to DateTime.MinValue leaves
                ' both pickers at their defaults.
                If NLOrderContent.signing_timestamp IsNot Nothing AndAlso DateTime.Compare(Convert.ToDateTime(NLOrderContent.signing_timestamp), DateTime.MinValue) <> 0 Then
                    ' The date picker takes only the date part, while the time picker takes the
                    ' full value and shows it as hh:mm tt.
                    Me.uxSigningDate.Value = Convert.ToDateTime(NLOrderContent.signing_timestamp).Date
                    Me.uxSigningTime.Value = Convert.ToDateTime(NLOrderContent.signing_timestamp)
                End If
                ' A borrower_data block selects the first service option; its absence selects the
                ' second.
                If NLOrderContent.borrower_data IsNot Nothing Then

                    uxSigningServiceFor.SelectedIndex = 0
                Else
                    uxSigningServiceFor.SelectedIndex = 1
                End If

            Else
                ' A failure reply leaves the fields unfilled and agency_id unset, so no notary
                ' address matches later.
                MessageBox.Show("Error getting the prior order info" + vbCrLf + responseData.ErrorMessage)
            End If
        Catch ex As Exception
            MessageBox.Show("Error getting the prior order info" + vbCrLf + ex.Message)
            errorDesc = "**ERROR**"
        End Try
    End Sub
    Private Sub uxUploadDocuments_Click(sender As Object, e As EventArgs) Handles uxUploadDocuments.Click
        ' Opens the file dialog in this file's Archive Documents folder, with the file number made
        ' into a valid file name.
        HelperFunctions.DocumentsBrowse(Me.OpenFileDialog1, Me.args(2) + "Archive Documents\" + HelperFunctions.ValidFileName(Me.args(1).Trim()))
    End Sub
    Private Sub OpenFileDialog1_FileOk(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles OpenFileDialog1.FileOk
        ' Merges the chosen files into the list, then clears DataSource before rebinding so the
        ' grid picks up the changed list.
        Me._docs = HelperFunctions.DocumentsSelected(Me.OpenFileDialog1, Me._docs)
        Me.uxAttachDocumentsGridView.AutoGenerateColumns = False
        Me.uxAttachDocumentsGridView.DataSource = Nothing
        Me.uxAttachDocumentsGridView.DataSource = Me._docs
        If Me._docs.Count > 0 Then
            ' Makes the first row current so the grid has a selection after rebinding.
            Me.uxAttachDocumentsGridView.ChildRows(0).IsCurrent = True
        End If
        HelperFunctions.ResizeGridColumns(Me.uxAttachDocumentsGridView)
    End Sub
    ''' <summary>
    ''' Uploads one file through the modal RadForm1 dialog, then looks up its cloud id by the bare
    ''' file name for this client and file number; returns 0 if either step throws.
    ''' </summary>
    Private Function UploadDocument(docName As String) As Long
        Dim documentId As Long = 0
        Try
            'upload the document to our cloud
            Using uploader As RadForm1 = New RadForm1
                uploader.creds = Me.creds
                uploader.uploadDocumentFullName = docName
                'Lets get the ccMasterID
                uploader.ccMasterId = Me.ccMasterId
                uploader.clientId = Me.clientId
                uploader.ShowDialog()
            End Using


            'Get the document Id from Cloud
            documentId = APIFunctions.GetDocumentIdByName(Me.args(0), Me.args(1).Trim(), System.IO.Path.GetFileName(docName), creds.userName, creds.userPassword)


        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        Return documentId
    End Function

    ''' <summary>
    ''' Submit handler: runs only when ValidateForm passes, collects ids for checked grid rows,
    ''' posts the update to NLUpdateOrder and closes the form only on a success reply.
    ''' </summary>
    Private Sub RadButton2_Click(sender As Object, e As EventArgs) Handles RadButton2.Click
        Using New WaitCursor
            Try

                If ValidateForm() Then

                    Dim request As System.Net.WebRequest = Nothing
                    Dim documentIds As List(Of Long) = New List(Of Long)

                    request = System.Net.WebRequest.Create(APIFunctions.MakeRequestPath("TelteNexApi/NLUpdateOrder"))
                    request.Method = "POST"
                    request.Timeout = 60000
                    request.ContentType = "application/json"
                    ' The city/state text is expected as city,state, so "Town,ST" gives city Town
                    ' and state ST; text without a comma makes index 1 throw, and the Catch shows
                    ' the message.
                    Dim cityStateParts As String() = Me.uxSigningCityState.Text.Split(","c)
                    Dim data As New NLSubmitSigningOrderRequest
                    With data
                        data.agency_id = agency_id
                        data.OrderID = Me.orderID
                        data.ClientNo = args(0)
                        data.emailID = Me.creds.userName
                        data.fileNo = args(1)
                        ' The chosen delivery mode text is appended to the notes as well as sent
                        ' in DocumentDeliveredthrough.
                        data.Notes = Me.UxNotes.Text + vbNewLine + "Document Delivery Mode: " + UxDocsDeliveredBy.SelectedItem.Text
                        data.signingAddress = Me.uxsigningAddress.Text
                        data.signingCity = cityStateParts(0)
                        data.signingState = cityStateParts(1)
                        data.signingZip = Me.uxSigningZip.Text
                        ' Combines the date picker's date with the time picker's clock time as
                        ' MM/dd/yyyy hh:mm tt, so a 2:30 PM time ends in 02:30 PM.
                        data.signing_timestamp = Me.uxSigningDate.Value.Date.ToString("MM/dd/yyyy") + " " + Me.uxSigningTime.Value.ToString("hh:mm tt")
                        ' Sends the display text such as Email, not the 1 to 3 value used when
                        ' loading.
                        data.DocumentDeliveredthrough = UxDocsDeliveredBy.Text
                        data.SigningServiceFor = uxSigningServiceFor.SelectedItem.Text


                        For Each row As Telerik.WinControls.UI.GridViewRowInfo In Me.uxAttachDocumentsGridView.Rows
                            ' Column 0 is the check flag and only checked rows are handled; column
                            ' 2 holds the file path and column 3 the cloud document id.
                            If row.Cells(0).Value <> 0 Then
                                Dim documentId As Long = 0
                                If Me.docsInCloud Then
                                    If row.Cells(3).Value = 0 Then 'DocumentId cell
                                        documentId = UploadDocument(row.Cells(2).Value)
                                        ' Each handled row gets its id stored and its check
                                        ' cleared, so a later click neither uploads it again nor
                                        ' sends it again. A row whose upload returned 0 stays
                                        ' checked and is not sent.
                                        If documentId <> 0 Then
                                            documentIds.Add(documentId)
                                            row.Cells(3).Value = documentId
                                            row.Cells(0).Value = 0
                                        End If
                                    Else
                                        ' Already in the cloud, so the saved id is reused without
                                        ' uploading.
                                        documentId = row.Cells(3).Value
                                        documentIds.Add(documentId)
                                        row.Cells(0).Value = 0

                                    End If
                                Else
                                    'Lets try to upload the document into the cloud
                                    documentId = UploadDocument(row.Cells(2).Value)
                                    ' Without cloud storage every checked row is uploaded, even if
                                    ' column 3 already holds an id; a zero result leaves the row
                                    ' checked and unsent.
                                    If documentId <> 0 Then
                                        documentIds.Add(documentId)
                                        row.Cells(3).Value = documentId
                                        row.Cells(0).Value = 0
                                    End If
                                End If
                            End If
                        Next
                        ' Holds only nonzero ids; an empty list is sent when no row is checked.
                        data.documentStorageID = documentIds
                    End With

                    Dim serializer As New System.Web.Script.Serialization.JavaScriptSerializer
                    serializer.MaxJsonLength = Int32.MaxValue
                    Dim json As String = serializer.Serialize(data)

                    Dim byteArray() As Byte = System.Text.Encoding.UTF8.GetBytes(json)

                    request.ContentLength = byteArray.Length
                    Using oStream As IO.Stream = request.GetRequestStream()
                        oStream.Write(byteArray, 0, byteArray.Length)
                    End Using
                    Dim responseData As New Response
                    Using sr As New System.IO.StreamReader(request.GetResponse.GetResponseStream)
                        Dim logJson As String = sr.ReadToEnd
                        responseData = serializer.Deserialize(Of Response)(logJson)
                    End Using

                    ' On failure the form stays open for another try, but the rows handled above
                    ' are already unchecked.
                    If responseData.success = False Then
                        errorDesc = " **ERROR**"
                        MessageBox.Show("Error Submiting signing order" + vbCrLf + responseData.ErrorMessage)
                    Else
                        MessageBox.Show("Order update submitted successfully")
                        Me.Close()

                    End If
                End If

            Catch ex As Exception
                MessageBox.Show(ex.Message)
                errorDesc = "**ERROR**"
            End Try
        End Using
    End Sub
    ''' <summary>
    ''' Requires zip and city/state text and a selected delivery mode; because the checks are
    ''' chained with ElseIf, only the first missing item is named.
    ''' </summary>
    Private Function ValidateForm() As Boolean
        Dim errorMessage As String = String.Empty

        ' UxSigningZip_TextChanged clears city/state for a short or unknown zip, which this check
        ' then rejects.
        If uxSigningZip.Text = String.Empty OrElse Me.uxSigningCityState.Text = String.Empty Then
            errorMessage = "valid ZipCode"
        ElseIf Me.UxDocsDeliveredBy.SelectedItem Is Nothing OrElse Me.UxDocsDeliveredBy.SelectedItem.Text = String.Empty Then
            If errorMessage = String.Empty Then
                errorMessage = "Document delivery mode"
            Else
                errorMessage = "and Document delivery mode"
            End If

        End If

        If errorMessage IsNot "" Then
            MessageBox.Show("Please enter " + errorMessage)
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Posts the user email and client id to NLGetNotaries and shows the address of the agency
    ''' whose na_id equals agency_id; if none matches, uxAddress keeps its previous text, and if
    ''' several match the last wins.
    ''' </summary>
    Public Sub LoadNotaryAddress()
        Dim request As System.Net.WebRequest = Nothing

        Try

            request = System.Net.WebRequest.Create(APIFunctions.MakeRequestPath("TelteNexApi/NLGetNotaries"))

            request.Method = "POST"
            request.Timeout = 60000
            request.ContentType = "application/json"
            Dim data As New NLGetNotariesRequest
            data.emailID = creds.userName
            data.ClientID = clientId
            Dim serializer As New System.Web.Script.Serialization.JavaScriptSerializer
            serializer.MaxJsonLength = Int32.MaxValue
            Dim json As String = serializer.Serialize(data)

            Dim byteArray() As Byte = System.Text.Encoding.UTF8.GetBytes(json)

            request.ContentLength = byteArray.Length
            Using oStream As IO.Stream = request.GetRequestStream()
                oStream.Write(byteArray, 0, byteArray.Length)
            End Using
            Dim responseData As New NLGetNotariesResponse
            Using sr As New System.IO.StreamReader(request.GetResponse.GetResponseStream)
                Dim logJson As String = sr.ReadToEnd
                responseData = serializer.Deserialize(Of NLGetNotariesResponse)(logJson)
            End Using

            If responseData.success Then
                ' Kept in _notaries; an empty list is reported as no notaries assigned.
                _notaries = responseData.notaries
                If _notaries.Count > 0 Then
                    For Each item As Notary In _notaries
                        If item.na_id = Me.agency_id Then
                            ' Builds markup the label renders: bold agency name, street lines,
                            ' then city, state and zip, then phone and email with bold captions;
                            ' city Town, state ST, zip 12345 gives the line Town ST,12345.
                            Dim sb As New System.Text.StringBuilder
                            sb.Append("<html><b>" + item.agency_name + "</b>").Append(vbNewLine)
                            sb.Append(item.agency_address).Append(vbNewLine)
                            If Not String.IsNullOrEmpty(item.agency_address2) Then
                                sb.Append(item.agency_address2).Append(vbNewLine)
                            End If
                            sb.Append(item.agency_city).Append(" ").Append(item.agency_state).Append(",").Append(item.agency_zip).Append(vbNewLine)
                            sb.Append("<b>Phone :</b>").Append(item.agency_phone).Append(vbNewLine)
                            sb.Append("<b>Email :</b>").Append(item.agency_email).Append("</html>").Append(vbNewLine)
                            Me.uxAddress.Text = sb.ToString
                        End If
                    Next
                Else
                    errorDesc = "**ERROR**"
                    MessageBox.Show("No Notaries are assigned to your company. Please contact teltenex.")
                End If
            Else
                errorDesc = " **ERROR**"
                MessageBox.Show("Could not load Notaries" + vbCrLf + responseData.ErrorMessage)
            End If
        Catch ex As Exception
            MessageBox.Show("Could not load Notaries" + vbCrLf + ex.Message)
            errorDesc = "**ERROR**"
        End Try

    End Sub

    ''' <summary>
    ''' Looks up city and state once the trimmed zip reaches five characters and fills
    ''' uxSigningCityState from the first match as CITY,STATE; shorter input clears it.
    ''' </summary>
    Private Sub UxSigningZip_TextChanged(sender As Object, e As EventArgs)
        If Me.uxSigningZip.Text.Trim().Length >= 5 Then
            Dim request As System.Net.WebRequest = Nothing
            Try
                request = System.Net.WebRequest.Create(APIFunctions.MakeRequestPath("TelteNexApi/GetCountyInfoByZipCode"))
                request.Method = "POST"
                request.Timeout = 60000
                request.ContentType = "application/json"
                Dim data As New ZipCodeRequest
                ' Sends the untrimmed text, although the length test above trims it.
                data.ZipCode = Me.uxSigningZip.Text
                Dim serializer As New System.Web.Script.Serialization.JavaScriptSerializer
                serializer.MaxJsonLength = Int32.MaxValue
                Dim json As String = serializer.Serialize(data)

                Dim byteArray() As Byte = System.Text.Encoding.UTF8.GetBytes(json)

                request.ContentLength = byteArray.Length
                Dim zipCodes As List(Of ZIPCODE)
                Using oStream As IO.Stream = request.GetRequestStream()
                    oStream.Write(byteArray, 0, byteArray.Length)
                End Using
                Using sr As New System.IO.StreamReader(request.GetResponse.GetResponseStream)
                    Dim logJson As String = sr.ReadToEnd
                    zipCodes = serializer.Deserialize(Of List(Of ZIPCODE))(logJson)
                End Using

                ' An empty or null result clears city/state, so ValidateForm will reject the form.
                If zipCodes Is Nothing OrElse zipCodes.Count = 0 Then
                    Me.uxSigningCityState.Text = String.Empty
                    MessageBox.Show("Invalid ZipCode. Please verify")
                Else
                    Me.uxSigningCityState.Text = zipCodes(0).CITY + "," + zipCodes(0).STATE
                End If
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        Else
            Me.uxSigningCityState.Text = String.Empty
        End If
    End Sub
    ''' <summary>
    ''' Shows a file-type icon before each document name, cached in ImageList1 by extension so each
    ''' icon is built once.
    ''' </summary>
    Private Sub uxAttachDocumentsGridView_CellFormatting(sender As Object, e As Telerik.WinControls.UI.CellFormattingEventArgs) Handles uxAttachDocumentsGridView.CellFormatting
        If e.Column.Name = "DocName" Then
            Dim extension = System.IO.Path.GetExtension(e.CellElement.Text)
            ' Keeps a leading dot on the cache key; a name without an extension gives an empty
            ' string and so the key ".".
            If extension.IndexOf(".") = -1 Then
                extension = "." & extension
            End If
            If Not ImageList1.Images.ContainsKey(extension) Then
                ImageList1.Images.Add(extension, IconClass.GetSmallIconFromExtension(extension).ToBitmap)
            End If
            CType(e.CellElement, Telerik.WinControls.UI.LightVisualElement).Image = ImageList1.Images(extension)
            CType(e.CellElement, Telerik.WinControls.UI.LightVisualElement).ImageAlignment = ContentAlignment.MiddleLeft
            CType(e.CellElement, Telerik.WinControls.UI.LightVisualElement).TextImageRelation = TextImageRelation.ImageBeforeText
        Else
            ' Other columns reset the image settings so a reused cell element does not keep a
            ' document icon.
            e.CellElement.ResetValue(Telerik.WinControls.UI.LightVisualElement.ImageProperty, CType(32, Telerik.WinControls.ValueResetFlags))
            e.CellElement.ResetValue(Telerik.WinControls.UI.LightVisualElement.ImageAlignmentProperty, CType(32, Telerik.WinControls.ValueResetFlags))
            e.CellElement.ResetValue(Telerik.WinControls.UI.LightVisualElement.TextImageRelationProperty, CType(32, Telerik.WinControls.ValueResetFlags))
        End If
    End Sub


    Private Sub uxSigningServiceFor_SelectedIndexChanged(sender As Object, e As Telerik.WinControls.UI.Data.PositionChangedEventArgs) Handles uxSigningServiceFor.SelectedIndexChanged
    End Sub
    ''' <summary>
    ''' Gives each drop-down item the control's own font.
    ''' </summary>
    Private Sub uxSigningServiceFor_VisualListItemFormatting(sender As Object, args As Telerik.WinControls.UI.VisualItemFormattingEventArgs) Handles uxSigningServiceFor.VisualListItemFormatting
        args.VisualItem.Font = Me.uxSigningServiceFor.Font

    End Sub
    Private Sub UxDocsDeliveredBy_SelectedIndexChanged(sender As Object, e As Telerik.WinControls.UI.Data.PositionChangedEventArgs) Handles UxDocsDeliveredBy.SelectedIndexChanged

    End Sub
    ''' <summary>
    ''' Same font matching for the delivery mode list.
    ''' </summary>
    Private Sub UxDocsDeliveredBy_VisualListItemFormatting(sender As Object, args As Telerik.WinControls.UI.VisualItemFormattingEventArgs) Handles UxDocsDeliveredBy.VisualListItemFormatting
        args.VisualItem.Font = Me.UxDocsDeliveredBy.Font
    End Sub


End Class
