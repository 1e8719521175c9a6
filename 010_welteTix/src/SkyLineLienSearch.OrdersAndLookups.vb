' Runs the lien search order workflow for this form. It submits a new order as JSON, refreshes,
' cancels, attaches to and views existing orders, and loads the order type, property type and
' service lists that fill the submit screen. Most actions end by starting the _lienSearchDocuments
' background worker to reload the order list, guarded by IsBusy so a second reload is skipped
' while one runs. The shared args array carries the client number at index 0, the file number at 1
' and the data path at 2; the selected document name and id are put at 6 and 7. SetupPartnerScreen
' loads order types before services because the services request reads the order type dropdown's
' text.
Imports System.ComponentModel
Imports System.IO
Imports DTI.ImageMan.Core
Imports System.Text
Imports System.Net
Imports System.Web.Script.Serialization
Imports Newtonsoft.Json

Partial Public Class SkyLineLienSearch
    Inherits Telerik.WinControls.UI.RadForm

    ''' <summary>
    ''' Asks the API for the current status and documents of the clicked row's OrderId. On success,
    ''' each returned document is uploaded to the cloud under the "Lien" category, the stored order
    ''' status is updated and the order list is reloaded.
    ''' </summary>
    Private Sub RefreshOrder(e As Telerik.WinControls.UI.GridViewCellEventArgs)
        ' Uses the GET helper with an empty body; only the email address is escaped, since it can
        ' hold characters such as '@' or '+'.
        Dim lienSearch As SkylineLienRefreshResponse = JsonConvert.DeserializeObject(Of SkylineLienRefreshResponse)(APIFunctions.CallBrariZaAPI(WebMethods.GETMethod, "LienSearch/SkylineLien/RefreshOrderStatus?orderID=" & e.Row.Cells("OrderId").Value & "&emailAddress=" & Uri.EscapeDataString(creds.userName) & "&ClientID=" & clientId & "&CCMasterID=" & ccMasterId, ""))

        If lienSearch.success Then
            For Each docResp As document In lienSearch.docs
                ' Each document is passed as its name plus its raw bytes, together with the form's
                ' cloud document list.
                HelperFunctions.UploadDocumentToCloud(args, clientId, ccMasterId, creds, docResp.DocumentName, "Lien", docResp.docBytes, docsInCloud)
            Next

            Using Client As New welteTix.ccLink.TelteNexClient
                ' args(1) and args(0) go in file-number, client-number order here, the reverse of
                ' how most calls in this file pass them.
                Client.UpdateLienSearchOrderForACCMasterIDAndOrderID(args(1), args(0), ccMasterId, e.Row.Cells("OrderId").Value, lienSearch.status)
            End Using

            ' The IsBusy check keeps RunWorkerAsync from throwing while a reload is already
            ' running; that running reload then supplies the list.
            If Not _lienSearchDocuments.IsBusy Then
                _lienSearchDocuments.RunWorkerAsync()
            End If

            MsgBox(lienSearch.docs.Count & " documents downloaded")
        Else
            ' On failure nothing is uploaded or updated; only the server's error text is shown.
            MsgBox(lienSearch.ErrorMessage, MsgBoxStyle.Critical, "Refresh Response")
        End If
    End Sub
    Private Sub _savedDocumentsThread_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles _savedDocumentsThread.DoWork
        ' Runs on the worker thread and only fills _docs; the grid is touched in
        ' RunWorkerCompleted, which runs back on the UI thread.
        _docs = HelperFunctions.GetSavedDocuments(clientId, ccMasterId, args(2), args(1).Trim, docsInCloud, Nothing)
    End Sub
    Private Sub _savedDocumentsThread_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles _savedDocumentsThread.RunWorkerCompleted
        ' BeginUpdate and EndUpdate batch the sort change and the rebinding into one redraw.
        uxAttachDocumentsGridView.TableElement.BeginUpdate()
        uxAttachDocumentsGridView.SortDescriptors.Clear()
        uxAttachDocumentsGridView.SortDescriptors.Add(New Telerik.WinControls.Data.SortDescriptor("DocName", ListSortDirection.Ascending))
        uxAttachDocumentsGridView.EnableSorting = True
        ' Setting DataSource to Nothing first makes the grid rebind even when _docs is the same
        ' list instance as before.
        uxAttachDocumentsGridView.DataSource = Nothing
        uxAttachDocumentsGridView.DataSource = _docs
        ' Only selects a row when rows exist; after the DocName sort, row 0 is the alphabetically
        ' first document.
        If _docs.Count > 0 Then
            uxAttachDocumentsGridView.ChildRows(0).IsCurrent = True
        End If
        uxAttachDocumentsGridView.TableElement.EndUpdate()
        ResizeGridColumns(uxAttachDocumentsGridView)
    End Sub

    Private Sub AddDocuments(e As Telerik.WinControls.UI.GridViewCellEventArgs)

        ' The attach dialog is modal, so the reload below starts only after the user closes it.
        Using frm As New AddDocumentsEPR()
            frm.credsCollab = credsCollab
            frm.creds = creds
            frm.FileNo = args(1).Trim()
            frm.DataPath = args(2)
            frm.ClientNo = args(0)
            frm.clientId = clientId
            frm.ccMasterId = ccMasterId
            frm.DocsInCloud = docsInCloud
            frm.OrderGuid = e.Row.Cells("OrderId").Value
            frm.clientId = clientId
            frm.ccMasterId = ccMasterId
            frm.ShowDialog()
        End Using
        ' The waiting bar is shown while the order list reloads.
        uxFilesWaitingBar.StartWaiting()
        uxFilesWaitingBar.Visible = True

        If Not _lienSearchDocuments.IsBusy Then
            _lienSearchDocuments.RunWorkerAsync()
        End If

    End Sub
    Private Sub CancelOrder(e As Telerik.WinControls.UI.GridViewCellEventArgs)
        Try
            ' The reject dialog is reused for cancelling by setting isCancelOrder; its cancel flag
            ' means the user backed out, and then no API call is made.
            Using rejectForm As New RejectForm
                rejectForm.isCancelOrder = True
                rejectForm.ShowDialog()
                If Not rejectForm.cancel Then
                    Dim reason As String = rejectForm.reason.Trim
                    ' A blank reason is sent as "N/A", so the cancel call never gets an empty
                    ' reason.
                    If reason = String.Empty Then
                        reason = "N/A"
                    End If
                    APIFunctions.CancelOrder(partner, "Lien", creds.userName, args(1).Trim, ccMasterId, clientId, e.Row.Cells("OrderId").Value, reason)
                End If

            End Using

        Catch ex As Exception
            ' Errors from the dialog or the cancel call are shown but do not stop the reload
            ' below.
            MessageBox.Show(ex.Message & vbNewLine & "at CancelOrder")
        End Try

        ' The reload also runs when the user backed out, so the grid shows whatever status the
        ' server holds.
        uxFilesWaitingBar.StartWaiting()
        uxFilesWaitingBar.Visible = True

        If Not _lienSearchDocuments.IsBusy Then
            _lienSearchDocuments.RunWorkerAsync()
        End If
    End Sub
    Private Sub ViewDocument(e As Telerik.WinControls.UI.GridViewCellEventArgs)
        Using New WaitCursor
            Try
                ' The selected row's document name and id are kept in args(6) and args(7), and
                ' they stay there after this method returns.
                args(6) = uxLienSearchDocumentsGridView.Rows(e.RowIndex).Cells("Documentname").Value
                args(7) = uxLienSearchDocumentsGridView.Rows(e.RowIndex).Cells("DocumentId").Value
                ' The archive folder is the data path, then "ARCHIVE DOCUMENTS", then the cleaned
                ' file number. For example, C:\Data\ with file 123 gives C:\Data\ARCHIVE
                ' DOCUMENTS\123\ when ValidFileName leaves 123 unchanged, so args(2) must end with
                ' a backslash.
                DownloadDocumentFromCloud(args(0), args(1).Trim, args(7), args(2) & "ARCHIVE DOCUMENTS\" & ValidFileName(args(1).Trim) & "\")
                Dim fileString As String = args(2) & "ARCHIVE DOCUMENTS\" & ValidFileName(args(1).Trim) & "\" & args(6)

                ' Process.Start opens the file with its associated program; if the download
                ' produced no file, nothing opens and no message is shown.
                If System.IO.File.Exists(fileString) Then
                    System.Diagnostics.Process.Start(fileString)
                End If

                ' Returning inside the Using block still disposes the WaitCursor, which restores
                ' the cursor.
                Return

            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try

        End Using

    End Sub
    ''' <summary>
    ''' Uploads a local file through the modal transfer form, then looks up the stored document's id
    ''' by its bare file name under the client and file numbers. Returns 0 if either step throws.
    ''' </summary>
    Private Function UploadDocument(docName As String) As Long

        Dim docId As Long = 0
        Try
            Using upload As New RadForm1
                upload.creds = creds
                upload.uploadDocumentFullName = docName
                upload.clientId = clientId
                upload.ccMasterId = ccMasterId
                upload.ShowDialog()
            End Using

            docId = APIFunctions.GetDocumentIdByName(args(0), args(1).Trim, System.IO.Path.GetFileName(docName), creds.userName, creds.userPassword)

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

        Return docId
    End Function
    ''' <summary>
    ''' Builds an order from the form controls and posts it as JSON; on success it records a
    ''' critical item for the file. Afterwards it clears the instructions and reloads the order
    ''' list, except when a credentials prompt is cancelled.
    ''' </summary>
    Private Sub uxGetLienSearchButton_Click(sender As Object, e As EventArgs) Handles uxGetLienSearchButton.Click

        Dim request As WebRequest = Nothing
        Dim docIdList As New List(Of Long)
        Dim referenceNo As String = String.Empty
        Using New WaitCursor
            ' errorDesc starts as the success marker and switches to the error marker on either
            ' failure path below.
            errorDesc = "**SUCCESS**"

            Try
                request = WebRequest.Create(APIFunctions.MakeRequestPath("LienSearch/SkylineLien/SubmitLienSearch"))
                referenceNo = "Skyline Lien Search"
                request.Method = "POST"
                request.Timeout = 60000
                request.ContentType = "application/json"
                Dim orderRequest As New SkylineLienOrderRequest

                With orderRequest
                    .emailAddress = creds.userName
                    .CCMasterID = ccMasterId
                    .ClientID = clientId
                    ' Dates are sent as DateTime.ToString text, so their format follows the
                    ' current culture.
                    .needByDate = uxNeedByDatePicker.Value.ToString
                    .closingDate = uxClosingDateDatePicker.Value.ToString
                    .additionalEmail = uxAdditionContactTextBox.Text
                    .orderType = uxOrderTypesDropDown.SelectedValue
                    .orderTypeText = uxOrderTypesDropDown.SelectedItem.Text
                    .propertyType = uxPropertyTypesDropDown.SelectedValue
                    .specialInstructions = uxInstructionsTextBox.Text
                    .serviceKeysList = New List(Of String)
                    For Each row In uxJacketEndorsementsRadGridView.Rows
                        ' Column 0 holds the selection flag; rows with a nonzero value are chosen
                        ' and add their service_key.
                        If row.Cells(0).Value <> 0 Then
                            .serviceKeysList.Add(row.Cells("service_key").Value.ToString())
                        End If
                    Next
                    .isRush = uxRush.Checked
                End With


                ' MaxJsonLength is raised to Integer.MaxValue so large bodies do not exceed the
                ' serializer's default limit.
                Dim serializer As New JavaScriptSerializer() With {.MaxJsonLength = Integer.MaxValue}
                Dim requestBodyJson As String = serializer.Serialize(orderRequest)
                Dim bytes As Byte() = Encoding.UTF8.GetBytes(requestBodyJson)
                ' ContentLength comes from the UTF-8 byte count, not the string length, because
                ' some characters take more than one byte.
                request.ContentLength = bytes.Length
                Using requestStream As Stream = request.GetRequestStream()
                    requestStream.Write(bytes, 0, bytes.Length)
                End Using

                Dim lienSearchResponse As New EPRSubmitOrderResponse
                ' GetResponse throws a WebException on an error status or a timeout, which goes to
                ' the Catch below.
                Using reader As New System.IO.StreamReader(request.GetResponse.GetResponseStream())

                    Dim body As String = reader.ReadToEnd()
                    lienSearchResponse = serializer.Deserialize(Of EPRSubmitOrderResponse)(body)

                End Using
                If lienSearchResponse.Result <> Result.Success Then
                    errorDesc = "**ERROR**"
                    MessageBox.Show("Could not submit order." & vbNewLine & lienSearchResponse.ErrorDescription)
                    ' A credentials-related error opens the credential prompt; if the user cancels
                    ' it, the method returns at once and skips the reset and the reload.
                    If lienSearchResponse.ErrorDescription.Contains("Credentials") Then
                        'Update credentials
                        credsCollab = HelperFunctions.ChangeCollaborationCredentials(clientId, creds, credsCollab, partner)
                        If credsCollab Is Nothing Then
                            Return
                        End If
                    End If
                Else

                    'New critical Item here
                    Dim da As New CritItemsDAL(args(2), dbEngine)
                    Dim row As ccLink.CRITITEM = da.Initialize_Field_Values()
                    ' With referenceNo set above, the type reads "Lien Search - " followed by that
                    ' reference text.
                    row.TYPE = "Lien Search" & " - " & referenceNo
                    row.NAMEADDRX = referenceNo
                    ' The order date is today in MM/dd/yyyy, while the critical date takes the
                    ' need-by picker's displayed text.
                    row.ORDERDATE = Format(Now, "MM/dd/yyyy")
                    row.CRITDATE = uxNeedByDatePicker.Text
                    row.NOTES = uxInstructionsTextBox.Text.Trim
                    row.OrderID = lienSearchResponse.OrderID
                    Dim nReturn As Integer = da.AddRecord(row, args(1).Trim)
                    ' AddRecord's integer result is treated as an error code: any nonzero value is
                    ' reported and zero counts as success.
                    If nReturn Then
                        MessageBox.Show("Error: " & nReturn.ToString() & " adding record to required items.")
                    End If
                    ' Runs even when AddRecord reported an error.
                    SyncCriticalItem()
                End If

            Catch ex As Exception
                MessageBox.Show("Could not submit lien search." & vbNewLine & ex.Message)
                errorDesc = "**ERROR**"
            End Try
            uxInstructionsTextBox.Text = String.Empty
            uxFilesWaitingBar.StartWaiting()
            uxFilesWaitingBar.Visible = True
            If Not _lienSearchDocuments.IsBusy Then
                _lienSearchDocuments.RunWorkerAsync()
            End If
        End Using
    End Sub

    ''' <summary>
    ''' Posts the client number, file number, user login and partner credentials to the order types
    ''' endpoint and reads the reply into a local. The reply is not applied to the form, and any
    ''' exception is swallowed, so this call never interrupts a submit.
    ''' </summary>
    Private Sub SyncCriticalItem()
        Dim request As WebRequest = Nothing

        Try
            request = WebRequest.Create(APIFunctions.MakeRequestPath("User/LienSearch/GetOrderTypes"))
            request.Method = "POST"
            request.Timeout = 60000
            request.ContentType = "application/json"
            Dim lienSearchRequest As New LienSearchOrderTypesRequest
            With lienSearchRequest
                .ClientNo = args(0)
                .EmailID = creds.userName
                .FileNo = args(1).Trim()
                ' Partner credential fields are filled only when collaboration credentials exist;
                ' otherwise they stay at their defaults.
                If credsCollab IsNot Nothing Then
                    .LienSearchCredentialsID = credsCollab.Credential.CollabUserName
                    .LienSearchCredentialsPWD = credsCollab.Credential.CollabPassword
                End If
                .LienSearchPartner = partner
                .Password = creds.userPassword
            End With
            Dim serializer As New JavaScriptSerializer() With {.MaxJsonLength = Integer.MaxValue}
            Dim requestBodyJson As String = serializer.Serialize(lienSearchRequest)
            Dim bytes As Byte() = Encoding.UTF8.GetBytes(requestBodyJson)
            request.ContentLength = bytes.Length
            Using requestStream As Stream = request.GetRequestStream()
                requestStream.Write(bytes, 0, bytes.Length)
            End Using
            Dim lienSearchResponse As New LienSearchOrderTypesResponse
            Using reader As New System.IO.StreamReader(request.GetResponse.GetResponseStream())
                Dim body As String = reader.ReadToEnd()
                lienSearchResponse = serializer.Deserialize(Of LienSearchOrderTypesResponse)(body)
            End Using
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Grid cell elements are reused as rows scroll, so each branch sets Enabled both ways instead
    ''' of only disabling.
    ''' </summary>
    Private Sub uxLienSearchDocumentsGridView_CellFormatting(sender As Object, e As Telerik.WinControls.UI.CellFormattingEventArgs) Handles uxLienSearchDocumentsGridView.CellFormatting
        Select Case e.CellElement.ColumnInfo.Name
            Case "View"
                If e.Row.Cells("Documentname").Value = String.Empty Then
                    e.CellElement.Enabled = False
                Else
                    e.CellElement.Enabled = True
                End If
            Case "Cancel"

                With e.Row
                    ' Cancel is disabled for four statuses, including both spellings "Cancelled"
                    ' and "Canceled"; any other status leaves it enabled.
                    If .Cells("OrderStatus").Value = "Cancelled" OrElse .Cells("OrderStatus").Value = "Cancellation Pending" OrElse .Cells("OrderStatus").Value = "Held" OrElse .Cells("OrderStatus").Value = "Canceled" Then
                        e.CellElement.Enabled = False
                    Else
                        e.CellElement.Enabled = True
                    End If
                End With
        End Select

        ' This is an exact type match, so cells of a type derived from GridCommandCellElement are
        ' not styled here.
        If (e.CellElement.GetType() Is GetType(Telerik.WinControls.UI.GridCommandCellElement)) Then

            Dim cell As Telerik.WinControls.UI.GridCommandCellElement = CType(e.CellElement, Telerik.WinControls.UI.GridCommandCellElement)

            If Not cell Is Nothing Then
                ' Expects the first child to be the button element; the CType throws if it is not.
                Dim dItem As Telerik.WinControls.UI.RadButtonElement = CType(e.CellElement.Children.Item(0), Telerik.WinControls.UI.RadButtonElement)

                ' Buttons that have an image lose their fill and border, so only the image shows.
                If Not CType(dItem, Telerik.WinControls.UI.RadButtonItem).Image Is Nothing Then
                    cell.CommandButton.ButtonFillElement.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
                    cell.CommandButton.BorderElement.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
                End If

            End If

        End If


    End Sub

    ''' <summary>
    ''' The logo is shown at its natural size once the form is first displayed.
    ''' </summary>
    Private Sub LienSearch_Shown(sender As Object, e As EventArgs) Handles Me.Shown

        PictureBox1.SizeMode = PictureBoxSizeMode.Normal
        PictureBox1.Image = logo
    End Sub
    ''' <summary>
    ''' Downloads a document into archivePath through the modal transfer form; clientNo and fileNo
    ''' are not handed to that form.
    ''' </summary>
    Private Sub DownloadDocumentFromCloud(clientNo As String, fileNo As String, docId As String, archivePath As String)
        Try
            Using download As New RadForm1
                download.creds = creds
                download.docId = docId
                download.archivePath = archivePath
                download.ccMasterId = ccMasterId
                download.clientId = clientId
                download.ShowDialog()
            End Using

        Catch ex As Exception
            MessageBox.Show(ex.Message)

        End Try

    End Sub

    Private Sub btnCredentials_Click(sender As Object, e As EventArgs) Handles btnCredentials.Click


        ' If the user cancels the prompt, credsCollab becomes Nothing and the screen is left as it
        ' is.
        credsCollab = HelperFunctions.ChangeCollaborationCredentials(clientId, creds, credsCollab, partner)
        If credsCollab Is Nothing Then
            Return
        End If
        uxPartnerLogin.Text = credsCollab.Credential.CollabUserName
        SetupPartnerScreen()

    End Sub
    ''' <summary>
    ''' Starts the order-list reload, then loads order types, property types and services in that
    ''' order. Each Get method catches and reports its own errors, and anything else is swallowed
    ''' here.
    ''' </summary>
    Private Sub SetupPartnerScreen()


        Try
            uxFilesWaitingBar.StartWaiting()
            uxFilesWaitingBar.Visible = True
            If Not _lienSearchDocuments.IsBusy Then
                _lienSearchDocuments.RunWorkerAsync()
            End If
            GetOrderTypes()
            GetPropertyTypes()
            GetLienOrderTypeServices()
            If entCcMaster IsNot Nothing Then
                If entCcMaster.CLOSEDATE.HasValue Then
                    ' A closing date already stored for the file is shown and the picker is
                    ' locked, so new orders use that date.
                    uxClosingDateDatePicker.Text = entCcMaster.CLOSEDATE.Value
                    uxClosingDateDatePicker.Enabled = False
                End If
            End If
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Loads the services for the selected order type. The dropdown's display text, not its
    ''' selected value, is sent as lienType, so GetOrderTypes must bind the dropdown first.
    ''' </summary>
    Private Sub GetLienOrderTypeServices()
        Dim request As WebRequest = Nothing
        errorDesc = "**SUCCESS**"
        Try

            request = WebRequest.Create(APIFunctions.MakeRequestPath("LienSearch/SkylineLien/GetLienOrderTypeServices?emailAddress=" & Uri.EscapeDataString(creds.userName) & "&CCMasterID=" & ccMasterId & "&ClientID=" & clientId & "&lienType=" & uxOrderTypesDropDown.Text))

            request.Method = "Get"
            request.Timeout = 60000
            request.ContentType = "application/json"
            Dim serializer As New JavaScriptSerializer() With {.MaxJsonLength = Integer.MaxValue}

            Dim response As SkylineLienOrderLienServiceResponse = Nothing
            Using reader As New System.IO.StreamReader(request.GetResponse.GetResponseStream())
                Dim body As String = reader.ReadToEnd()
                response = serializer.Deserialize(Of SkylineLienOrderLienServiceResponse)(body)
            End Using

            ' The group box and grid become visible only after a response has been read without an
            ' exception.
            uxAssociationGroupBox.Visible = True
            uxJacketEndorsementsRadGridView.Visible = True


            ' If the response or its nested order type is missing, the resulting exception is
            ' caught and reported below.
            uxJacketEndorsementsRadGridView.DataSource = response.SkylineLienOrderServiceOrderType.available_services
        Catch ex As Exception
            MessageBox.Show("Could Not load LienOrderTypeServices" & vbNewLine & ex.Message)
            errorDesc = "**Error**"
        End Try
    End Sub
    ''' <summary>
    ''' Fills the property type dropdown, showing "name" and keeping "type" as the value that the
    ''' submit handler sends.
    ''' </summary>
    Private Sub GetPropertyTypes()

        Dim request As WebRequest = Nothing
        errorDesc = "**SUCCESS**"
        Try

            request = WebRequest.Create(APIFunctions.MakeRequestPath("LienSearch/SkylineLien/GetPropertyTypes?emailAddress=" & Uri.EscapeDataString(creds.userName) & "&CCMasterID=" & ccMasterId & "&ClientID=" & clientId))

            request.Method = "Get"
            request.Timeout = 60000
            request.ContentType = "application/json"
            Dim serializer As New JavaScriptSerializer() With {.MaxJsonLength = Integer.MaxValue}

            Dim response As SkylineLienPropertyTypesResponse = Nothing
            Using reader As New System.IO.StreamReader(request.GetResponse.GetResponseStream())
                Dim body As String = reader.ReadToEnd()
                response = serializer.Deserialize(Of SkylineLienPropertyTypesResponse)(body)
            End Using
            uxPropertyTypesDropDown.DisplayMember = "name"
            uxPropertyTypesDropDown.ValueMember = "type"
            uxPropertyTypesDropDown.DataSource = response.propertyTypes
        Catch ex As Exception
            MessageBox.Show("Could Not load Property Types" & vbNewLine & ex.Message)
            errorDesc = "**Error**"
        End Try


    End Sub
    ''' <summary>
    ''' Fills the order type dropdown, showing "name" and keeping "order_type" as the value. The
    ''' services call reads the shown text and the submit handler reads both.
    ''' </summary>
    Private Sub GetOrderTypes()
        Dim request As WebRequest = Nothing
        errorDesc = "**SUCCESS**"
        Try

            request = WebRequest.Create(APIFunctions.MakeRequestPath("LienSearch/SkylineLien/GetOrderTypes?emailAddress=" & Uri.EscapeDataString(creds.userName) & "&CCMasterID=" & ccMasterId & "&ClientID=" & clientId))

            request.Method = "Get"
            request.Timeout = 60000
            request.ContentType = "application/json"
            Dim serializer As New JavaScriptSerializer() With {.MaxJsonLength = Integer.MaxValue}

            Dim response As SkylineLienOrderTypesResponse = Nothing
            Using reader As New System.IO.StreamReader(request.GetResponse.GetResponseStream())
                Dim body As String = reader.ReadToEnd()
                response = serializer.Deserialize(Of SkylineLienOrderTypesResponse)(body)
            End Using


            uxOrderTypesDropDown.DisplayMember = "name"
            uxOrderTypesDropDown.ValueMember = "order_type"

            uxOrderTypesDropDown.DataSource = response.orderTypes

        Catch ex As Exception
            MessageBox.Show("Could Not load Order Types" & vbNewLine & ex.Message)
            errorDesc = "**Error**"
        End Try


    End Sub
    ''' <summary>
    ''' Hands a new LienSearchOrderTypesResponse to the completed handler through e.Result; the
    ''' request configured here is not read from.
    ''' </summary>
    Private Sub _orderTypesThread_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles _orderTypesThread.DoWork
        Dim results As New LienSearchOrderTypesResponse
        Dim request As WebRequest = Nothing
        Try

            request = WebRequest.Create(APIFunctions.MakeRequestPath("LienSearch/SkylineLien/GetOrderTypes"))

            request.Method = "GET"
            request.Timeout = 60000
            request.ContentType = "application/json"

        Catch ex As Exception
        End Try

        e.Result = results
    End Sub
    ''' <summary>
    ''' Binds OrderTypeDescription and OrderTypeID, which are different fields from GetOrderTypes;
    ''' whichever binding runs last sets the dropdown.
    ''' </summary>
    Private Sub _orderTypesThread_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles _orderTypesThread.RunWorkerCompleted
        uxOrderTypesDropDown.BeginUpdate()
        uxOrderTypesDropDown.DisplayMember = "OrderTypeDescription"
        uxOrderTypesDropDown.ValueMember = "OrderTypeID"
        uxOrderTypesDropDown.DataSource = e.Result.OrderTypes
        uxOrderTypesDropDown.EndUpdate()
    End Sub
    ''' <summary>
    ''' Posts the client number, file number and partner to fetch the lien search order list on the
    ''' worker thread. Any failure is written to the console, and an empty list is returned instead.
    ''' </summary>
    Private Sub _lienSearchDocuments_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles _lienSearchDocuments.DoWork
        Dim lienSearchDocumentsList As New List(Of ccLink.tblLienSearch)
        Try

            Dim request As WebRequest = WebRequest.Create(APIFunctions.MakeRequestPath("User/LienSearch/GetLienSearchDocumentsByPartner"))

            request.Method = "POST"
            request.Timeout = 60000
            request.ContentType = "application/json"

            Dim eprDocList As New LienSearchGetDocumentsRequest
            With eprDocList
                .ClientNo = args(0)
                .FileNo = args(1).Trim()
                .LienSearchPartner = partner
                ' The short partner code "PDR" is sent under its full name; every other partner
                ' value is sent unchanged.
                Select Case partner
                    Case "PDR"
                        .LienSearchPartner = "PropertyDebtResearch"
                End Select

            End With

            Dim serializer As New JavaScriptSerializer() With {.MaxJsonLength = Integer.MaxValue}
            Dim requestBodyJson As String = serializer.Serialize(eprDocList)
            Dim bytes As Byte() = Encoding.UTF8.GetBytes(requestBodyJson)
            request.ContentLength = bytes.Length

            Using requestStream As Stream = request.GetRequestStream()
                requestStream.Write(bytes, 0, bytes.Length)
            End Using

            Using reader As New System.IO.StreamReader(request.GetResponse.GetResponseStream())
                Dim body As String = reader.ReadToEnd()
                lienSearchDocumentsList = serializer.Deserialize(Of List(Of ccLink.tblLienSearch))(body)
            End Using
        Catch ex As Exception
            Console.WriteLine(ex.Message)
        End Try

        ' The list, or the empty list after an error, is handed to the worker's completed handler.
        e.Result = lienSearchDocumentsList
    End Sub


End Class
