' Handles the lien search form's document grids, order submission and cancellation, document
' viewing and partner credentials. Most actions end the same way: they show the waiting bar and
' start the _lienSearchDocuments worker if it is idle, so the order grid reloads after each
' change. The _savedDocumentsThread worker fills _docs in the background, and its completion
' handler binds that list to the attach grid. The shared args array carries the client number in
' args(0), the file number in args(1) and the data path in args(2); ViewDocument also writes the
' chosen document name and id into args(6) and args(7).
Imports System.Drawing.Text
Imports System.IO
Imports System.Security.Cryptography
Imports System.Net
Imports System.Web.Script.Serialization
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports CefSharp

Imports welteTix.dalreZa.SettingsManagement
Imports System.ComponentModel
Imports Telerik.WinControls
Imports Telerik.WinControls.UI
Imports Telerik.WinControls.Data

Partial Public Class LienSearch
    Inherits Telerik.WinControls.UI.RadForm

    Private Sub uxAttachDocumentsGridView_CellFormatting(sender As Object, e As CellFormattingEventArgs) Handles uxAttachDocumentsGridView.CellFormatting
        ' For DocName cells, the file's extension picks an icon, and each extension's icon is
        ' cached once in ImageList1 under that extension as the key. For example, "deed.pdf" gives
        ' ".pdf". A name with no extension gives an empty string, which becomes "." so that it
        ' still has a usable key.
        If e.Column.Name.ToLower = "docname" Then
            Dim extension As String = Path.GetExtension(e.CellElement.Text)
            If extension.IndexOf(".") = -1 Then
                extension = "." & extension
            End If
            If Not ImageList1.Images.ContainsKey(extension) Then
                ImageList1.Images.Add(extension, IconClass.GetSmallIconFromExtension(extension).ToBitmap)
            End If
            With CType(e.CellElement, LightVisualElement)
                .Image = ImageList1.Images(extension)
                .ImageAlignment = ContentAlignment.MiddleLeft
                .TextImageRelation = TextImageRelation.ImageBeforeText
            End With
        Else
            ' Telerik reuses cell elements as the grid scrolls. The image settings made for
            ' DocName cells must therefore be cleared locally on every other column, or stale
            ' icons would show up in recycled cells.
            e.CellElement.ResetValue(LightVisualElement.ImageProperty, ValueResetFlags.Local)
            e.CellElement.ResetValue(LightVisualElement.ImageAlignmentProperty, ValueResetFlags.Local)
            e.CellElement.ResetValue(LightVisualElement.TextImageRelationProperty, ValueResetFlags.Local)
        End If
    End Sub

    Private Sub uxLienSearchDocumentsGridView_CommandCellClick(sender As Object, e As GridViewCellEventArgs) Handles uxLienSearchDocumentsGridView.CommandCellClick
        Try
            ' Dispatches by the command column's name; a click on any other column does nothing.
            ' Any exception from the chosen action ends up in a message box rather than escaping
            ' the event.
            Select Case e.Column.Name
                Case "View"
                    ViewDocument(e)
                Case "Cancel"
                    CancelOrder(e)
                Case "AddDocument"
                    AddDocuments(e)
            End Select

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub _savedDocumentsThread_DoWork(sender As Object, e As DoWorkEventArgs) Handles _savedDocumentsThread.DoWork
        ' Runs on the worker thread and only stores the result in _docs. The grid itself is bound
        ' later in RunWorkerCompleted, back on the UI thread.
        _docs = HelperFunctions.GetSavedDocuments(clientId, ccMasterId, args(2), args(1).Trim, docsInCloud, Nothing)
    End Sub

    Private Sub _savedDocumentsThread_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs) Handles _savedDocumentsThread.RunWorkerCompleted
        ' BeginUpdate and EndUpdate batch the sort, rebind and selection changes into a single
        ' layout pass. The column resize runs after EndUpdate so it measures the new rows.
        uxAttachDocumentsGridView.TableElement.BeginUpdate()
        uxAttachDocumentsGridView.SortDescriptors.Clear()
        uxAttachDocumentsGridView.SortDescriptors.Add(New SortDescriptor("DocName", ListSortDirection.Ascending))
        uxAttachDocumentsGridView.EnableSorting = True

        ' Setting DataSource to Nothing first forces a full rebind even when _docs is the same
        ' list object as before.
        uxAttachDocumentsGridView.DataSource = Nothing
        uxAttachDocumentsGridView.DataSource = _docs

        ' The first row is made current only when there are documents, because ChildRows(0) does
        ' not exist for an empty list.
        If _docs.Count > 0 Then
            uxAttachDocumentsGridView.ChildRows(0).IsCurrent = True
        End If

        uxAttachDocumentsGridView.TableElement.EndUpdate()
        HelperFunctions.ResizeGridColumns(uxAttachDocumentsGridView)
    End Sub

    Private Sub AddDocuments(e As GridViewCellEventArgs)
        ' The dialog receives the file's context: the client number, the trimmed file number, the
        ' data path, the ids and the credentials. It also gets the clicked row's OrderId, so any
        ' documents added are tied to that order.
        Using AddDocumentsEPR = New AddDocumentsEPR With {
                 .credsCollab = credsCollab,
                 .creds = creds,
                 .FileNo = args(1).Trim,
                 .DataPath = args(2),
                 .ClientNo = args(0),
                 .clientId = clientId,
                 .ccMasterId = ccMasterId,
                 .DocsInCloud = docsInCloud,
                 .OrderGuid = e.Row.Cells("OrderId").Value
             }
            AddDocumentsEPR.ShowDialog()
        End Using

        uxFilesWaitingBar.StartWaiting()
        uxFilesWaitingBar.Visible = True
        ' RunWorkerAsync throws if the worker is still running, so a refresh that is already under
        ' way is left to finish.
        If Not _lienSearchDocuments.IsBusy Then
            _lienSearchDocuments.RunWorkerAsync()
        End If

    End Sub

    Private Sub CancelOrder(e As GridViewCellEventArgs)

        Try
            Using cancel = New RejectForm With {
                    .isCancelOrder = True
                }
                cancel.ShowDialog()
                ' Nothing is sent when the dialog was dismissed. A blank or whitespace-only reason
                ' is sent as "N/A".
                If Not cancel.cancel Then
                    Dim reason = cancel.reason.Trim
                    If reason = String.Empty Then
                        reason = "N/A"
                    End If
                    APIFunctions.CancelOrder(partner, "Lien", creds.userName, args(1).Trim, ccMasterId, clientId, e.Row.Cells("OrderId").Value, reason)

                End If
            End Using


        Catch ex As Exception
            MessageBox.Show(ex.Message & vbCrLf & "at CancelOrder")
        End Try

        ' The refresh runs whether the order was cancelled, the dialog was dismissed, or the call
        ' failed.
        uxFilesWaitingBar.StartWaiting()
        uxFilesWaitingBar.Visible = True
        If Not _lienSearchDocuments.IsBusy Then
            _lienSearchDocuments.RunWorkerAsync()
        End If
    End Sub

    Private Sub ViewDocument(e As GridViewCellEventArgs)
        Using New WaitCursor
            Try
                ' Stores the document's name and id in args(6) and args(7), then downloads the
                ' document into the archive folder. That folder is the data path followed by
                ' "ARCHIVE DOCUMENTS\" and the sanitised file number. Because args(2) is joined
                ' directly to that text, it has to end with a separator.
                args(6) = uxLienSearchDocumentsGridView.Rows(e.RowIndex).Cells("Documentname").Value
                args(7) = uxLienSearchDocumentsGridView.Rows(e.RowIndex).Cells("DocumentId").Value
                DownloadDocumentFromCloud(args(0), args(1).Trim, args(7), args(2) & "ARCHIVE DOCUMENTS\" & HelperFunctions.ValidFileName(args(1).Trim) & "\")
                Dim doc As String = args(2) & "ARCHIVE DOCUMENTS\" & HelperFunctions.ValidFileName(args(1).Trim) & "\" & args(6)
                ' The document is opened with its associated application only if the download
                ' actually produced the file. Otherwise the click does nothing.
                If File.Exists(doc) Then
                    Process.Start(doc)
                End If
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End Using
    End Sub

#Region "Order Functions"
    ''' <summary>
    ''' Uploads a document through a modal RadForm1 and then looks up the new id by the file's name
    ''' alone. For example, "C:\x\deed.pdf" is looked up as "deed.pdf". If the upload or the lookup
    ''' throws, the error is shown and 0 is returned.
    ''' </summary>
    Private Function UploadDocument(docName As String) As Long
        Dim docId As Long = 0
        Try
            Using upload = New RadForm1 With {
            .creds = creds,
                .uploadDocumentFullName = docName,
                .clientId = clientId,
                .ccMasterId = ccMasterId
                }
                upload.ShowDialog()
            End Using

            docId = APIFunctions.GetDocumentIdByName(args(0), args(1).Trim, Path.GetFileName(docName), creds.userName, creds.userPassword)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        Return docId
    End Function

    Private Sub uxGetLienSearchButton_Click(sender As System.Object, e As System.EventArgs) Handles uxGetLienSearchButton.Click
        Dim request As WebRequest = Nothing
        Dim docIDList As New List(Of Long)
        Dim partnerName As String = String.Empty
        Using New WaitCursor

            ' errorDesc starts as "**SUCCESS**" and is switched to "**ERROR**" on any failed
            ' submission below.
            errorDesc = "**SUCCESS**"
            Try

                ' Maps the partner key to its order endpoint and to the partner name used for the
                ' required-items record. Only the EPR key uses a different route shape, and it
                ' keeps the key itself as the name.
                Select Case partner
                    Case "PDR"
                        request = WebRequest.Create(APIFunctions.MakeRequestPath("User/LienSearch/PropertyDebtResearch/SendLienSearchOrderRequest"))
                        partnerName = "Real Res"

                    Case "AbramowitzPropertyResearch"
                        request = WebRequest.Create(APIFunctions.MakeRequestPath("User/LienSearch/AbramowitzPropertyResearch/SendLienSearchOrderRequest"))
                        partnerName = "Abramowitz Property Research"

                    Case "EntrustPropertyResearch"
                        request = WebRequest.Create(APIFunctions.MakeRequestPath("User/LienSearch/EntrustPropertyResearch/SendLienSearchOrderRequest"))
                        partnerName = "Entrust Property Research"

                    Case "TargetLien"
                        request = WebRequest.Create(APIFunctions.MakeRequestPath("User/LienSearch/TargetPropertyResearch/SendLienSearchOrderRequest"))
                        partnerName = "Target Lien Search"

                    Case "ClearChoice"
                        request = WebRequest.Create(APIFunctions.MakeRequestPath("User/LienSearch/ClearChoice/SendLienSearchOrderRequest"))
                        partnerName = "Clear Choice"

                    Case "Integrity Lien Search", "ILS"
                        request = WebRequest.Create(APIFunctions.MakeRequestPath("User/LienSearch/IntegrityLienSearch/SendLienSearchOrderRequest"))
                        partnerName = "Integrity Lien Search"

                    Case "Elite Property Research"
                        request = WebRequest.Create(APIFunctions.MakeRequestPath("LienSearch/EPR/submitEPRLienSearch"))
                        partnerName = partner
                End Select

                ' Only rows whose first cell is nonzero take part in the order. Column 2 holds the
                ' local path and column 3 the stored document id. When documents live in the
                ' cloud, an id already in column 3 is reused and only rows with id 0 are uploaded;
                ' otherwise every flagged row is uploaded again. Each handled row is unflagged and
                ' keeps its id, so a later submit does not add it a second time.
                For Each doc As GridViewRowInfo In uxAttachDocumentsGridView.Rows
                    If doc.Cells(0).Value <> 0 Then
                        Dim docId As Long = 0
                        If docsInCloud Then
                            If doc.Cells(3).Value = 0 Then
                                docId = UploadDocument(doc.Cells(2).Value)
                                docIDList.Add(docId)
                                doc.Cells(3).Value = docId
                                doc.Cells(0).Value = 0
                            Else
                                docId = CLng(doc.Cells(3).Value)
                                docIDList.Add(docId)
                                doc.Cells(0).Value = 0
                            End If
                        Else
                            'Upload Document to Collab Module
                            docId = UploadDocument(doc.Cells(2).Value)
                            docIDList.Add(docId)
                            doc.Cells(3).Value = docId
                            doc.Cells(0).Value = 0
                        End If

                    End If
                Next

                ' The timeout of 60000 milliseconds gives each call up to 60 seconds.
                request.Method = "POST"
                request.Timeout = 60000
                request.ContentType = "application/json"
                If partner = "Elite Property Research" Then
                    Dim eAPIRequest As New EPRLienRequest
                    With eAPIRequest
                        .emailAddress = creds.userName
                        .CCMasterID = ccMasterId
                        .ClientID = clientId
                        .productid = uxOrderTypesDropDown.SelectedValue
                        .companyid = credsCollab.Credential.APIKey

                        ' The closing date is sent only when the file record is loaded and has a
                        ' close date; otherwise the field keeps its default.
                        If Not entCcMaster Is Nothing Then
                            If entCcMaster.CLOSEDATE.HasValue Then
                                .closingDate = entCcMaster.CLOSEDATE.Value
                            End If

                        End If


                        ' Each option defaults to False and is set only when its check box is on.
                        .rushOrder = False
                        If uxRushCheckBox.ToggleState = Enumerations.ToggleState.On Then
                            .rushOrder = True
                        End If

                        .comment = uxInstructionsTextBox.Text.Trim
                        .needByDate = uxNeedByDatePicker.Value

                        .add_estoppel = False
                        If uxAddEstoppelCheckBox.ToggleState = Enumerations.ToggleState.On Then
                            .add_estoppel = True
                        End If

                        .add_survey = False
                        If uxAddSurveyCheckBox.ToggleState = Enumerations.ToggleState.On Then
                            .add_survey = True
                        End If

                        .assoc_name = uxAssociationName.Text.Trim
                        .assoc_no = uxAssociationNumber.Text.Trim
                        .assoc_contact = uxAssociationContact.Text.Trim
                        .assoc_contact_email = uxAssociationEmail.Text.Trim
                        .assoc_contact_phone = uxAssociationPhone.Text.Trim
                        .productName = uxOrderTypesDropDown.Text
                        .optional_comment = String.Empty
                    End With

                    ' MaxJsonLength is raised to Int32.MaxValue so that large payloads do not
                    ' exceed the serializer's default limit.
                    Dim serializer = New JavaScriptSerializer With {.MaxJsonLength = Int32.MaxValue}
                    Dim postData = serializer.Serialize(eAPIRequest)

                    Dim encoding = System.Text.Encoding.UTF8
                    Dim dataBytes = encoding.GetBytes(postData)

                    ' ContentLength must be the UTF-8 byte count and must be set before the
                    ' request stream is opened. A character such as "é" takes 2 bytes, so the
                    ' string length would be too small.
                    request.ContentLength = dataBytes.Length

                    Using dataStream = request.GetRequestStream
                        dataStream.Write(dataBytes, 0, dataBytes.Length)
                    End Using

                    Dim eprResponse As New EPRSubmitOrderResponse
                    Using reader = New StreamReader(request.GetResponse.GetResponseStream)

                        Dim objResponse = reader.ReadToEnd()
                        eprResponse = serializer.Deserialize(Of EPRSubmitOrderResponse)(objResponse)

                    End Using

                    ' A nonzero Result means the partner rejected the order. If the reason
                    ' mentions "Credentials", the user is asked for new partner credentials.
                    ' Cancelling that prompt leaves credsCollab as Nothing and exits at once,
                    ' which skips the form reset and the refresh at the end.
                    If eprResponse.Result <> 0 Then
                        errorDesc = "**ERROR**"
                        MessageBox.Show("Could not submit order." & vbCrLf & eprResponse.ErrorDescription)
                        If eprResponse.ErrorDescription.Contains("Credentials") Then
                            credsCollab = HelperFunctions.ChangeCollaborationCredentials(clientId, creds, credsCollab, partner)
                            If credsCollab Is Nothing Then
                                Exit Sub
                            End If
                        End If
                    Else
                        ' On success, the order is recorded as a required item: type "Lien Search
                        ' - " plus the partner name, today's date as the order date, the need-by
                        ' date and the instructions. It also stores the partner's OrderID.
                        Dim dal = New CritItemsDAL(args(2), dbEngine)
                        Dim entity = dal.Initialize_Field_Values
                        entity.TYPE = "Lien Search" & " - " & partnerName
                        entity.NAMEADDRX = partnerName
                        entity.ORDERDATE = Format(Now(), "MM/dd/yyyy")
                        entity.CRITDATE = uxNeedByDatePicker.Text
                        entity.NOTES = uxInstructionsTextBox.Text.Trim
                        entity.OrderID = eprResponse.OrderID
                        Dim Result As Integer = dal.AddRecord(entity, args(1).Trim)
                        ' AddRecord returns an error code. Any nonzero value shows that code, but
                        ' the sync below still runs.
                        If Result Then
                            MessageBox.Show("Error: " & Result.ToString & " adding record to required items.")
                        End If
                        SyncCriticalItem()
                    End If

                Else
                    ' The partner credentials are sent only when credsCollab is set. RushOrder is
                    ' "Yes" or empty, and the need-by date is sent as a short date string. The ids
                    ' gathered from the attach grid travel in documentIDList.
                    Dim orderRequest As New LienSearchOrderRequest
                    With orderRequest
                        .ClientNo = args(0)
                        .FileNo = args(1).Trim
                        .EmailID = creds.userName
                        .Password = creds.userPassword
                        If Not credsCollab Is Nothing Then
                            .LienSearchCredentialsID = credsCollab.Credential.CollabUserName
                            .LienSearchCredentialsPWD = credsCollab.Credential.CollabPassword
                        End If

                        .LienSearchPartner = partner
                        .OrderType = uxOrderTypesDropDown.SelectedValue
                        .OrderTypeDescription = uxOrderTypesDropDown.SelectedItem.Text
                        .LienProductOptions = "0"
                        .RushOrder = String.Empty
                        If uxRushCheckBox.CheckState = CheckState.Checked Then
                            .RushOrder = "Yes"
                        End If
                        .PayOffLetterOnly = String.Empty
                        .IsShortSale = String.Empty
                        .AdditionalContactEmail = uxAdditionContactTextBox.Text.Trim
                        .SpecialInstructions = uxInstructionsTextBox.Text.Trim
                        .NeedByDate = uxNeedByDatePicker.Value.ToShortDateString
                        .documentIDList = docIDList
                    End With

                    Dim jSearializer = New JavaScriptSerializer With {.MaxJsonLength = Int32.MaxValue}
                    Dim postData = jSearializer.Serialize(orderRequest)
                    Dim encoding = System.Text.Encoding.UTF8
                    Dim dataBytes = encoding.GetBytes(postData)
                    request.ContentLength = dataBytes.Length
                    Using dataStream = request.GetRequestStream
                        dataStream.Write(dataBytes, 0, dataBytes.Length)
                    End Using
                    Dim orderResponse As New LienSearchOrderResponse

                    Using reader = New StreamReader(request.GetResponse.GetResponseStream)
                        Dim objResponse = reader.ReadToEnd()
                        orderResponse = jSearializer.Deserialize(Of LienSearchOrderResponse)(objResponse)
                    End Using

                    If orderResponse.Result <> 0 Then
                        errorDesc = "**ERROR**"
                        MessageBox.Show("Could not submit order." & vbCrLf & orderResponse.ErrorDescription)
                        ' Only the two partner keys listed here are offered a credential change
                        ' when the error mentions "Credentials". Other partners just see the error
                        ' message.
                        Select Case partner
                            Case "Integrity Lien Search", "ILS"
                                If orderResponse.ErrorDescription.Contains("Credentials") Then
                                    credsCollab = HelperFunctions.ChangeCollaborationCredentials(clientId, creds, credsCollab, partner)
                                    If credsCollab Is Nothing Then
                                        Exit Sub
                                    End If

                                End If
                        End Select


                    Else
                        Dim dal As New CritItemsDAL(args(2), dbEngine)
                        Dim entity = dal.Initialize_Field_Values
                        entity.TYPE = "Lien Search" & " - " & partnerName
                        entity.NAMEADDRX = partnerName
                        entity.ORDERDATE = Format(Now, "MM/dd/yyyy")
                        entity.CRITDATE = uxNeedByDatePicker.Text
                        entity.NOTES = uxInstructionsTextBox.Text.Trim
                        ' Here the stored order id is the one the lien search partner returned,
                        ' not an id from this system.
                        entity.OrderID = orderResponse.OrderIDFromLienSearchPartner
                        Dim Result As Integer = dal.AddRecord(entity, args(1).Trim)
                        If Result Then MessageBox.Show("Error: " & Result.ToString & " adding record to required items.")
                        SyncCriticalItem()
                    End If

                End If

            Catch ex As Exception
                MessageBox.Show("Could not submit order." & vbCrLf & ex.Message)
                errorDesc = "**ERROR**"
            End Try

            ' Whether the order succeeded or failed, the rush flag and the instructions are
            ' cleared and the order grid is reloaded. The early exits above skip this step.
            uxRushCheckBox.CheckState = System.Windows.Forms.CheckState.Unchecked
            uxInstructionsTextBox.Text = String.Empty
            uxFilesWaitingBar.StartWaiting()
            uxFilesWaitingBar.Visible = True
            If Not _lienSearchDocuments.IsBusy Then
                _lienSearchDocuments.RunWorkerAsync()
            End If
        End Using


    End Sub

    ''' <summary>
    ''' Posts the client, file and partner credentials to the order types endpoint. The empty Catch
    ''' swallows every failure, so this call never interrupts the order flow that calls it.
    ''' </summary>
    Private Sub SyncCriticalItem()
        Dim request As WebRequest = Nothing
        Try
            request = WebRequest.Create(APIFunctions.MakeRequestPath("User/LienSearch/GetOrderTypes"))
            request.Method = "POST"
            request.Timeout = 60000
            request.ContentType = "application/json"
            Dim orderTypesRequest = New LienSearchOrderTypesRequest
            With orderTypesRequest
                .ClientNo = args(0)
                .EmailID = creds.userName
                .FileNo = args(1).Trim
                If Not credsCollab Is Nothing Then
                    .LienSearchCredentialsID = credsCollab.Credential.CollabUserName
                    .LienSearchCredentialsPWD = credsCollab.Credential.CollabPassword
                End If
                .LienSearchPartner = partner
                .Password = creds.userPassword
            End With

            Dim serializer = New JavaScriptSerializer With {.MaxJsonLength = Int32.MaxValue}
            Dim postData = serializer.Serialize(orderTypesRequest)
            Dim encoding = System.Text.Encoding.UTF8
            Dim dataBytes = encoding.GetBytes(postData)
            ' As in the order request, the length is the UTF-8 byte count and must be set before
            ' the body is written.
            request.ContentLength = dataBytes.Length

            Using dataStream = request.GetRequestStream
                dataStream.Write(dataBytes, 0, dataBytes.Length)
            End Using
            Dim csr As New LienSearchOrderTypesResponse
            Using reader = New StreamReader(request.GetResponse.GetResponseStream)
                Dim objResponse = reader.ReadToEnd()
                csr = serializer.Deserialize(Of LienSearchOrderTypesResponse)(objResponse)

            End Using

        Catch ex As Exception
        End Try
    End Sub


#End Region

    Private Sub uxLienSearchDocumentsGridView_CellFormatting(sender As Object, e As Telerik.WinControls.UI.CellFormattingEventArgs) Handles uxLienSearchDocumentsGridView.CellFormatting
        ' The View button is enabled only when the row has a document name. The Cancel button is
        ' disabled for Cancelled, Canceled, Cancellation Pending and Held orders, both spellings
        ' included, so those orders cannot be cancelled again.
        Select Case e.CellElement.ColumnInfo.Name
            Case "View"
                If e.Row.Cells("Documentname").Value = String.Empty Then
                    e.CellElement.Enabled = False
                Else
                    e.CellElement.Enabled = True
                End If
            Case "Cancel"
                Dim row = e.Row
                If row.Cells("OrderStatus").Value = "Cancelled" OrElse
                    row.Cells("OrderStatus").Value = "Cancellation Pending" OrElse
                    row.Cells("OrderStatus").Value = "Held" OrElse
                    row.Cells("OrderStatus").Value = "Canceled" Then
                    e.CellElement.Enabled = False
                Else
                    e.CellElement.Enabled = True
                End If
        End Select
        ' The exact type check skips subclasses of GridCommandCellElement. When the cell's button
        ' has an image, its fill and border are collapsed so that only the icon shows.
        If e.CellElement.GetType() = GetType(GridCommandCellElement) Then
            Dim ce = TryCast(e.CellElement, GridCommandCellElement)
            If ce IsNot Nothing Then
                Dim rb = DirectCast(e.CellElement.Children(0), RadButtonElement)
                If rb.Image IsNot Nothing Then
                    ce.CommandButton.ButtonFillElement.Visibility = ElementVisibility.Collapsed
                    ce.CommandButton.BorderElement.Visibility = ElementVisibility.Collapsed
                End If
            End If
        End If
    End Sub


    Private Sub LienSearch_Shown(sender As System.Object, e As System.EventArgs) Handles Me.Shown
        ' The logo is assigned once the form is shown, at its natural size with no stretching.
        PictureBox1.SizeMode = PictureBoxSizeMode.Normal
        PictureBox1.Image = logo
    End Sub

    Private Sub DownloadDocumentFromCloud(clientNo As String, fileNo As String, docId As String, archivePath As String)
        Try
            ' The download runs inside a modal RadForm1 that is given the document id and the
            ' target archive folder. Any exception is shown to the user instead of being passed
            ' on.
            Using downloadDocumentClass = New RadForm1 With {
                    .creds = creds,
                    .docId = docId,
                    .archivePath = archivePath,
                    .ccMasterId = ccMasterId,
                    .clientId = clientId}
                downloadDocumentClass.ShowDialog()
            End Using

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub btnCredentials_Click(sender As Object, e As EventArgs) Handles btnCredentials.Click
        ' credsCollab is replaced before the check, so cancelling the prompt leaves it as Nothing.
        ' In that case the login label and the partner screen are left as they were.
        credsCollab = HelperFunctions.ChangeCollaborationCredentials(clientId, creds, credsCollab, partner)
        If credsCollab Is Nothing Then
            Exit Sub
        End If
        uxPartnerLogin.Text = credsCollab.Credential.CollabUserName
        SetupPartnerScreen()
    End Sub

End Class
