' Handles the order actions of the PropLogix form. Command-cell clicks in the order grid view,
' hold, cancel or update an order, and the submit button uploads the ticked documents and posts a
' new order. PropLogixSelection picks one of five server route families for each request.
' Form-level state (args, creds, clientId, docsInCloud) supplies the file number, folder paths and
' login. After a cancel, a submit, or a hold the server accepts, the _lienSearchDocuments worker
' reloads the order grid. A successful order is also stored as a critical item, followed by a call
' to SyncCriticalItem.
Imports welteTix.Models.Credentials
Imports System.Net
Imports System.Web.Script.Serialization
Imports System.IO
Imports System.ComponentModel
Imports CefSharp.WinForms
Imports CefSharp
Imports System.Diagnostics
Imports Telerik.WinControls.UI
Imports Telerik.WinControls
Imports System.Text
Imports Telerik.WinControls.Data

Partial Public Class PropLogixLienSearch
    Inherits Telerik.WinControls.UI.RadForm

#Disable Warning IDE1006 ' Naming Styles
#Enable Warning IDE1006 ' Naming Styles

    ''' <summary>
    ''' Asks the server to put the clicked row's order on hold through a GET request. The order grid
    ''' is refreshed only when the reply reads as True. Any exception, including a failed request,
    ''' is shown in a message box with the method name appended.
    ''' </summary>
    Private Sub HoldOrder(e As GridViewCellEventArgs)
        Using New WaitCursor()
            Try
                Dim request As WebRequest = Nothing

                ' Selections 0 to 4 map to lien search, HOA identification, tax certificate,
                ' payoff tracking and title curative routes. Any other value leaves request as
                ' Nothing, so setting Method below throws and the Catch reports it.
                Select Case PropLogixSelection
                    Case 0
                        ' Only the e-mail is escaped, because characters such as '+' or '@' would
                        ' otherwise change the query string; the OrderId cell value is inserted as
                        ' is.
                        request = WebRequest.Create(APIFunctions.MakeRequestPath("User/LienSearch/PropLogix/HoldPropLogixOrder?OrderId=" & e.Row.Cells("OrderId").Value & "&email=" & Uri.EscapeDataString(creds.userName) & "&ClientID=" & clientId.ToString))
                    Case 1
                        request = WebRequest.Create(APIFunctions.MakeRequestPath("User/HOAID/PropLogix/HoldPropLogixHOAIDOrder?OrderId=" & e.Row.Cells("OrderId").Value & "&email=" & Uri.EscapeDataString(creds.userName) & "&ClientID=" & clientId.ToString))
                    Case 2
                        request = WebRequest.Create(APIFunctions.MakeRequestPath("User/TaxCertificate/PropLogix/HoldPropLogixTaxCertificateOrder?OrderId=" & e.Row.Cells("OrderId").Value & "&email=" & Uri.EscapeDataString(creds.userName) & "&ClientID=" & clientId.ToString))
                    Case 3
                        request = WebRequest.Create(APIFunctions.MakeRequestPath("User/PayoffTracking/PropLogix/HoldPropLogixPayoffTrackingOrder?OrderId=" & e.Row.Cells("OrderId").Value & "&email=" & Uri.EscapeDataString(creds.userName) & "&ClientID=" & clientId.ToString))
                    Case 4
                        request = WebRequest.Create(APIFunctions.MakeRequestPath("User/TitleCurative/PropLogix/HoldPropLogixTitleCurativeOrder?OrderId=" & e.Row.Cells("OrderId").Value & "&email=" & Uri.EscapeDataString(creds.userName) & "&ClientID=" & clientId.ToString))
                End Select

                request.Method = "GET"
                ' The timeout is in milliseconds, so the call gives up after 60 seconds and the
                ' resulting WebException lands in the Catch.
                request.Timeout = 60000
                request.ContentType = "application/json"

                Dim js As New JavaScriptSerializer()
                js.MaxJsonLength = Int32.MaxValue
                Dim retVal As Boolean
                Using reader As New StreamReader(request.GetResponse.GetResponseStream)
                    ' The body text is converted implicitly to Boolean. A reply like "true" or a
                    ' number converts, while any other text throws an InvalidCastException that
                    ' the Catch reports.
                    retVal = reader.ReadToEnd
                    If retVal Then
                        uxFilesWaitingBar.StartWaiting()
                        uxFilesWaitingBar.Visible = True
                        ' Starting the worker only when it is idle avoids the
                        ' InvalidOperationException that RunWorkerAsync raises on a busy
                        ' BackgroundWorker; a reload already running will pick up the new state.
                        If Not _lienSearchDocuments.IsBusy Then _lienSearchDocuments.RunWorkerAsync()
                    End If
                End Using
            Catch ex As Exception
                MessageBox.Show(ex.Message + vbCrLf + "at HoldOrder")
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' Dispatches by the clicked column's name. Clicks on columns other than the four listed do
    ''' nothing, and errors escaping the handlers are shown without a method tag.
    ''' </summary>
    Private Sub uxLienSearchDocumentsGridView_CommandCellClick(sender As System.Object, e As GridViewCellEventArgs) Handles uxLienSearchDocumentsGridView.CommandCellClick
        Try
            Select Case e.Column.Name
                Case "View"
                    ViewDocument(e)
                Case "Hold"
                    HoldOrder(e)
                Case "Cancel"
                    CancelOrder(e)
                Case "Update"
                    UpateOrder(e)

            End Select

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Runs on the worker thread and only fills _docs, using the folder in args(2) and the trimmed
    ''' file number in args(1). Binding is left to RunWorkerCompleted, which runs on the UI thread
    ''' where the grid may be touched.
    ''' </summary>
    Private Sub _savedDocumentsThread_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles _savedDocumentsThread.DoWork
        _docs = HelperFunctions.GetSavedDocuments(clientId, ccMasterId, args(2), args(1).Trim, docsInCloud, Nothing)
    End Sub

    ''' <summary>
    ''' Rebinds the attach grid to the freshly loaded _docs, sorted by DocName ascending, and makes
    ''' the first row current when there is one.
    ''' </summary>
    Private Sub _savedDocumentsThread_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles _savedDocumentsThread.RunWorkerCompleted
        ' BeginUpdate and EndUpdate batch the sort, rebind and selection changes into a single
        ' repaint.
        uxAttachDocumentsGridView.TableElement.BeginUpdate()
        uxAttachDocumentsGridView.SortDescriptors.Clear()
        uxAttachDocumentsGridView.SortDescriptors.Add(New SortDescriptor("DocName", System.ComponentModel.ListSortDirection.Ascending))
        uxAttachDocumentsGridView.EnableSorting = True

        ' Clearing the source first forces a full rebind even when _docs is the same list instance
        ' as before.
        uxAttachDocumentsGridView.DataSource = Nothing
        uxAttachDocumentsGridView.DataSource = _docs

        If _docs.Count > 0 Then
            uxAttachDocumentsGridView.ChildRows(0).IsCurrent = True
        End If

        uxAttachDocumentsGridView.TableElement.EndUpdate()

        'size grid
        HelperFunctions.ResizeGridColumns(uxAttachDocumentsGridView)
    End Sub

    ''' <summary>
    ''' Sends a GET cancel request for the clicked row's order on the route chosen by
    ''' PropLogixSelection. The reply text is read and converted to Boolean but does not decide
    ''' anything. Errors are shown with the method name appended.
    ''' </summary>
    Private Sub CancelOrder(e As Telerik.WinControls.UI.GridViewCellEventArgs)
        Try
            Dim request As WebRequest = Nothing

            Select Case PropLogixSelection
                Case 0
                    request = WebRequest.Create(APIFunctions.MakeRequestPath("user/LienSearch/PropLogix/CancelPropLogixOrder?OrderId=" & e.Row.Cells("OrderId").Value & "&email=" & Uri.EscapeDataString(creds.userName) & "&ClientID=" & clientId.ToString))
                Case 1
                    request = WebRequest.Create(APIFunctions.MakeRequestPath("user/HOAID/PropLogix/CancelPropLogixHOAIDOrder?OrderId=" & e.Row.Cells("OrderId").Value & "&email=" & Uri.EscapeDataString(creds.userName) & "&ClientID=" & clientId.ToString))
                Case 2
                    request = WebRequest.Create(APIFunctions.MakeRequestPath("user/TaxCertificate/PropLogix/CancelPropLogixTaxCertificateOrder?OrderId=" & e.Row.Cells("OrderId").Value & "&email=" & Uri.EscapeDataString(creds.userName) & "&ClientID=" & clientId.ToString))
                Case 3
                    request = WebRequest.Create(APIFunctions.MakeRequestPath("user/PayoffTracking/PropLogix/CancelPropLogixPayoffTrackingOrder?OrderId=" & e.Row.Cells("OrderId").Value & "&email=" & Uri.EscapeDataString(creds.userName) & "&ClientID=" & clientId.ToString))
                Case 4
                    request = WebRequest.Create(APIFunctions.MakeRequestPath("user/TitleCurative/PropLogix/CancelPropLogixTitleCurativeOrder?OrderId=" & e.Row.Cells("OrderId").Value & "&email=" & Uri.EscapeDataString(creds.userName) & "&ClientID=" & clientId.ToString))
            End Select

            request.Method = "GET"
            request.Timeout = 60000
            request.ContentType = "application/json"

            Dim js As New JavaScriptSerializer()
            js.MaxJsonLength = Int32.MaxValue
            Dim retVal As Boolean
            Using reader As New StreamReader(request.GetResponse.GetResponseStream)
                ' As in HoldOrder, reply text that cannot convert to Boolean throws here and is
                ' reported by the Catch.
                retVal = reader.ReadToEnd
            End Using
        Catch ex As Exception
            MessageBox.Show(ex.Message + vbCrLf + "at CancelOrder")
        End Try

        ' This runs outside the Try, so the order grid reloads even when the cancel call failed,
        ' unless a reload is already running.
        uxFilesWaitingBar.StartWaiting()
        uxFilesWaitingBar.Visible = True
        If Not _lienSearchDocuments.IsBusy Then _lienSearchDocuments.RunWorkerAsync()
    End Sub

    ''' <summary>
    ''' Downloads the clicked document into the file's archive folder and opens it with the program
    ''' Windows associates with its extension. The name and id are kept in args(6) and args(7) for
    ''' other code that reads args.
    ''' </summary>
    Private Sub ViewDocument(e As GridViewCellEventArgs)
        Using New WaitCursor()
            Try
                ' The column names must match the grid's column definitions; an unknown name
                ' throws and is reported by the Catch.
                args(6) = uxLienSearchDocumentsGridView.Rows(e.RowIndex).Cells("Documentname").Value
                args(7) = uxLienSearchDocumentsGridView.Rows(e.RowIndex).Cells("DocumentId").Value
                DownloadDocumentFromCloud(args(0), args(1).Trim, args(7), args(2) & "ARCHIVE DOCUMENTS\" & HelperFunctions.ValidFileName(args(1).Trim) & "\")

                ' The folder is built exactly as in the download call above, so the path checked
                ' is the one the file was written to.
                Dim folder As String = args(2) & "ARCHIVE DOCUMENTS\" & HelperFunctions.ValidFileName(args(1).Trim) & "\"
                Dim path As String = folder & args(6)
                Dim fullFolder As String = IO.Path.GetFullPath(folder)
                Dim fullPath As String = IO.Path.GetFullPath(path)
                ' The resolved path must stay inside the folder and name something below it. For a
                ' folder C:\data\ARCHIVE DOCUMENTS\123\ and a name of ..\..\a.exe, the full path
                ' C:\data\a.exe fails the prefix test. An empty name resolves to the folder itself
                ' and fails the length test.
                If fullPath.StartsWith(fullFolder, StringComparison.OrdinalIgnoreCase) AndAlso fullPath.Length > fullFolder.Length AndAlso File.Exists(fullPath) Then
                    Process.Start(fullPath)
                End If
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' Opens the upload form modally for one local file, then looks up the id the server assigned
    ''' to it. Returns 0 when the lookup or the form throws.
    ''' </summary>
    Private Function UploadDocument(docName As String) As Long
        Dim docId As Long = 0
        Try
            ' ShowDialog blocks until the user closes the form, so the lookup below runs only
            ' after the upload has had its chance to finish.
            Using f As New RadForm1
                f.creds = Me.creds
                f.uploadDocumentFullName = docName
                f.ccMasterId = ccMasterId
                f.clientId = clientId
                f.ShowDialog()
            End Using

            ' The id is looked up by bare file name after the modal upload form closes. If
            ' anything throws, 0 is returned and the caller leaves that row out of the order.
            docId = APIFunctions.GetDocumentIdByName(args(0), args(1).Trim, IO.Path.GetFileName(docName), creds.userName, creds.userPassword)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

        Return docId
    End Function

    ''' <summary>
    ''' Uploads or reuses the ticked documents, posts a new order built from the form's controls,
    ''' and records it as a critical item on success. errorDesc ends as **SUCCESS** or **ERROR** for
    ''' code that reads it. The form's options are reset and the grids reloaded whatever the
    ''' outcome.
    ''' </summary>
    Private Sub uxGetLienSearchButton_Click(sender As Object, e As EventArgs) Handles uxGetLienSearchButton.Click
        Using New WaitCursor()
            errorDesc = "**SUCCESS**"
            Try
                Dim request As WebRequest = Nothing
                Dim documentIDList As New List(Of Long)
                Dim docId As Long
                Dim partnerName As String = String.Empty

                partnerName = "PropLogix"

                ' A row is sent only when its first cell is non-zero. After its id is added, the
                ' tick is cleared so the row is not sent again. A failed upload returns 0, so the
                ' row keeps its tick, is skipped, and stays out of documentIDList.
                For Each d As GridViewRowInfo In uxAttachDocumentsGridView.Rows
                    If d.Cells(0).Value <> 0 Then 'checkbox delete marker
                        docId = 0
                        ' In cloud mode, a row that already has a DocumentId is reused without
                        ' uploading. Storing the new id back into the row lets a later submit
                        ' reuse it too.
                        If docsInCloud Then
                            If d.Cells("DocumentId").Value = 0 Then
                                docId = UploadDocument(d.Cells("Path").Value)
                                If docId = 0 Then Continue For
                                documentIDList.Add(docId)
                                d.Cells("DocumentId").Value = docId
                                d.Cells(0).Value = 0
                            Else
                                docId = d.Cells("DocumentId").Value
                                documentIDList.Add(docId)
                                d.Cells(0).Value = 0
                            End If
                        Else
                            ' Outside cloud mode, every ticked row is uploaded afresh, whatever id
                            ' it already holds.
                            docId = UploadDocument(d.Cells("Path").Value)
                            If docId = 0 Then Continue For
                            documentIDList.Add(docId)
                            d.Cells("DocumentId").Value = docId
                            d.Cells(0).Value = 0


                        End If

                    End If
                Next

                Select Case PropLogixSelection
                    Case 0
                        request = WebRequest.Create(APIFunctions.MakeRequestPath("User/LienSearch/PropLogix/SendLienSearchOrderRequest"))
                    Case 1
                        request = WebRequest.Create(APIFunctions.MakeRequestPath("User/HOAID/PropLogix/SendHOAIDOrderRequest"))
                    Case 2
                        request = WebRequest.Create(APIFunctions.MakeRequestPath("User/TaxCertificate/PropLogix/SendPropLogixTaxCertificateOrderRequest"))
                    Case 3
                        request = WebRequest.Create(APIFunctions.MakeRequestPath("User/PayoffTracking/PropLogix/SendPayoffTrackingOrderRequest"))
                    Case 4
                        request = WebRequest.Create(APIFunctions.MakeRequestPath("User/TitleCurative/PropLogix/SendTitleCurativeOrderRequest"))
                End Select

                request.Method = "POST"
                request.Timeout = 60000
                request.ContentType = "application/json"
                Dim retVal As New LienSearchOrderResponse

                Dim orderRequest As LienSearchOrderRequest = New LienSearchOrderRequest()
                With orderRequest
                    .ClientNo = args(0)
                    .FileNo = args(1).Trim
                    .EmailID = creds.userName
                    .Password = creds.userPassword
                    If credsCollab IsNot Nothing Then
                        .LienSearchCredentialsID = credsCollab.Credential.CollabUserName
                        .LienSearchCredentialsPWD = credsCollab.Credential.CollabPassword
                    End If
                    .LienSearchPartner = partner
                    ' Payoff tracking always sends order type 37. HOA identification keeps the
                    ' dropdown's type but overrides its description with "HOAID" just below.
                    If PropLogixSelection = 3 Then
                        .OrderType = 37 'for payoff tracking only 37 order type
                        .OrderTypeDescription = "Payoff Tracking"
                    Else
                        .OrderType = uxOrderTypesDropDown.SelectedValue
                        .OrderTypeDescription = uxOrderTypesDropDown.SelectedItem.Text
                    End If

                    If PropLogixSelection = 1 Then
                        .OrderTypeDescription = "HOAID"
                    End If

                    .LienProductOptions = "0"
                    ' The values of the checked items are summed into one number. Checking items
                    ' worth 1, 2 and 8 sends "11". A hidden list always sends "0".
                    If uxProductTypesListBox.Visible Then
                        Dim iSum = 0
                        For Each f As ListViewDataItem In uxProductTypesListBox.Items
                            If f.CheckState = Enumerations.ToggleState.On Then
                                iSum = iSum + f.Value
                            End If
                        Next
                        .LienProductOptions = iSum.ToString
                    End If

                    .RushOrder = String.Empty
                    ' These flags are sent only when their control is visible and checked, so a
                    ' hidden box's leftover state is ignored. Each flag uses the exact text
                    ' written here ("Yes", "true" or empty).
                    If uxRushCheckBox.Visible AndAlso uxRushCheckBox.CheckState = Windows.Forms.CheckState.Checked Then
                        .RushOrder = "Yes"
                    End If

                    .PayOffLetterOnly = String.Empty
                    If uxPayoffCheckBox.Visible AndAlso uxPayoffCheckBox.CheckState = Windows.Forms.CheckState.Checked Then
                        .PayOffLetterOnly = "true"
                    End If

                    .IsShortSale = String.Empty
                    If uxShortSale.Visible AndAlso uxShortSale.CheckState = Windows.Forms.CheckState.Checked Then
                        .IsShortSale = "Yes"
                    End If

                    .AdditionalContactEmail = uxAdditionContactTextBox.Text.Trim
                    .SpecialInstructions = uxInstructionsTextBox.Text.Trim
                    ' ToShortDateString formats the date with the current culture's short pattern.
                    .NeedByDate = uxNeedByDatePicker.Value.ToShortDateString()
                    .documentIDList = documentIDList
                    .isRefinance = uxIsRefinance.Checked

                    ' When the HELOC box is hidden, HasHELOC keeps the request object's default
                    ' value.
                    If uxHasHELOC.Visible Then
                        .HasHELOC = uxHasHELOC.Checked
                    End If
                End With

                Dim js As New JavaScriptSerializer()
                js.MaxJsonLength = Int32.MaxValue
                Dim json As String = js.Serialize(orderRequest)

                Dim utf8 As UTF8Encoding = New UTF8Encoding()
                Dim encodedString() As Byte = utf8.GetBytes(json)
                ' ContentLength must be the UTF-8 byte count, not the string length, and must be
                ' set before GetRequestStream. An "é" in the instructions is one character but two
                ' bytes.
                request.ContentLength = encodedString.Length

                Using so As Stream = request.GetRequestStream()
                    so.Write(encodedString, 0, encodedString.Length)
                End Using

                Using reader As New StreamReader(request.GetResponse.GetResponseStream)
                    Dim sJSON As String = reader.ReadToEnd()
                    retVal = js.Deserialize(Of LienSearchOrderResponse)(sJSON)
                End Using

                ' A non-zero Result means the server refused the order; its ErrorDescription is
                ' shown and no critical item is written.
                If retVal.Result <> 0 Then
                    errorDesc = "**ERROR**"
                    MessageBox.Show("Could not submit order." + vbCrLf + retVal.ErrorDescription)
                Else
                    Dim CritItemDB As CritItemsDAL
                    Dim CritItemRec As welteTix.ccLink.CRITITEM
                    CritItemDB = New CritItemsDAL(args(2), dbEngine)
                    ' Initialize_Field_Values supplies a record with default field values; the
                    ' fields below are the only ones this method sets.
                    CritItemRec = CritItemDB.Initialize_Field_Values

                    Select Case PropLogixSelection
                        Case 0
                            ' Only lien search takes its type text from the dropdown; the other
                            ' four selections use fixed labels. Each label ends with " -
                            ' PropLogix".
                            CritItemRec.TYPE = uxOrderTypesDropDown.SelectedItem.Text & " - " & partnerName
                        Case 1
                            CritItemRec.TYPE = "HOA Identification - " + partnerName
                        Case 2
                            CritItemRec.TYPE = "Tax Certificate - " + partnerName
                        Case 3
                            CritItemRec.TYPE = "Payoff Tracking - " + partnerName
                        Case 4
                            CritItemRec.TYPE = "Title Curative - " + partnerName
                    End Select

                    CritItemRec.NAMEADDRX = partnerName
                    ' Taking only the date part drops the time of day, so the order date is
                    ' midnight today.
                    CritItemRec.ORDERDATE = Now().Date
                    CritItemRec.CRITDATE = uxNeedByDatePicker.Value.Date
                    CritItemRec.NOTES = uxInstructionsTextBox.Text.Trim
                    CritItemRec.OrderID = retVal.OrderIDFromLienSearchPartner
                    Dim HasDuplicateRecs As Integer
                    ' AddRecord returns 0 on success; any other number is shown to the user as an
                    ' error code, and the sync still runs.
                    HasDuplicateRecs = CritItemDB.AddRecord(CritItemRec, args(1).Trim)
                    If HasDuplicateRecs <> 0 Then MessageBox.Show("Error: " + HasDuplicateRecs.ToString + " adding record to required items.")
                    SyncCriticalItem()
                End If
            Catch ex As Exception
                MessageBox.Show("Could not submit order." + vbCrLf + ex.Message)
                errorDesc = "**ERROR**"
            End Try

            ' These resets run after both success and failure, so a failed submit also clears the
            ' user's options and instructions.
            uxRushCheckBox.CheckState = Windows.Forms.CheckState.Unchecked
            uxPayoffCheckBox.CheckState = Windows.Forms.CheckState.Unchecked
            uxShortSale.CheckState = Windows.Forms.CheckState.Unchecked
            uxInstructionsTextBox.Text = String.Empty

            uxProductTypesListBox.UncheckAllItems()

            ' The saved document list is reloaded only in cloud mode, where rows now carry new
            ' DocumentIds. The order grid reloads unless a reload is already running.
            If docsInCloud AndAlso Not _savedDocumentsThread.IsBusy Then _savedDocumentsThread.RunWorkerAsync()
            uxFilesWaitingBar.StartWaiting()
            uxFilesWaitingBar.Visible = True
            If Not _lienSearchDocuments.IsBusy Then _lienSearchDocuments.RunWorkerAsync()
        End Using
    End Sub

    ''' <summary>
    ''' Posts the client, file and login details to the order-types route and parses the reply into
    ''' a LienSearchOrderTypesResponse. Any exception is caught and ignored, so a failure here shows
    ''' the user no message and does not undo the order already recorded.
    ''' </summary>
    Private Sub SyncCriticalItem()
        Dim request As WebRequest = Nothing

        Try
            request = WebRequest.Create(APIFunctions.MakeRequestPath("User/LienSearch/GetOrderTypes"))

            request.Method = "POST"
            request.Timeout = 60000
            request.ContentType = "application/json"
            Dim retVal As New LienSearchOrderTypesResponse

            Dim orderTypesRequest As LienSearchOrderTypesRequest = New LienSearchOrderTypesRequest()

            With orderTypesRequest
                ' The same ClientNo, FileNo and partner credentials as the order request are sent,
                ' taken from args and creds at the time of the call.
                .ClientNo = args(0)
                .EmailID = creds.userName
                .FileNo = args(1).Trim
                If credsCollab IsNot Nothing Then
                    .LienSearchCredentialsID = credsCollab.Credential.CollabUserName
                    .LienSearchCredentialsPWD = credsCollab.Credential.CollabPassword
                End If
                .LienSearchPartner = partner
                .Password = creds.userPassword
            End With

            Dim js As New JavaScriptSerializer()
            js.MaxJsonLength = Int32.MaxValue
            Dim json As String = js.Serialize(orderTypesRequest)

            Dim utf8 As UTF8Encoding = New UTF8Encoding()
            Dim encodedString() As Byte = utf8.GetBytes(json)
            ' As with the order request, the length is the UTF-8 byte count and is set before the
            ' request stream is opened.
            request.ContentLength = encodedString.Length

            Using so As Stream = request.GetRequestStream()
                so.Write(encodedString, 0, encodedString.Length)
            End Using

            Using reader As New StreamReader(request.GetResponse.GetResponseStream)
                Dim sJSON As String = reader.ReadToEnd()
                retVal = js.Deserialize(Of LienSearchOrderTypesResponse)(sJSON)

            End Using

        Catch ex As Exception
        End Try

    End Sub

End Class
