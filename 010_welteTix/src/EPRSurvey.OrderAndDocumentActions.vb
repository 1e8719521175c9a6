' Partial form code that submits lien search and survey orders, attaches, views and cancels
' documents and orders, and swaps partner credentials. Shared form state drives every action: args
' holds the client number (0), file number (1, trimmed before use), data path (2), and the last
' viewed document name (6) and id (7). The credentials creds and credsCollab, the partner value,
' clientId and ccMasterId come from the same form state. Most actions end by starting the
' _lienSearchDocuments background worker, so the documents grid reloads after the change. Dialog
' forms do the actual uploads and downloads, and the API calls run on the UI thread under a wait
' cursor.
Imports System.ComponentModel
Imports System.IO
Imports System.Net
Imports System.Text
Imports System.Web.Script.Serialization

Imports Telerik.WinControls
Imports Telerik.WinControls.UI
Imports welteTix.HelperFunctions
Imports welteTix.Models.Credentials

Partial Public Class EPRSurvey
    Inherits RadForm

    ''' <summary>
    ''' Opens the add-documents dialog with the current client, file and partner credentials, tied
    ''' to the order in the clicked row. Once the modal dialog closes, it starts the background
    ''' refresh so the new documents show up.
    ''' </summary>
    Private Sub AddDocuments(e As GridViewCellEventArgs)
        Using addDocumentsForm As New AddDocumentsEPR()
            addDocumentsForm.credsCollab = credsCollab
            addDocumentsForm.creds = creds
            addDocumentsForm.FileNo = args(1).Trim
            addDocumentsForm.DataPath = args(2)
            addDocumentsForm.ClientNo = args(0)
            addDocumentsForm.clientId = clientId
            addDocumentsForm.ccMasterId = ccMasterId
            addDocumentsForm.DocsInCloud = docsInCloud
            ' EPRSurvey has an OrderId column. replacing OrderNumber with OrderId. 
            addDocumentsForm.OrderGuid = e.Row.Cells("OrderId").Value
            addDocumentsForm.clientId = clientId
            addDocumentsForm.ccMasterId = ccMasterId
            addDocumentsForm.ShowDialog()
        End Using
        ' The progress bar starts before the worker is queued, so the user sees activity even when
        ' a refresh is already running.
        uxFilesWaitingBar.StartWaiting()
        uxFilesWaitingBar.Visible = True
        ' BackgroundWorker.RunWorkerAsync throws InvalidOperationException while the worker is
        ' busy. Checking IsBusy first lets a refresh that is already running finish instead.
        If _lienSearchDocuments.IsBusy <> True Then ' this should work for any of the partners.. we need to add the doc  
            ' Start the asynchronous operation.
            _lienSearchDocuments.RunWorkerAsync()
        End If
    End Sub
    ''' <summary>
    ''' Asks for a cancellation reason, then sends a "Lien" cancel request for the clicked row's
    ''' OrderId. The grid refresh after the Try block runs whether the user confirmed, backed out,
    ''' or the call failed.
    ''' </summary>
    Private Sub CancelOrder(e As GridViewCellEventArgs)
        Try
            Using rejectDialog As New RejectForm()
                rejectDialog.isCancelOrder = True
                rejectDialog.ShowDialog()
                If rejectDialog.cancel = False Then
                    ' A blank or whitespace-only reason trims to empty and is sent as "N/A", so
                    ' the API always receives some text.
                    Dim reason As String = rejectDialog.reason.Trim()
                    If reason = String.Empty Then
                        reason = "N/A"
                    End If
                    APIFunctions.CancelOrder(partner, "Lien", creds.userName, args(1).Trim(), ccMasterId, clientId, e.Row.Cells("OrderId").Value, reason)
                End If
            End Using
        Catch ex As Exception
            ' Failures are only reported with the method name appended; the refresh below still
            ' runs.
            MessageBox.Show(ex.Message + vbNewLine + "at CancelOrder")
        End Try
        uxFilesWaitingBar.StartWaiting()
        uxFilesWaitingBar.Visible = True
        If _lienSearchDocuments.IsBusy <> True Then ' this should work for any of the partners.. we need to add the doc  
            ' Start the asynchronous operation.
            _lienSearchDocuments.RunWorkerAsync()
        End If
    End Sub
    ''' <summary>
    ''' Downloads the clicked document into the file's archive folder and opens it with the shell's
    ''' default program. The name and id are kept in args(6) and args(7), so other code on the form
    ''' can see the last document viewed.
    ''' </summary>
    Private Sub ViewDocument(e As GridViewCellEventArgs)
        Using New WaitCursor
            Try
                args(6) = uxLienSearchDocumentsGridView.Rows(e.RowIndex).Cells("Documentname").Value.ToString()
                args(7) = uxLienSearchDocumentsGridView.Rows(e.RowIndex).Cells("DocumentId").Value.ToString()

                ' The archive folder is the data path plus "ARCHIVE DOCUMENTS\" plus a folder
                ' named from the file number. For example, data path "C:\Data\" and file "123"
                ' give "C:\Data\ARCHIVE DOCUMENTS\" followed by ValidFileName("123") and a
                ' trailing backslash.
                DownloadDocumentFromCloud(args(0), args(1).Trim(), args(7), args(2) & "ARCHIVE DOCUMENTS\" & ValidFileName(args(1).Trim()) & "\")
                ' since we download it, check our archive directory for the file
                Dim targetFile As String = args(2) & "ARCHIVE DOCUMENTS\" & ValidFileName(args(1).Trim()) & "\" + args(6)
                ' DownloadDocumentFromCloud catches its own errors, so a failed download reaches
                ' this point anyway. The existence check means nothing opens in that case and no
                ' second message appears.
                If File.Exists(targetFile) Then
                    Process.Start(targetFile)
                End If
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End Using
    End Sub
    ''' <summary>
    ''' Uploads one local file through a modal dialog, then asks the API for the new document's id.
    ''' The lookup matches by bare file name within this client and file, e.g. "C:\Docs\deed.pdf" is
    ''' looked up as "deed.pdf". Any exception shows a message and returns 0.
    ''' </summary>
    Private Function UploadDocument(docName As String) As Long
        Dim DocId As Long = 0
        Try
            Using x As New RadForm1
                x.creds = creds
                x.uploadDocumentFullName = docName
                x.clientId = clientId
                x.ccMasterId = ccMasterId
                x.ShowDialog()
            End Using
            DocId = APIFunctions.GetDocumentIdByName(args(0), args(1).Trim(), System.IO.Path.GetFileName(docName), creds.userName, creds.userPassword)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        Return DocId
    End Function
    ''' <summary>
    ''' Builds and posts a new order for the current partner, attaching any checked documents. On
    ''' success it records a critical item and calls SyncCriticalItem. Afterwards it clears the rush
    ''' and instruction inputs and refreshes the documents grid. errorDesc ends as "**SUCCESS**" or
    ''' "**ERROR**" for other code to read.
    ''' </summary>
    Private Sub uxGetLienSearchButton_Click(sender As Object, e As EventArgs) Handles uxGetLienSearchButton.Click
        Dim request As WebRequest = Nothing
        Dim documentIdList As New List(Of Long)
        Dim orderTypeDescription As String = String.Empty
        Using New WaitCursor()
            errorDesc = "**SUCCESS**"
            Try
                ' Each partner value maps to its own endpoint, plus a description used in the
                ' critical item. "EliteSurvey" posts to an EPR endpoint and uses the partner value
                ' itself as its description.
                Select Case partner
                    Case "PDR"
                        request = WebRequest.Create(APIFunctions.MakeRequestPath("User/LienSearch/PropertyDebtResearch/SendLienSearchOrderRequest"))
                        orderTypeDescription = "Property Debt Research"
                    Case "AbramowitzPropertyResearch"
                        request = WebRequest.Create(APIFunctions.MakeRequestPath("User/LienSearch/AbramowitzPropertyResearch/SendLienSearchOrderRequest"))
                        orderTypeDescription = "Abramowitz Property Research"
                    Case "EntrustPropertyResearch"
                        request = WebRequest.Create(APIFunctions.MakeRequestPath("User/LienSearch/EntrustPropertyResearch/SendLienSearchOrderRequest"))
                        orderTypeDescription = "Entrust Property Research"
                    Case "TargetLien"
                        request = WebRequest.Create(APIFunctions.MakeRequestPath("User/LienSearch/TargetPropertyResearch/SendLienSearchOrderRequest"))
                        orderTypeDescription = "Target Lien Search"
                    Case "ClearChoice"
                        request = WebRequest.Create(APIFunctions.MakeRequestPath("User/LienSearch/ClearChoice/SendLienSearchOrderRequest"))
                        orderTypeDescription = "Clear Choice"
                    Case "ILS", "Integrity Lien Search"
                        request = WebRequest.Create(APIFunctions.MakeRequestPath("User/LienSearch/IntegrityLienSearch/SendLienSearchOrderRequest"))
                        orderTypeDescription = "Integrity Lien Search"
                    Case "EliteSurvey"
                        request = WebRequest.Create(APIFunctions.MakeRequestPath("LienSearch/EPR/submitEPRLienSearch"))
                        orderTypeDescription = partner

                End Select
                ' select all cells where all selected must be checked
                For Each row As GridViewRowInfo In uxAttachDocumentsGridView.Rows
                    ' Column 0 is the attach checkbox, column 2 the local file path and column 3
                    ' the cloud document id, where 0 means not yet uploaded. Every checked row
                    ' adds one id to documentIdList and is then unchecked, so a second click does
                    ' not resend it.
                    If row.Cells(0).Value <> 0 Then
                        Dim docId As Long = 0
                        ' When documents are in the cloud, a row that already has an id reuses it
                        ' without uploading. Otherwise every checked file is uploaded again and
                        ' its id overwrites column 3.
                        If docsInCloud = True Then
                            If row.Cells(3).Value = 0 Then
                                docId = UploadDocument(row.Cells(2).Value)
                                documentIdList.Add(docId)
                                row.Cells(3).Value = docId
                                row.Cells(0).Value = 0
                            Else
                                docId = row.Cells(3).Value
                                documentIdList.Add(docId)
                                row.Cells(0).Value = 0
                            End If
                        Else
                            docId = UploadDocument(row.Cells(2).Value)
                            documentIdList.Add(docId)
                            row.Cells(3).Value = docId
                            row.Cells(0).Value = 0
                        End If
                    End If
                Next
                request.Method = "POST"
                request.Timeout = 60000
                request.ContentType = "application/json"

                ' "EliteSurvey" sends an EPRLienRequest built from the survey-specific controls.
                ' Every other partner sends a LienSearchOrderRequest with login and document ids.
                If partner = "EliteSurvey" Then
                    Dim miscRequest As New EPRLienRequest
                    With miscRequest
                        .emailAddress = creds.userName
                        .CCMasterID = ccMasterId
                        .ClientID = clientId
                        .productid = uxOrderTypesDropDown.SelectedValue
                        ' The EPR company id comes from the collaboration credential's API key
                        ' rather than from a user name or password.
                        .companyid = credsCollab.Credential.APIKey
                        ' The closing date is sent only when the master record is loaded and
                        ' CLOSEDATE has a value; otherwise the request keeps its default.
                        If entCcMaster IsNot Nothing Then
                            If entCcMaster.CLOSEDATE.HasValue Then
                                .closingDate = entCcMaster.CLOSEDATE.Value
                            End If
                        End If
                        .rushOrder = False
                        If uxRushCheckBox.ToggleState = Enumerations.ToggleState.On Then
                            .rushOrder = True
                        End If
                        .title_insurance = uxTitleInsurance.Text
                        .comment = uxInstructionsTextBox.Text.Trim
                        ' The need-by date fills both needByDate and survey_needed_date.
                        .needByDate = uxNeedByDatePicker.Value
                        .survey_needed_date = uxNeedByDatePicker.Value
                        .add_estoppel = False
                        If uxAddEstoppelCheckBox.ToggleState = Enumerations.ToggleState.On Then
                            .add_estoppel = True
                        End If
                        .add_survey = False
                        .type_of_survey = uxSurveyType.Text.Trim
                        .productName = uxOrderTypesDropDown.Text
                        .optional_comment = String.Empty
                    End With
                    ' create json object.. serialize it.. and create request.
                    Dim js As New JavaScriptSerializer() With {.MaxJsonLength = Int32.MaxValue}
                    Dim jsonStr As String = js.Serialize(miscRequest)
                    Dim byteArray As Byte() = Encoding.UTF8.GetBytes(jsonStr)
                    ' ContentLength must be set before GetRequestStream, because the request body
                    ' is written with an exact byte count.
                    request.ContentLength = byteArray.Length
                    Using dataStream = request.GetRequestStream()
                        dataStream.Write(byteArray, 0, byteArray.Length)
                    End Using
                    Dim submitOrderResponse As New EPRSubmitOrderResponse
                    Dim httpResponse As WebResponse = request.GetResponse()
                    Using responseStream = New StreamReader(httpResponse.GetResponseStream())
                        Dim rawJson As String = responseStream.ReadToEnd()
                        submitOrderResponse = js.Deserialize(Of EPRSubmitOrderResponse)(rawJson)
                    End Using
                    If submitOrderResponse.Result <> Result.SUCCESS Then
                        errorDesc = "**ERROR**"
                        MessageBox.Show("Could not submit order." + vbNewLine + submitOrderResponse.ErrorDescription)
                        ' A credentials error prompts for new partner credentials. If the user
                        ' supplies none, the method returns at once, which skips the form reset
                        ' and grid refresh below.
                        If submitOrderResponse.ErrorDescription.Contains("Credentials") Then
                            credsCollab = HelperFunctions.ChangeCollaborationCredentials(clientId, creds, credsCollab, partner)
                            If credsCollab Is Nothing Then
                                Return ' we need to return because orderTypesResponse would be nothing and will cause a crash.
                            End If

                        End If
                    Else
                        ' add a critical item for the order type.
                        Dim citemDal As New CritItemsDAL(args(2), dbEngine)
                        Dim ent As ccLink.CRITITEM = citemDal.Initialize_Field_Values()
                        ent.TYPE = "Lien Search - " + orderTypeDescription
                        ent.NAMEADDRX = orderTypeDescription
                        ' ORDERDATE is written as text with a two-digit month and day and a
                        ' four-digit year.
                        ent.ORDERDATE = Format(Now(), "MM/dd/yyyy")
                        ent.CRITDATE = uxNeedByDatePicker.Text
                        ent.NOTES = uxInstructionsTextBox.Text.Trim()
                        ent.OrderID = submitOrderResponse.OrderID
                        ' AddRecord's return value is negated, so a nonzero result is reported as
                        ' an error with its sign flipped. For example, a return of -5 shows
                        ' "Error: 5".
                        Dim result As Integer = -citemDal.AddRecord(ent, args(1).Trim())
                        If result <> 0 Then
                            MessageBox.Show("Error: " + result.ToString() + " adding record to required items.")


                        End If
                        SyncCriticalItem()
                    End If
                Else
                    ' Partner login fields are filled only when collaboration credentials exist,
                    ' so the request goes without them if credsCollab is Nothing.
                    Dim orderRequest As New LienSearchOrderRequest()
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
                        .OrderType = uxOrderTypesDropDown.SelectedValue
                        .OrderTypeDescription = uxOrderTypesDropDown.SelectedItem.Text
                        .LienProductOptions = "0"
                        .RushOrder = String.Empty
                        ' Rush is sent as the string "Yes" or as empty text, not as a Boolean. The
                        ' EPR branch instead reads the checkbox's ToggleState and sends True or
                        ' False.
                        If uxRushCheckBox.CheckState = CheckState.Checked Then
                            .RushOrder = "Yes"
                        End If
                        .PayOffLetterOnly = String.Empty
                        .IsShortSale = String.Empty
                        .AdditionalContactEmail = uxAdditionContactTextBox.Text.Trim()
                        .SpecialInstructions = uxInstructionsTextBox.Text.Trim()
                        ' NeedByDate is sent as a short date string in the current culture's
                        ' format.
                        .NeedByDate = uxNeedByDatePicker.Value.ToShortDateString()

                        .documentIDList = documentIdList
                    End With
                    Dim js As New JavaScriptSerializer() With {.MaxJsonLength = Int32.MaxValue}
                    Dim jsonStr As String = js.Serialize(orderRequest)
                    Dim byteArray As Byte() = Encoding.UTF8.GetBytes(jsonStr)
                    request.ContentLength = byteArray.Length
                    Using dataStream = request.GetRequestStream()
                        dataStream.Write(byteArray, 0, byteArray.Length)
                    End Using
                    Dim tbResponse As New LienSearchOrderResponse
                    Dim httpResponse As WebResponse = request.GetResponse()
                    Using responseStream = New StreamReader(httpResponse.GetResponseStream())
                        Dim rawJson As String = responseStream.ReadToEnd()
                        tbResponse = js.Deserialize(Of LienSearchOrderResponse)(rawJson)
                    End Using
                    If tbResponse.Result <> Result.SUCCESS Then
                        errorDesc = "**ERROR**"
                        MessageBox.Show("Could not submit order." + vbNewLine + tbResponse.ErrorDescription)
                        ' For non-EPR partners, only the Integrity values ("ILS" or "Integrity
                        ' Lien Search") offer a credential change after an error.
                        Select Case partner
                            Case "Integrity Lien Search", "ILS"
                                If tbResponse.ErrorDescription.Contains("Credentials") Then
                                    credsCollab = HelperFunctions.ChangeCollaborationCredentials(clientId, creds, credsCollab, partner)
                                    If credsCollab Is Nothing Then
                                        Return ' we need to return because orderTypesResponse would be nothing and will cause a crash.
                                    End If

                                End If
                        End Select
                    Else
                        ' add a critical item for the order type.
                        Dim citemDal As New CritItemsDAL(args(2), dbEngine)
                        Dim ent As ccLink.CRITITEM = citemDal.Initialize_Field_Values()
                        ent.TYPE = "Lien Search - " + orderTypeDescription
                        ent.NAMEADDRX = orderTypeDescription
                        ent.ORDERDATE = Format(Now(), "MM/dd/yyyy")
                        ent.CRITDATE = uxNeedByDatePicker.Text
                        ent.NOTES = uxInstructionsTextBox.Text.Trim()
                        ' The critical item stores the partner's own order id from the response.
                        ent.OrderID = tbResponse.OrderIDFromLienSearchPartner
                        Dim result As Integer = -citemDal.AddRecord(ent, args(1).Trim())
                        If result <> 0 Then
                            MessageBox.Show("Error: " + result.ToString() + " adding record to required items.")
                        End If
                        SyncCriticalItem()
                    End If
                End If
            Catch ex As Exception
                ' Any exception, including network or deserialization errors, marks the submission
                ' as failed. The reset and refresh below still run.
                MessageBox.Show("Could not submit order." + vbNewLine + ex.Message)
                errorDesc = "**ERROR**"
            End Try
            uxRushCheckBox.CheckState = CheckState.Unchecked
            uxInstructionsTextBox.Text = String.Empty
            uxFilesWaitingBar.StartWaiting()
            uxFilesWaitingBar.Visible = True
            If _lienSearchDocuments.IsBusy <> True Then ' this should work for any of the partners.. we need to add the doc  
                _lienSearchDocuments.RunWorkerAsync()
            End If
        End Using
    End Sub
    ''' <summary>
    ''' Posts a GetOrderTypes request with the current client, file and credentials, and parses the
    ''' response into a local value that nothing reads afterwards. Every exception is swallowed, so
    ''' a failure here never reaches the user or interrupts order submission.
    ''' </summary>
    Private Sub SyncCriticalItem()
        Dim request As WebRequest = Nothing
        Try
            request = WebRequest.Create(APIFunctions.MakeRequestPath("User/LienSearch/GetOrderTypes"))
            request.Method = "POST"
            request.Timeout = 60000

            request.ContentType = "application/json"


            Dim reqGetOrderTypes As New LienSearchOrderTypesRequest
            With reqGetOrderTypes
                .ClientNo = args(0)
                .EmailID = creds.userName
                .FileNo = args(1).Trim()
                If credsCollab IsNot Nothing Then
                    .LienSearchCredentialsID = credsCollab.Credential.CollabUserName
                    .LienSearchCredentialsPWD = credsCollab.Credential.CollabPassword
                End If
                .LienSearchPartner = partner
                .Password = creds.userPassword
            End With
            Dim js As New JavaScriptSerializer() With {.MaxJsonLength = Int32.MaxValue}
            Dim jsonStr As String = js.Serialize(reqGetOrderTypes)
            Dim byteArray As Byte() = Encoding.UTF8.GetBytes(jsonStr)
            request.ContentLength = byteArray.Length

            Using dataStream = request.GetRequestStream()
                dataStream.Write(byteArray, 0, byteArray.Length)
            End Using
            Dim orderTypesResponse As New LienSearchOrderTypesResponse
            Dim httpResponse As WebResponse = request.GetResponse()
            Using responseStream = New StreamReader(httpResponse.GetResponseStream())
                Dim rawJson As String = responseStream.ReadToEnd()
                orderTypesResponse = js.Deserialize(Of LienSearchOrderTypesResponse)(rawJson)
            End Using
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Enables or disables the grid's command cells per row, and hides the button chrome of
    ''' icon-only command buttons.
    ''' </summary>
    Private Sub uxLienSearchDocumentsGridView_CellFormatting(sender As Object, e As CellFormattingEventArgs) Handles uxLienSearchDocumentsGridView.CellFormatting
        Dim columnInfo As String = e.CellElement.ColumnInfo.Name
        Select Case columnInfo
            ' View stays disabled when Documentname is empty, so a click can never try to download
            ' a nameless document.
            Case "View" ' only let a view occur if we actually have a file name to look at.
                If e.Row.Cells("Documentname").Value = String.Empty Then
                    e.CellElement.Enabled = False
                Else
                    e.CellElement.Enabled = True
                End If
            Case "Cancel" ' if order is already cancelled, we really don't need to see this icon. 
                Dim row As GridViewRowInfo = e.Row
                ' Cancel is disabled for the statuses "Cancelled", "Canceled", "Cancellation
                ' Pending" and "Held". Both spellings of cancelled are matched exactly.
                If (row.Cells("OrderStatus").Value = "Cancelled") OrElse (row.Cells("OrderStatus").Value = "Cancellation Pending") OrElse (row.Cells("OrderStatus").Value = "Held") OrElse (row.Cells("OrderStatus").Value = "Canceled") Then
                    e.CellElement.Enabled = False
                Else
                    e.CellElement.Enabled = True
                End If
        End Select

        ' Matches the exact type, not subclasses, so only plain command cells are restyled.
        If e.CellElement.GetType() Is GetType(GridCommandCellElement) Then
            Dim commandCell As GridCommandCellElement = TryCast(e.CellElement, GridCommandCellElement)

            ' Check whether the command cell is visible or not.
            If Not commandCell Is Nothing AndAlso DirectCast(e.CellElement.Children(0), RadButtonElement).Image IsNot Nothing Then
                commandCell.CommandButton.ButtonFillElement.Visibility = ElementVisibility.Collapsed
                commandCell.CommandButton.BorderElement.Visibility = ElementVisibility.Collapsed
            End If
        End If

    End Sub

    Private Sub LienSearch_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Normal size mode draws the logo unscaled from the top-left corner of the picture box.
        PictureBox1.SizeMode = PictureBoxSizeMode.Normal
        PictureBox1.Image = logo
    End Sub
    ''' <summary>
    ''' Downloads a document by id into archivePath through a modal dialog. Errors are shown and
    ''' swallowed, so callers must check for the file themselves.
    ''' </summary>
    Private Sub DownloadDocumentFromCloud(clientNo As String, fileNo As String, docId As String, archivePath As String)
        Try
            Using x As New RadForm1
                x.creds = creds
                x.docId = docId
                x.archivePath = archivePath
                x.ccMasterId = ccMasterId
                x.clientId = clientId
                x.ShowDialog()
            End Using

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' credsCollab is replaced with whatever the change dialog returns before the Nothing check. A
    ''' Nothing result therefore clears the stored partner credentials while leaving the login label
    ''' and screen unchanged.
    ''' </summary>
    Private Sub btnCredentials_Click(sender As Object, e As EventArgs) Handles btnCredentials.Click
        credsCollab = HelperFunctions.ChangeCollaborationCredentials(clientId, creds, credsCollab, partner)
        If credsCollab Is Nothing Then
            Return
        End If
        uxPartnerLogin.Text = credsCollab.Credential.CollabUserName
        SetupPartnerScreen()
    End Sub

    ''' <summary>
    ''' Reloads the partner screen by starting the document and order-type background workers, plus
    ''' the saved-documents worker only when partner is "PDR". Each worker starts only if it is
    ''' idle, and any exception while starting is ignored.
    ''' </summary>
    Private Sub SetupPartnerScreen()
        Try
            uxFilesWaitingBar.StartWaiting()
            uxFilesWaitingBar.Visible = True
            ' Start the asynchronous operation.
            If _lienSearchDocuments.IsBusy <> True Then
                _lienSearchDocuments.RunWorkerAsync()
            End If
            If (_orderTypesThread.IsBusy <> True) Then
                _orderTypesThread.RunWorkerAsync()
            End If
            If partner = "PDR" Then
                ' Start the asynchronous operation.
                If _savedDocumentsThread.IsBusy <> True Then
                    _savedDocumentsThread.RunWorkerAsync()
                End If
            End If
        Catch ex As Exception

        End Try

    End Sub

End Class
