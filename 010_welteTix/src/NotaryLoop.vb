' Lets a user place a signing order with a notary agency for one client file, review that file's
' earlier orders, and open update, cancel, note or document windows for them. On load it fills the
' pickers and reads the file's saved documents, then calls the web service three times in order:
' notaries, order history (which fetches the first returned order's content to prefill the signing
' address), and previously used signing addresses. Each call sends or reads JSON through
' WebRequest and JavaScriptSerializer against a path built by MakeRequestPath. The caller must set
' args, creds, clientId and ccMasterId before showing the form, since Load reads args(0) to
' args(2) and creds.userName at once. Submitting first uploads every checked attachment row,
' collects the storage ids, then posts the order and reloads the history.
Imports System.ComponentModel
Imports System.IO
Imports System.Text
Imports System.Web.Script.Serialization
Imports welteTix.APIFunctions
Public Class NotaryLoop
    Inherits Telerik.WinControls.UI.RadForm
    ''' <summary>
    ''' args(0) is sent as the client number, args(1) as the file number (trimmed in most uses), and
    ''' args(2) is joined directly with "Archive Documents\" to build a folder, so it needs a
    ''' trailing path separator.
    ''' </summary>
    Public args() As String
    Public Command As String = String.Empty
    Private _notaries As List(Of Notary)
    ''' <summary>
    ''' Set to an error marker each time loading notaries or submitting an order fails.
    ''' </summary>
    Public errorDesc As String = "**ERROR**"
    ''' <summary>
    ''' Decides whether submit reuses a stored id already in a row's column 3 or uploads the file
    ''' again; it is also handed to the update window.
    ''' </summary>
    Private _docsInCloud As Boolean = False
    ''' <summary>
    ''' Passed as the partner name to the credential change helper and to the documents window.
    ''' </summary>
    Private partner As String = "NotaryLoop"
    Public ccMasterId As Long = 0
    Public clientId As Integer = 0
    Public creds As Models.Credentials.LinkCredentials = Nothing
    Public credsCollab As Models.Credentials.StoredCredentialResponse = Nothing
    ''' <summary>
    ''' Backs the attachments grid; it is replaced on load and again each time the file dialog is
    ''' confirmed.
    ''' </summary>
    Private _docs As New List(Of AttachDocuments)
    Public dbEngine As DbRoutines = Nothing

    ''' <summary>
    ''' The whole load runs under a wait cursor; any exception ends the remaining steps and is
    ''' shown, so a failure in GetSavedDocuments, for example, leaves the notary list unloaded.
    ''' </summary>
    Private Sub NotaryLoop_Load(sender As Object, e As EventArgs) Handles Me.Load
        Using New WaitCursor
            Try

                uxAddress.Text = String.Empty
                uxSigningServiceFor.SelectedIndex = 0
                uxDeliverDocsBy.SelectedIndex = 0
                ' The signing date defaults to two days from today.
                uxSigningDate.Value = DateTime.Now.AddDays(2)
                uxSigningDate.Format = DateTimePickerFormat.Custom
                uxSigningDate.CustomFormat = "MM/dd/yyyy"
                ' The items are added after SelectedIndex is set to 0 above, and the selection is
                ' then set by value, so "Carrier Service" (value 3) is the default. The values 1
                ' to 3 are what submit sends as DocumentDeliveredthrough.
                uxDeliverDocsBy.Items.Add(New Telerik.WinControls.UI.RadListDataItem("Integration", 1))
                uxDeliverDocsBy.Items.Add(New Telerik.WinControls.UI.RadListDataItem("Email", 2))
                uxDeliverDocsBy.Items.Add(New Telerik.WinControls.UI.RadListDataItem("Carrier Service", 3))
                uxDeliverDocsBy.SelectedValue = 3
                uxSigningTime.Format = DateTimePickerFormat.Custom
                uxSigningTime.CustomFormat = "hh:mm tt"
                uxSigningTime.ShowUpDown = True
                ' This flag must be read before GetSavedDocuments, which receives it.
                _docsInCloud = APIFunctions.AreDocsInCloudForAClient(args(0))
                _docs = HelperFunctions.GetSavedDocuments(clientId, ccMasterId, args(2), args(1).Trim, _docsInCloud, uxAttachDocumentsGridView)
                uxUser.Text = creds.userName
                uxUserLabel.Text = "Closers' Link User:"
                uxDocsInCloud.Text = _docsInCloud.ToString
                uxDocsInCloudLabel.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
                CommandBarSeparator1.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
                uxDocsInCloud.Visibility = Telerik.WinControls.ElementVisibility.Visible
                ' The partner login row shows only when the credentials button is visible; the
                ' Else branch reads credsCollab, so the caller must supply it in that case.
                If btnCredentials.Visible = False Then
                    uxPartnerLoginSep.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
                    uxPartnerLoginLabel.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
                    uxPartnerLogin.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
                Else
                    uxPartnerLogin.Text = credsCollab.Credential.CollabUserName
                End If

                ' Order matters: the notary list must exist before the history runs, and
                ' GetNotaryOrders may overwrite the signing address fields with the content of the
                ' first returned order.
                LoadNotaries()
                GetNotaryOrders()
                LoadPreviousAddresses()
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' Submits a signing order. It is refused while a data sync is running.
    ''' </summary>
    Private Sub uxRequestTitleSearch_Click(sender As Object, e As EventArgs) Handles uxRequestSigningOrder.Click
        If DataSync.SyncinProgress = True Then
            MessageBox.Show("DataSync is currently in Progress. Please try in a few minutes.")
            Return
        End If
        Using New WaitCursor
            Try
                ' When validation fails its message has already been shown, and nothing is sent.
                If ValidateForm() Then
                    Dim request As System.Net.WebRequest = Nothing
                    Dim dsDocumentstorageids = New List(Of Long)
                    Try
                        request = System.Net.WebRequest.Create(APIFunctions.MakeRequestPath("TelteNexApi/NLSubmitOrder"))
                        request.Method = "POST"
                        request.Timeout = 60000
                        request.ContentType = "application/json"
                        ' City/state text is expected as "City,State" or "City, State". For
                        ' "Austin, TX" the state keeps its leading space (" TX"). Text with no
                        ' comma makes cityState(1) throw, which the inner Catch reports as a
                        ' submit error.
                        Dim cityState = uxSigningCityState.Text.Split(","c)
                        Dim json As String = ""

                        Dim signingRequest As New NLSubmitSigningOrderRequest
                        With signingRequest
                            .agency_id = uxNotaries.SelectedValue
                            .ClientNo = args(0)
                            .emailID = creds.userName
                            .fileNo = args(1)
                            ' For example, remarks "Call first" with Email chosen become "Call
                            ' first", a newline, then "Document Delivery Mode:  Email".
                            .Notes = uxRemarks.Text & Environment.NewLine & "Document Delivery Mode:  " & uxDeliverDocsBy.SelectedItem.Text
                            .signingAddress = uxSigningAddress.Text
                            .signingCity = cityState(0)
                            .signingState = cityState(1)
                            .signingZip = uxSigningZip.Text
                            ' The date part comes from one picker and the time part from the
                            ' other, each in the current culture's short format, joined by one
                            ' space.
                            .signing_timestamp = uxSigningDate.Value.Date.ToShortDateString & " " & uxSigningTime.Value.ToShortTimeString
                            .DocumentDeliveredthrough = uxDeliverDocsBy.SelectedItem.Value
                            .SigningServiceFor = uxSigningServiceFor.SelectedItem.Text
                            .ScanBackRequired = ckScanBack.Checked

                            ' In each grid row, column 0 nonzero marks the row for sending, column
                            ' 2 holds the file's full path and column 3 its stored id. Clearing
                            ' column 0 after handling keeps a second submit from sending the same
                            ' rows again.
                            For Each row As Telerik.WinControls.UI.GridViewRowInfo In uxAttachDocumentsGridView.Rows
                                If row.Cells(0).Value <> 0 Then
                                    Dim dsDocumentstorageid As Long = 0
                                    If _docsInCloud Then
                                        ' With cloud documents, a row that already has a stored id
                                        ' is reused without uploading; otherwise every checked row
                                        ' is uploaded.
                                        If row.Cells(3).Value = 0 Then
                                            ' UploadDocument opens a modal dialog and rethrows on
                                            ' failure. That failure reaches the inner Catch, so
                                            ' the order is not posted, but rows handled before it
                                            ' keep their cleared flags and stored ids.
                                            dsDocumentstorageid = UploadDocument(row.Cells(2).Value)
                                            dsDocumentstorageids.Add(dsDocumentstorageid)
                                            row.Cells(3).Value = dsDocumentstorageid
                                            row.Cells(0).Value = 0
                                        Else
                                            dsDocumentstorageid = row.Cells(3).Value
                                            dsDocumentstorageids.Add(dsDocumentstorageid)
                                            row.Cells(0).Value = 0
                                        End If
                                    Else
                                        dsDocumentstorageid = UploadDocument(row.Cells(2).Value)
                                        dsDocumentstorageids.Add(dsDocumentstorageid)
                                        row.Cells(3).Value = dsDocumentstorageid
                                        row.Cells(0).Value = 0
                                    End If
                                End If
                            Next
                            .documentStorageID = dsDocumentstorageids
                        End With

                        ' MaxJsonLength is raised so large payloads are not rejected by the
                        ' serializer's default size limit.
                        Dim serializer = New JavaScriptSerializer() With {
                            .MaxJsonLength = Integer.MaxValue
                        }

                        json = serializer.Serialize(signingRequest)
                        Dim byteArray = Encoding.UTF8.GetBytes(json)
                        ' ContentLength must be set before GetRequestStream is opened, and it is
                        ' the UTF-8 byte count, not the character count.
                        request.ContentLength = byteArray.Length
                        Using dataStream = request.GetRequestStream
                            dataStream.Write(byteArray, 0, byteArray.Length)
                        End Using

                        Dim orderResponse As New Response()
                        ' GetResponse throws a WebException on an HTTP error status, which lands
                        ' in the inner Catch below.
                        Using dataStream1 As StreamReader = New StreamReader(request.GetResponse().GetResponseStream())
                            Dim data1 = dataStream1.ReadToEnd()
                            orderResponse = serializer.Deserialize(Of Response)(data1)
                        End Using
                        ' A response with success False shows the service's own ErrorMessage, and
                        ' the history is not refreshed.
                        If orderResponse.success = False Then
                            errorDesc = " **ERROR**"
                            MessageBox.Show("Error Submiting signing order" & Environment.NewLine & orderResponse.ErrorMessage)
                            Return
                        Else
                            MessageBox.Show("Order Placed succesfully")
                            ' Reloading the history shows the new order, and also refills the
                            ' signing address from the first returned order.
                            GetNotaryOrders()
                            Return
                        End If
                    Catch ex As Exception
                        MessageBox.Show("Error Submiting signing order" & Environment.NewLine & ex.Message)
                        errorDesc = "**ERROR**"
                        Return
                    End Try
                End If

            Catch ex As Exception
                MessageBox.Show(ex.Message)
                Return
            End Try
        End Using
    End Sub
    ''' <summary>
    ''' Requires zip and city/state to be non-empty. City/state is filled only by a successful
    ''' lookup of a zip of five or more characters or by the address picker, so a zip that failed
    ''' lookup blocks submit. The delivery mode is checked only when both of those are present.
    ''' </summary>
    Private Function ValidateForm() As Boolean
        Dim errorMesg As String = String.Empty
        If uxSigningZip.Text = String.Empty OrElse uxSigningCityState.Text = String.Empty Then

            errorMesg = "valid ZipCode"

        ElseIf uxDeliverDocsBy.SelectedItem.Text = String.Empty Then
            If errorMesg = String.Empty Then
                errorMesg = "Document delivery mode"
            Else
                errorMesg = "and Document delivery mode"
            End If

        End If


        If errorMesg <> "" Then
            System.Windows.Forms.MessageBox.Show("Please enter " & errorMesg)

            Return False
        Else
            Return True
        End If
    End Function
    ''' <summary>
    ''' Called on load and after a credentials change. It binds the notary combo with agency_name
    ''' shown and na_id as the value, which submit later sends as agency_id.
    ''' </summary>
    Public Sub LoadNotaries()
        Dim request As System.Net.WebRequest = Nothing
        Try
            request = System.Net.WebRequest.Create(APIFunctions.MakeRequestPath("TelteNexApi/NLGetNotaries"))

            request.Method = "POST"
            request.Timeout = 60000
            request.ContentType = "application/json"
            Dim notariesRequest As New NLGetNotariesRequest
            notariesRequest.emailID = creds.userName
            notariesRequest.ClientID = clientId
            Dim serializer = New JavaScriptSerializer() With {
                .MaxJsonLength = Integer.MaxValue
            }

            Dim json As String = serializer.Serialize(notariesRequest)
            Dim byteArray = Encoding.UTF8.GetBytes(json)
            request.ContentLength = byteArray.Length
            Using dataStream = request.GetRequestStream
                dataStream.Write(byteArray, 0, byteArray.Length)
            End Using

            Dim response As New NLGetNotariesResponse()
            Using dataStream1 As StreamReader = New StreamReader(request.GetResponse().GetResponseStream())
                Dim data1 = dataStream1.ReadToEnd()
                response = serializer.Deserialize(Of NLGetNotariesResponse)(data1)
            End Using

            ' A success response with an empty list shows a message but leaves the combo on
            ' whatever it was bound to before.
            If response.success = True Then
                ' _notaries is assigned before DataSource because binding raises
                ' SelectedIndexChanged, whose handler scans this list.
                _notaries = response.notaries
                If _notaries.Count > 0 Then
                    uxNotaries.DisplayMember = "agency_name"
                    uxNotaries.ValueMember = "na_id"
                    uxNotaries.DataSource = _notaries
                    ' Turning sorting off keeps the service's order, so index 0 is the first
                    ' notary the service returned.
                    uxNotaries.SortStyle = Telerik.WinControls.Enumerations.SortStyle.None
                    uxNotaries.SelectedIndex = 0
                Else
                    errorDesc = "**ERROR**"
                    MessageBox.Show("No Notaries are assigned to your company. Please contact teltenex.")
                End If

            Else
                errorDesc = " **ERROR**"
                MessageBox.Show("Could not load Notaries" & Environment.NewLine & response.ErrorMessage)
            End If

        Catch ex As Exception
            MessageBox.Show("Could not load Notaries" & Environment.NewLine & ex.Message)
            errorDesc = "**ERROR**"
        End Try
    End Sub

    ''' <summary>
    ''' Binds the order history grid and, when there are orders, prefills the signing address from
    ''' the first one. Errors go only to the console, so a failure leaves the grid as it was with no
    ''' message.
    ''' </summary>
    Private Sub GetNotaryOrders()

        Try
            Dim request As System.Net.WebRequest

            request = System.Net.WebRequest.Create(APIFunctions.MakeRequestPath("TelteNexApi/GetNotaryLoopOrders"))
            request.Method = "POST"
            request.Timeout = 60000
            request.ContentType = "application/json"
            Dim ordersRequest As New NLGetNotaryLoopOrdersRequest
            ordersRequest.clientNo = args(0)
            ordersRequest.fileNo = args(1).Trim
            ordersRequest.emailID = creds.userName.Trim
            Dim serializer = New JavaScriptSerializer() With {
                .MaxJsonLength = Integer.MaxValue
            }

            Dim json As String = serializer.Serialize(ordersRequest)
            Dim byteArray = Encoding.UTF8.GetBytes(json)
            request.ContentLength = byteArray.Length
            Dim response As NLGetNotaryLoopOrdersResponse
            Using dataStream = request.GetRequestStream
                dataStream.Write(byteArray, 0, byteArray.Length)
            End Using

            Using dataStream1 As StreamReader = New StreamReader(request.GetResponse().GetResponseStream())
                Dim data1 = dataStream1.ReadToEnd()
                response = serializer.Deserialize(Of NLGetNotaryLoopOrdersResponse)(data1)
            End Using
            ' Columns are not generated, so the grid relies on designer columns, including ID,
            ' NLOrderId and OrderStatus, which the cell handlers read by name.
            uxOrderHistoryGridView.AutoGenerateColumns = False
            ' Clearing the source first drops the old rows before the new list is bound.
            uxOrderHistoryGridView.DataSource = Nothing
            uxOrderHistoryGridView.DataSource = response.orders
            HelperFunctions.ResizeGridColumns(uxOrderHistoryGridView)
            ' A Nothing orders list makes Count throw, which is caught and logged.
            If response.orders.Count > 0 Then
                GetOrderRequestContent(response.orders.Item(0).ID)
            End If
        Catch ex As Exception
            Console.WriteLine(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Looks up one order's stored content by reusing the submit request type with requestType
    ''' "Update", then copies its signing address into the form.
    ''' </summary>
    Private Sub GetOrderRequestContent(ByVal OrderID As String)
        Try
            Dim request = System.Net.WebRequest.Create(MakeRequestPath("TelteNexApi/NLGetOrderDataByOrderID"))
            request.Method = "POST"
            request.Timeout = 60000
            request.ContentType = "application/json"
            Dim contentRequest As New NLSubmitSigningOrderRequest
            contentRequest.ClientNo = args(0)
            contentRequest.fileNo = args(1).Trim
            contentRequest.emailID = creds.userName.Trim
            contentRequest.OrderID = OrderID
            contentRequest.requestType = "Update"
            Dim serializer As New JavaScriptSerializer() With {
                    .MaxJsonLength = Int32.MaxValue
                }

            Dim json As String = serializer.Serialize(contentRequest)
            Dim byteArray = Encoding.UTF8.GetBytes(json)
            request.ContentLength = byteArray.Length
            Using dataStream = request.GetRequestStream
                dataStream.Write(byteArray, 0, byteArray.Length)
            End Using

            Dim data As String


            Dim response As NLOrderContentResponse
            Using dataStream1 As StreamReader = New StreamReader(request.GetResponse().GetResponseStream())
                data = dataStream1.ReadToEnd()
                response = serializer.Deserialize(Of NLOrderContentResponse)(data)
            End Using
            If response.success Then
                Dim requestContent = New Text.StringBuilder
                Dim orderContentRecord = New NLOrderHistory
                ' Non-document entries hold the order JSON, and the last one wins when there are
                ' several. Document entries' content is joined line by line into a builder.
                For Each order In response.orderHistory
                    If order.isDocument = False Then
                        orderContentRecord = order
                    Else
                        requestContent.Append(order.requestContent).Append(Environment.NewLine)
                    End If
                Next

                ' The chosen entry's requestContent is itself a JSON string, so it is deserialized
                ' a second time.
                Dim orderContent = serializer.Deserialize(Of NLOrderContent)(orderContentRecord.requestContent)
                With orderContent
                    ' City and state are joined with a comma and no space, the same shape the zip
                    ' lookup produces.
                    uxSigningCityState.Text = .signing_address_data.city & "," & .signing_address_data.state
                    uxSigningZip.Text = .signing_address_data.zip
                    uxSigningAddress.Text = .signing_address_data.address
                    ' Index 0 is selected when borrower data is present, and index 1 when it is
                    ' absent.
                    If Not IsNothing(orderContent.borrower_data) Then
                        uxSigningServiceFor.SelectedIndex = 0
                    Else
                        uxSigningServiceFor.SelectedIndex = 1
                    End If
                End With
            Else
                MessageBox.Show("Error getting the prior order info" & Environment.NewLine & response.ErrorMessage)
            End If
        Catch ex As Exception
            Console.WriteLine(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Telerik reuses cell elements as rows scroll, so each branch sets Enabled both ways. Cancel
    ''' and Update are disabled for cancelled orders. View is enabled only for "Completed" or
    ''' "Documents Received".
    ''' </summary>
    Private Sub uxOrderHistoryGridView_CellFormatting(sender As Object, e As Telerik.WinControls.UI.CellFormattingEventArgs) Handles uxOrderHistoryGridView.CellFormatting
        If e.CellElement.ColumnInfo.Name = "Cancel" OrElse e.CellElement.ColumnInfo.Name = "Update" Then
            If e.Row.Cells("OrderStatus").Value = "Cancelled" Then
                e.CellElement.Enabled = False
            Else
                e.CellElement.Enabled = True
            End If
        ElseIf e.CellElement.ColumnInfo.Name = "View" Then
            Dim row As Telerik.WinControls.UI.GridViewRowInfo = e.Row
            If row.Cells("OrderStatus").Value = "Completed" OrElse row.Cells("OrderStatus").Value = "Documents Received" Then
                e.CellElement.Enabled = True
            Else
                e.CellElement.Enabled = False
            End If
        End If

        ' The exact-type comparison skips subclasses. For command cells whose button has an image,
        ' the fill and border are hidden so only the image shows.
        If e.CellElement.[GetType]() = GetType(Telerik.WinControls.UI.GridCommandCellElement) Then
            Dim cell = TryCast(e.CellElement, Telerik.WinControls.UI.GridCommandCellElement)
            If cell IsNot Nothing Then
                If (DirectCast(e.CellElement.Children(0), Telerik.WinControls.UI.RadButtonElement).Image IsNot Nothing) Then
                    cell.CommandButton.ButtonFillElement.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
                    cell.CommandButton.BorderElement.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Dispatches on the clicked command column. Update passes the grid's "ID" value, while Cancel,
    ''' Note and View pass the NLOrderId value.
    ''' </summary>
    Private Sub uxOrderHistoryGridView_CommandCellClick(sender As Object, e As Telerik.WinControls.UI.GridViewCellEventArgs) Handles uxOrderHistoryGridView.CommandCellClick
        Dim colName As String = e.Column.Name
        Select Case colName
            Case "Update"
                Using updateForm As New NotaryLoopUpdate
                    updateForm.args = args
                    updateForm.clientId = Me.clientId
                    updateForm.ccMasterId = Me.ccMasterId
                    updateForm.docsInCloud = _docsInCloud
                    updateForm.creds = creds
                    updateForm.credsCollab = credsCollab
                    updateForm.Command = "Update"
                    updateForm.orderID = e.Row.Cells("ID").Value
                    updateForm.ShowDialog()
                End Using

            Case "Cancel"
                Using cancelForm As New NotaryLoopCancel
                    cancelForm.args = args
                    cancelForm.orderId = e.Row.Cells("NLOrderId").Value
                    cancelForm.creds = Me.creds
                    cancelForm.Command = "Cancel"
                    cancelForm.ShowDialog()
                End Using
                ' The history reloads after the cancel dialog closes, whatever its outcome; Update
                ' and Note do not reload it.
                GetNotaryOrders()


            Case "Note"
                Using noteForm As New NotaryLoopCancel
                    noteForm.args = args
                    noteForm.orderId = e.Row.Cells("NLOrderId").Value
                    noteForm.creds = Me.creds
                    noteForm.Command = "Note"
                    noteForm.ShowDialog()
                End Using

            ' The documents window gets the partner name and the database engine, neither of which
            ' the other windows receive.
            Case "View"
                Using fad As New JalsaLorDocuments
                    fad.args = Me.args
                    fad.credsCollab = Me.credsCollab
                    fad.partnerName = Me.partner
                    fad.isXChangeClient = False
                    fad.creds = Me.creds
                    fad.orderId = e.Row.Cells("NLOrderID").Value
                    fad.clientId = Me.clientId
                    fad.ccMasterId = Me.ccMasterId
                    fad.dbEngine = Me.dbEngine
                    fad.ShowDialog()
                End Using
        End Select
    End Sub

    ''' <summary>
    ''' The file dialog starts in the file's archive folder. The trimmed file number passes through
    ''' ValidFileName before it becomes part of the path.
    ''' </summary>
    Private Sub uxUploadDocumentsButton_Click(sender As Object, e As EventArgs) Handles uxUploadDocumentsButton.Click
        HelperFunctions.DocumentsBrowse(Me.OpenFileDialog1, Me.args(2) & "Archive Documents\" & HelperFunctions.ValidFileName(args(1).Trim))

    End Sub
    ''' <summary>
    ''' Merges the chosen files into _docs through the helper, rebinds the grid, and makes the first
    ''' row current when there is one.
    ''' </summary>
    Private Sub OpenFileDialog1_FileOk(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles OpenFileDialog1.FileOk
        _docs = HelperFunctions.DocumentsSelected(Me.OpenFileDialog1, _docs)
        uxAttachDocumentsGridView.AutoGenerateColumns = False
        uxAttachDocumentsGridView.DataSource = Nothing
        uxAttachDocumentsGridView.DataSource = _docs
        If _docs.Count > 0 Then
            uxAttachDocumentsGridView.ChildRows(0).IsCurrent = True
        End If
        HelperFunctions.ResizeGridColumns(uxAttachDocumentsGridView)
    End Sub

    ''' <summary>
    ''' Any command cell in this grid deletes the row it belongs to.
    ''' </summary>
    Private Sub uxAttachDocumentsGridView_CommandCellClick(sender As Object, e As Telerik.WinControls.UI.GridViewCellEventArgs) Handles uxAttachDocumentsGridView.CommandCellClick
        uxAttachDocumentsGridView.Rows(e.RowIndex).Delete()
    End Sub

    ''' <summary>
    ''' Shows the upload dialog modally, then looks the id up by file name alone within this client
    ''' and file. An error from the dialog or the lookup is shown and then thrown again.
    ''' </summary>
    Private Function UploadDocument(ByVal docName As String) As Long
        ' Stays 0 unless the lookup succeeds.
        Dim dsDocumentID As Long = 0
        Try
            Using documentUp As New RadForm1
                With documentUp
                    .creds = Me.creds
                    .uploadDocumentFullName = docName
                    .ccMasterId = Me.ccMasterId
                    .clientId = Me.clientId
                    .ShowDialog()
                End With
            End Using
            ' Only the file name part is used, so "C:\Docs\deed.pdf" is looked up as "deed.pdf".
            ' The lookup runs after the dialog closes however it was closed.
            dsDocumentID = APIFunctions.GetDocumentIdByName(args(0), args(1).Trim, IO.Path.GetFileName(docName), creds.userName, creds.userPassword)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Throw
        End Try
        Return dsDocumentID
    End Function

    ''' <summary>
    ''' Finds the selected notary by scanning _notaries, then writes its details as Telerik
    ''' HTML-like text, which the label renders because it starts with "&lt;html&gt;".
    ''' </summary>
    Private Sub uxNotaries_SelectedIndexChanged(sender As Object, e As Telerik.WinControls.UI.Data.PositionChangedEventArgs) Handles uxNotaries.SelectedIndexChanged

        For Each nota As Notary In _notaries
            If nota.na_id = uxNotaries.SelectedValue Then
                Dim agencyInfo = New Text.StringBuilder

                agencyInfo.Append("<html><b>" & nota.agency_name & "</b>").Append(Environment.NewLine)
                agencyInfo.Append(nota.agency_address).Append(Environment.NewLine)
                ' The second address line appears only when it has text.
                If Not String.IsNullOrEmpty(nota.agency_address2) Then
                    agencyInfo.Append(nota.agency_address2).Append(Environment.NewLine)
                End If
                ' For example, city Springfield, state IL and zip 62701 render as "Springfield
                ' IL,62701".
                agencyInfo.Append(nota.agency_city).Append(" ").Append(nota.agency_state).Append(",").Append(nota.agency_zip).Append(Environment.NewLine)
                agencyInfo.Append("<b>Phone :</b>").Append(nota.agency_phone).Append(Environment.NewLine)
                agencyInfo.Append("<b>Email :</b>").Append(nota.agency_email).Append("</html>").Append(Environment.NewLine)
                uxAddress.Text = agencyInfo.ToString
            End If
        Next
    End Sub

    ''' <summary>
    ''' Runs on every change once the trimmed text reaches five characters, so typing a nine-digit
    ''' zip triggers a lookup at each length from five up. Shorter text clears city/state, which
    ''' makes ValidateForm fail.
    ''' </summary>
    Private Sub uxSigningZip_TextChanged(sender As Object, e As EventArgs) Handles uxSigningZip.TextChanged
        If uxSigningZip.Text.Trim.Length >= 5 Then
            Dim request As System.Net.WebRequest = Nothing
            Try
                request = System.Net.WebRequest.Create(APIFunctions.MakeRequestPath("TelteNexApi/GetCountyInfoByZipCode"))
                request.Method = "POST"
                request.Timeout = 60000
                request.ContentType = "application/json"
                Dim zipRequest As New ZipCodeRequest
                ' The length check uses the trimmed text, but the untrimmed text is what gets
                ' sent.
                zipRequest.ZipCode = uxSigningZip.Text
                Dim serializer = New JavaScriptSerializer() With {
                    .MaxJsonLength = Integer.MaxValue
                }
                Dim json As String = serializer.Serialize(zipRequest)
                Dim byteArray = Encoding.UTF8.GetBytes(json)
                request.ContentLength = byteArray.Length
                Dim response As List(Of ZIPCODE)
                Using dataStream = request.GetRequestStream
                    dataStream.Write(byteArray, 0, byteArray.Length)
                End Using

                Using dataStream1 As StreamReader = New StreamReader(request.GetResponse().GetResponseStream())
                    Dim data1 = dataStream1.ReadToEnd()
                    response = serializer.Deserialize(Of List(Of ZIPCODE))(data1)
                End Using
                ' An empty or missing result clears city/state; otherwise only the first match is
                ' used.
                If response Is Nothing OrElse response.Count = 0 Then
                    uxSigningCityState.Text = String.Empty
                    MessageBox.Show("Invalid ZipCode. Please verify")
                Else
                    uxSigningCityState.Text = response.Item(0).CITY & "," & response.Item(0).STATE
                End If

            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        Else
            uxSigningCityState.Text = String.Empty
        End If
    End Sub

    ''' <summary>
    ''' The DocName column gets an icon for the file's extension, cached in ImageList1 under the
    ''' extension as key. Other cells reset those local values because cell elements are reused
    ''' across columns.
    ''' </summary>
    Private Sub uxAttachDocumentsGridView_CellFormatting(sender As Object, e As Telerik.WinControls.UI.CellFormattingEventArgs) Handles uxAttachDocumentsGridView.CellFormatting
        If e.Column.Name = "DocName" Then

            Dim ext As String = IO.Path.GetExtension(e.CellElement.[Text])

            ' A name with no extension yields an empty string, which becomes the key ".", so such
            ' files share one icon.
            If ext.IndexOf(".") = -1 Then
                ext = "." & ext
            End If

            If Not ImageList1.Images.ContainsKey(ext) Then
                ImageList1.Images.Add(ext, IconClass.GetSmallIconFromExtension(ext).ToBitmap)
            End If

            e.CellElement.Image = ImageList1.Images(ext)
            e.CellElement.ImageAlignment = System.Drawing.ContentAlignment.MiddleLeft
            e.CellElement.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText

        Else
            e.CellElement.ResetValue(Telerik.WinControls.UI.LightVisualElement.ImageProperty, Telerik.WinControls.ValueResetFlags.Local)
            e.CellElement.ResetValue(Telerik.WinControls.UI.LightVisualElement.ImageAlignmentProperty, Telerik.WinControls.ValueResetFlags.Local)
            e.CellElement.ResetValue(Telerik.WinControls.UI.LightVisualElement.TextImageRelationProperty, Telerik.WinControls.ValueResetFlags.Local)

        End If
    End Sub

    ''' <summary>
    ''' Fetches the client's saved signing addresses with a GET request and puts a blank entry
    ''' first, so no address is picked at start.
    ''' </summary>
    Private Sub LoadPreviousAddresses()
        Dim previousAddresses As New List(Of String)
        Try
            Dim request As System.Net.WebRequest = System.Net.WebRequest.Create(APIFunctions.MakeRequestPath("NotaryLoop/" & "getSigningAddressesForNotaryLoopClient?ClientId=" & clientId.ToString))
            request.Method = "GET"
            request.Timeout = 60000
            request.ContentType = "application/json"
            Dim serializer = New JavaScriptSerializer() With {
                        .MaxJsonLength = Integer.MaxValue
            }

            Using dataStream1 As StreamReader = New StreamReader(request.GetResponse().GetResponseStream())
                Dim data1 = dataStream1.ReadToEnd()
                previousAddresses = serializer.Deserialize(Of List(Of String))(data1)
            End Using
            ' When the fetch fails, this line is skipped, and the empty list is still bound below
            ' with no blank entry.
            previousAddresses.Insert(0, "")
        Catch ex As Exception
            MessageBox.Show(ex.Message, "LoadPreviousAddresses")
        End Try

        uxPreviousAddressesDropDown.DataSource = previousAddresses

    End Sub

    ''' <summary>
    ''' Entries are semicolon-separated. Four parts are address;city;state;zip. Five parts add a
    ''' second address line, so "12 Main St;Suite 4;Austin;TX;78701" gives address "12 Main St,
    ''' Suite 4", city/state "Austin, TX" and zip "78701". Any other count, including the blank
    ''' entry, changes nothing.
    ''' </summary>
    Private Sub uxPreviousAddressesDropDown_SelectedIndexChanged(sender As Object, e As Telerik.WinControls.UI.Data.PositionChangedEventArgs) Handles uxPreviousAddressesDropDown.SelectedIndexChanged
        If Not IsNothing(uxPreviousAddressesDropDown.SelectedItem) Then
            Try
                Dim arrs = uxPreviousAddressesDropDown.SelectedItem.Text.Split(";"c)
                Dim count = arrs.Count()
                If count = 4 Then
                    uxSigningAddress.Text = arrs(0)
                    uxSigningCityState.Text = arrs(1) & ", " & arrs(2)
                    ' Setting the zip raises its TextChanged lookup, which replaces the city/state
                    ' just set with the lookup's "City,State" form.
                    uxSigningZip.Text = arrs(3)
                ElseIf count = 5 Then
                    uxSigningAddress.Text = arrs(0) & ", " & arrs(1)
                    uxSigningCityState.Text = arrs(2) & ", " & arrs(3)
                    uxSigningZip.Text = arrs(4)
                End If
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub

    Private Sub uxSigningServiceFor_SelectedIndexChanged(sender As Object, e As Telerik.WinControls.UI.Data.PositionChangedEventArgs) Handles uxSigningServiceFor.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Each of these handlers gives the drop-down's list items the control's own font, so the open
    ''' list matches the control.
    ''' </summary>
    Private Sub uxSigningServiceFor_VisualListItemFormatting(sender As Object, args As Telerik.WinControls.UI.VisualItemFormattingEventArgs) Handles uxSigningServiceFor.VisualListItemFormatting
        args.VisualItem.Font = uxSigningServiceFor.Font
    End Sub
    Private Sub uxNotaries_VisualListItemFormatting(sender As Object, args As Telerik.WinControls.UI.VisualItemFormattingEventArgs) Handles uxNotaries.VisualListItemFormatting
        args.VisualItem.Font = uxNotaries.Font
    End Sub
    Private Sub uxPreviousAddressesDropDown_VisualListItemFormatting(sender As Object, args As Telerik.WinControls.UI.VisualItemFormattingEventArgs) Handles uxPreviousAddressesDropDown.VisualListItemFormatting
        args.VisualItem.Font = uxPreviousAddressesDropDown.Font
    End Sub

    Private Sub uxDeliverDocsBy_SelectedIndexChanged(sender As Object, e As Telerik.WinControls.UI.Data.PositionChangedEventArgs) Handles uxDeliverDocsBy.SelectedIndexChanged

    End Sub

    Private Sub uxDeliverDocsBy_VisualListItemFormatting(sender As Object, args As Telerik.WinControls.UI.VisualItemFormattingEventArgs) Handles uxDeliverDocsBy.VisualListItemFormatting
        args.VisualItem.Font = uxDeliverDocsBy.Font
    End Sub

    ''' <summary>
    ''' Replaces the partner credentials through the helper, shows the new partner user name, then
    ''' reloads the notary list.
    ''' </summary>
    Private Sub btnCredentials_Click(sender As Object, e As EventArgs) Handles btnCredentials.Click
        credsCollab = HelperFunctions.ChangeCollaborationCredentials(clientId, creds, credsCollab, partner)
        uxPartnerLogin.Text = credsCollab.Credential.CollabUserName
        LoadNotaries()
    End Sub
End Class
