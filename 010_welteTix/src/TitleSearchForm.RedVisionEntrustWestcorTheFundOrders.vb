' Submits title-search orders to four partners through the application's web API and, when the
' partner accepts, records the order as a required item on the file. Each submit routine builds a
' partner-specific request from Args (index 0 as client number, index 1 as file number, index 2
' passed to CritItemsDAL), the signed-in Creds, the optional CredsCollab and the form's
' order-type, instructions and need-by controls. It then serializes the request to JSON, POSTs it,
' deserializes the reply and, on success, inserts a CRITITEM through CritItemsDAL. ErrorDesc is
' reset to "**SUCCESS**" on entry and switched to "**ERROR**" when the partner rejects the order,
' the call throws or the required-item insert throws. After the Try blocks, every routine clears
' input controls and starts TitleSearchDocsThread whether or not the order went through.
Imports System.ComponentModel
Imports System.IO
Imports System.Net
Imports System.Threading
Imports System.Web.Script.Serialization
Imports Microsoft.Win32
Imports Telerik.WinControls.Data
Imports Telerik.WinControls.UI

Partial Public Class TitleSearchForm
    Inherits Telerik.WinControls.UI.RadForm

#Region "Threads"

#End Region

#Region "Partner Submit Order"

    ''' <summary>
    ''' Sends a RedVision order. It first requires at least one checked attachment row, then
    ''' resolves each checked row to a stored document ID, posts the order, and on success adds a
    ''' "Title Search - RedVision" required item carrying the partner's order ID.
    ''' </summary>
    Private Sub SubmitRedVisionOrder()
        Dim SearchRequest As WebRequest = Nothing
        Dim documentIDs As New List(Of Long)
        Dim anyDocs As Boolean = False

        ErrorDesc = "**SUCCESS**"

        Using New WaitCursor

            Try
                ' Only decides whether any row is checked; the check cell in column 0 counts as
                ' checked when nonzero, and the loop visits every row without stopping early.
                For Each checkRow As GridViewRowInfo In uxAttachDocumentsGridView.Rows
                    If checkRow.Cells(0).Value <> 0 Then
                        anyDocs = True
                    End If
                Next

                ' Returning here still disposes the WaitCursor, but it skips the cleanup and
                ' worker start at the end, so the form keeps its inputs and ErrorDesc stays
                ' "**SUCCESS**".
                If Not anyDocs Then
                    MessageBox.Show("No documents have been selected.", "Submit Order")
                    Return
                End If

                SearchRequest = WebRequest.Create(APIFunctions.MakeRequestPath("User/TitleSearch/RedVision/SendTitleSearchOrderRequest"))
                SearchRequest.Method = "POST"
                ' Timeout is in milliseconds, so 60000 gives the request 60 seconds before a
                ' WebException is raised and caught by the outer Catch.
                SearchRequest.Timeout = 60000
                SearchRequest.ContentType = "application/json"

                Dim searchInput As New TitleSearchOrderRequest()
                With searchInput
                    .ClientNo = Args(0)
                    .FileNo = Args(1).Trim
                    .EmailID = Creds.userName
                    .Password = Creds.userPassword
                    ' Without CredsCollab the partner credential fields are left at their defaults
                    ' rather than set to empty strings.
                    If CredsCollab IsNot Nothing Then
                        .TitleSearchCredentialsID = CredsCollab.Credential.CollabUserName
                        .TitleSearchCredentialsPWD = CredsCollab.Credential.CollabPassword
                    End If
                    .TitleSearchPartner = Partner
                    .OrderType = uxOrderTypesDropDown.SelectedValue
                    ' Priority is sent as an empty string unless the high-priority box is checked,
                    ' in which case it is "High".
                    .priority = String.Empty
                    If uxHighPriority.CheckState = CheckState.Checked Then
                        .priority = "High"
                    End If
                    .SpecialInstructions = uxInstructionsTextBox.Text.Trim
                    ' ToShortDateString follows the current culture's short date pattern, so the
                    ' text sent depends on the machine's regional settings.
                    .NeedByDate = uxNeedByDatePicker.Value.ToShortDateString
                    ' Column 0 is the check flag, column 2 is passed to UploadDocument and column
                    ' 3 holds a stored document ID. With DocsInCloud and a nonzero column 3 the
                    ' existing ID is reused without uploading; otherwise the file is uploaded and
                    ' the returned ID is written back to column 3. For example, a checked row with
                    ' column 3 = 0 gets uploaded, its new ID stored, and on the next submit it is
                    ' reused if DocsInCloud is set. Every handled row is unchecked, so if a later
                    ' step throws, those rows are not sent again on retry.
                    For Each documentRow As GridViewRowInfo In uxAttachDocumentsGridView.Rows
                        If documentRow.Cells(0).Value <> 0 Then
                            Dim documentID As Long = 0
                            If DocsInCloud Then
                                If documentRow.Cells(3).Value = 0 Then
                                    documentID = UploadDocument(documentRow.Cells(2).Value)
                                    documentIDs.Add(documentID)
                                    documentRow.Cells(3).Value = documentID
                                    documentRow.Cells(0).Value = 0
                                Else
                                    documentID = documentRow.Cells(3).Value
                                    documentIDs.Add(documentID)
                                    documentRow.Cells(0).Value = 0
                                End If
                            Else
                                documentID = UploadDocument(documentRow.Cells(2).Value)
                                documentIDs.Add(documentID)
                                documentRow.Cells(3).Value = documentID
                                documentRow.Cells(0).Value = 0
                            End If
                        End If
                    Next
                    ' The list holds one ID per checked row, in grid order.
                    .documentIDList = documentIDs
                End With

                Dim serializer As New JavaScriptSerializer()
                ' Raising MaxJsonLength past the serializer's default limit of 2,097,152
                ' characters keeps large requests and replies from throwing during Serialize or
                ' Deserialize.
                serializer.MaxJsonLength = Int32.MaxValue
                Dim searchJSON As String = serializer.Serialize(searchInput)
                Dim body As Byte() = System.Text.Encoding.UTF8.GetBytes(searchJSON)

                ' ContentLength must be the UTF-8 byte count, not the string length; a character
                ' such as "é" is one character but two bytes, so using Length of the string would
                ' truncate the body.
                SearchRequest.ContentLength = body.Length
                Using requestStream As Stream = SearchRequest.GetRequestStream
                    requestStream.Write(body, 0, body.Length)
                End Using

                Dim response As New TitleSearchOrderResponse()
                ' GetResponse throws a WebException for error HTTP statuses, which skips this
                ' block and lands in the outer Catch with the exception message shown.
                Using sr As StreamReader = New StreamReader(SearchRequest.GetResponse.GetResponseStream)
                    Dim json As String = sr.ReadToEnd()
                    response = serializer.Deserialize(Of TitleSearchOrderResponse)(json)
                End Using

                ' A reply that arrives but reports anything other than Result.Success is shown
                ' with the partner's ErrorDescription and no required item is added.
                If response.Result <> Result.Success Then
                    ErrorDesc = "**ERROR**"
                    MessageBox.Show("Could not submit order." & vbNewLine & response.ErrorDescription)
                Else
                    Try
                        ' The insert has its own Try because the partner has already accepted the
                        ' order by now; a database failure is reported separately from a failed
                        ' submission.
                        Dim critdal As New CritItemsDAL(Args(2), DbEngine)
                        Dim newCrit As ccLink.CRITITEM = critdal.Initialize_Field_Values()
                        newCrit.TYPE = "Title Search - RedVision"
                        newCrit.NAMEADDRX = "RedVision"
                        ' Only the date is kept, dropping the time of day, so ORDERDATE is today at
                        ' midnight.
                        newCrit.ORDERDATE = Now.Date
                        ' CRITDATE is parsed from the picker's text with CDate under the current
                        ' culture, while the request used the picker's Value, so both depend on
                        ' the same regional settings.
                        newCrit.CRITDATE = CDate(uxNeedByDatePicker.Text)
                        newCrit.NOTES = uxInstructionsTextBox.Text.Trim
                        newCrit.OrderID = response.OrderIDFromTitleSearchPartner

                        ' AddRecord's result is converted to Integer and zero means success. A
                        ' nonzero code is shown to the user, but ErrorDesc is left as
                        ' "**SUCCESS**" in that case.
                        Dim reply = CInt(critdal.AddRecord(newCrit, Args(1).Trim))

                        If reply <> 0 Then
                            MessageBox.Show("Error: " + reply.ToString() + " adding record to required items.")
                        End If
                    Catch ex As Exception
                        MessageBox.Show("Error adding record to required items." & vbNewLine & ex.Message)
                        ErrorDesc = "**ERROR**"
                    End Try
                End If
            Catch ex As Exception
                MessageBox.Show("Could not submit order." & vbNewLine & ex.Message)
                ErrorDesc = "**ERROR**"
            End Try

            ' This cleanup sits outside the Try, so it runs after success, partner rejection and
            ' caught exceptions alike.
            uxHighPriority.CheckState = CheckState.Unchecked
            uxInstructionsTextBox.Text = String.Empty

            ' The waiting bar is started here and made visible so progress shows while the workers
            ' run.
            SavedDocumentsThread.RunWorkerAsync()
            uxFilesWaitingBar.StartWaiting()
            uxFilesWaitingBar.Visible = True

            TitleSearchDocsThread.RunWorkerAsync()

        End Using

    End Sub

    ''' <summary>
    ''' Sends an Entrust Property Research order. Unlike the other routines it attaches no documents
    ''' and does not require a checked row, so it only posts the order fields and, on success, adds
    ''' a "Title Search - Entrust Property Research" required item.
    ''' </summary>
    Private Sub SubmitEntrustOrder()
        Dim SearchRequest As WebRequest = Nothing
        Dim documentIDs As New List(Of Long)
        ErrorDesc = "**SUCCESS**"

        Using New WaitCursor
            Try
                SearchRequest = WebRequest.Create(APIFunctions.MakeRequestPath("User/TitleSearch/EntrustPropertyResearch/SendTitleSearchOrderRequest"))
                SearchRequest.Method = "POST"
                SearchRequest.Timeout = 60000
                SearchRequest.ContentType = "application/json"

                Dim searchInput As New TitleSearchOrderRequest()
                With searchInput
                    .ClientNo = Args(0)
                    .FileNo = Args(1).Trim
                    .EmailID = Creds.userName
                    .Password = Creds.userPassword
                    If CredsCollab IsNot Nothing Then
                        .TitleSearchCredentialsID = CredsCollab.Credential.CollabUserName
                        .TitleSearchCredentialsPWD = "password"
                    End If
                    .TitleSearchPartner = Partner
                    .OrderType = uxOrderTypesDropDown.SelectedValue
                    ' Both OrderType and LienProductOptions receive the same selected dropdown
                    ' value.
                    .LienProductOptions = uxOrderTypesDropDown.SelectedValue
                    .SpecialInstructions = uxInstructionsTextBox.Text.Trim
                    .NeedByDate = uxNeedByDatePicker.Value.ToShortDateString
                End With

                Dim serializer As New JavaScriptSerializer()
                serializer.MaxJsonLength = Int32.MaxValue
                Dim searchJSON As String = serializer.Serialize(searchInput)
                Dim body As Byte() = System.Text.Encoding.UTF8.GetBytes(searchJSON)

                SearchRequest.ContentLength = body.Length
                Using requestStream As Stream = SearchRequest.GetRequestStream
                    requestStream.Write(body, 0, body.Length)
                End Using

                Dim response As New TitleSearchOrderResponse()
                Using sr As StreamReader = New StreamReader(SearchRequest.GetResponse.GetResponseStream)
                    Dim json As String = sr.ReadToEnd()
                    response = serializer.Deserialize(Of TitleSearchOrderResponse)(json)
                End Using

                ' A rejected reply shows ErrorDescription; only an accepted one reaches the
                ' required-item insert below.
                If response.Result <> Result.Success Then
                    ErrorDesc = "**ERROR**"
                    MessageBox.Show("Could not submit order." & vbNewLine & response.ErrorDescription)
                Else
                    Try
                        Dim critdal As New CritItemsDAL(Args(2), DbEngine)
                        Dim newCrit As ccLink.CRITITEM = critdal.Initialize_Field_Values()
                        newCrit.TYPE = "Title Search - Entrust Property Research"
                        newCrit.NAMEADDRX = "Entrust Property Research"
                        newCrit.ORDERDATE = Now.Date
                        newCrit.CRITDATE = CDate(uxNeedByDatePicker.Text)
                        newCrit.NOTES = uxInstructionsTextBox.Text.Trim
                        newCrit.OrderID = response.OrderIDFromTitleSearchPartner

                        ' As in the other routines, a nonzero code is shown but does not change
                        ' ErrorDesc.
                        Dim reply = CInt(critdal.AddRecord(newCrit, Args(1).Trim))

                        If reply <> 0 Then
                            MessageBox.Show("Error: " + reply.ToString() + " adding record to required items.")
                        End If
                    Catch ex As Exception
                        MessageBox.Show("Error adding record to required items." & vbNewLine & ex.Message)
                        ErrorDesc = "**ERROR**"
                    End Try
                End If
            Catch ex As Exception
                MessageBox.Show("Could not submit order." & vbNewLine & ex.Message)
                ErrorDesc = "**ERROR**"
            End Try

            ' Only the instructions box is cleared here; the high-priority box keeps its state
            ' after an Entrust order.
            uxInstructionsTextBox.Text = String.Empty
            uxFilesWaitingBar.StartWaiting()
            uxFilesWaitingBar.Visible = True

            TitleSearchDocsThread.RunWorkerAsync()


        End Using
    End Sub

    ''' <summary>
    ''' Sends a Westcor order using its own request type, endpoint and reply shape (a success flag,
    ''' ErrorMessage and orderId). Checked attachments are resolved to document IDs as in the
    ''' RedVision routine, but no check for an empty selection is made, so an order can go out with
    ''' an empty ID list.
    ''' </summary>
    Private Sub SubmitWestcorOrder()
        Dim SearchRequest As WebRequest = Nothing
        Dim documentIDs As New List(Of Long)
        ErrorDesc = "**SUCCESS**"

        Using New WaitCursor
            Try
                SearchRequest = WebRequest.Create(APIFunctions.MakeRequestPath("TitleSearch/WCRequestSearchByFileNo"))
                SearchRequest.Method = "POST"
                SearchRequest.Timeout = 60000
                SearchRequest.ContentType = "application/json"

                Dim searchInput As New WCRequestSearchByFileNo()
                With searchInput
                    .ClientNo = Args(0)
                    .FileNo = Args(1).Trim
                    If CredsCollab IsNot Nothing Then
                        ' The new WCCreds is replaced on the next line by the object
                        ' SplitWestorCredentials returns from the API key; the user name and
                        ' password are then written onto that returned object.
                        .credentials = New WCCreds
                        .credentials = HelperFunctions.SplitWestorCredentials(CredsCollab.Credential.APIKey)
                        .credentials.UserName = CredsCollab.Credential.CollabUserName
                        .credentials.Password = CredsCollab.Credential.CollabPassword
                    End If
                    ' CInt throws if the selected value is not numeric, which lands in the outer
                    ' Catch before anything is sent. searchTypeString carries the dropdown's
                    ' display text alongside the numeric value.
                    .searchType = CInt(uxOrderTypesDropDown.SelectedValue)
                    .searchTypeString = uxOrderTypesDropDown.Text
                    .User = Creds.userName
                    .Notes = uxInstructionsTextBox.Text.Trim
                    .NeededBy = uxNeedByDatePicker.Value.ToShortDateString
                    ' Same attachment handling as the RedVision routine: reuse column 3 when
                    ' DocsInCloud and nonzero, otherwise upload, and always uncheck the row.
                    For Each documentRow As GridViewRowInfo In uxAttachDocumentsGridView.Rows
                        If documentRow.Cells(0).Value <> 0 Then
                            Dim documentID As Long = 0
                            If DocsInCloud Then
                                If documentRow.Cells(3).Value = 0 Then
                                    documentID = UploadDocument(documentRow.Cells(2).Value)
                                    documentIDs.Add(documentID)
                                    documentRow.Cells(3).Value = documentID
                                    documentRow.Cells(0).Value = 0
                                Else
                                    documentID = documentRow.Cells(3).Value
                                    documentIDs.Add(documentID)
                                    documentRow.Cells(0).Value = 0
                                End If
                            Else
                                documentID = UploadDocument(documentRow.Cells(2).Value)
                                documentIDs.Add(documentID)
                                documentRow.Cells(3).Value = documentID
                                documentRow.Cells(0).Value = 0
                            End If
                        End If
                    Next
                    .optionalDocumentStorageID = documentIDs
                    ' The additional notification email is sent as typed, without trimming.
                    .additionalNotificationEmail = uxAdditionalEmail.Text
                End With

                Dim serializer As New JavaScriptSerializer()
                serializer.MaxJsonLength = Int32.MaxValue
                Dim searchJSON As String = serializer.Serialize(searchInput)
                Dim body As Byte() = System.Text.Encoding.UTF8.GetBytes(searchJSON)

                SearchRequest.ContentLength = body.Length
                Using requestStream As Stream = SearchRequest.GetRequestStream
                    requestStream.Write(body, 0, body.Length)
                End Using

                Dim json As String = String.Empty
                Dim response As New WestCorResponse
                Using sr As StreamReader = New StreamReader(SearchRequest.GetResponse.GetResponseStream)
                    json = sr.ReadToEnd()
                    response = serializer.Deserialize(Of WestCorResponse)(json)
                End Using

                ' Westcor replies signal failure with a false success flag rather than a Result
                ' value.
                If response.success = False Then
                    ErrorDesc = "**ERROR**"
                    MessageBox.Show("Could not submit order. " & vbNewLine & response.ErrorMessage)
                Else
                    Try
                        Dim critdal As New CritItemsDAL(Args(2), DbEngine)
                        Dim newCrit As ccLink.CRITITEM = critdal.Initialize_Field_Values()
                        newCrit.TYPE = "Title Search - Westcor"
                        newCrit.NAMEADDRX = "Westcor"
                        newCrit.ORDERDATE = Now.Date
                        newCrit.CRITDATE = CDate(uxNeedByDatePicker.Text)
                        newCrit.NOTES = uxInstructionsTextBox.Text.Trim
                        newCrit.OrderID = response.orderId

                        Dim reply = CInt(critdal.AddRecord(newCrit, Args(1).Trim))

                        If reply <> 0 Then
                            MessageBox.Show("Error: " + reply.ToString() + " adding record to required items.")
                        End If
                    Catch ex As Exception
                        MessageBox.Show("Error adding record to required items." & vbNewLine & ex.Message)
                        ErrorDesc = "**ERROR**"
                    End Try
                End If
            Catch ex As Exception
                MessageBox.Show("Could not submit order." & vbNewLine & ex.Message)
                ErrorDesc = "**ERROR**"
            End Try

            uxHighPriority.CheckState = CheckState.Unchecked
            uxInstructionsTextBox.Text = String.Empty

            uxFilesWaitingBar.StartWaiting()
            uxFilesWaitingBar.Visible = True

            TitleSearchDocsThread.RunWorkerAsync()


        End Using
    End Sub

    ''' <summary>
    ''' Sends a product order to The Fund through its own endpoint and request type. It includes an
    ''' optional search-from date and the product code and name from the dropdown, and attaches
    ''' checked documents the same way as the RedVision routine without requiring any to be checked.
    ''' </summary>
    Private Sub SubmitTheFundOrder()
        Dim SearchRequest As WebRequest = Nothing
        Dim documentIDs As New List(Of Long)
        ErrorDesc = "**SUCCESS**"

        Using New WaitCursor
            Try
                SearchRequest = WebRequest.Create(APIFunctions.MakeRequestPath("TelteNexApi/TheFundSubmitProductOrder"))
                SearchRequest.Method = "POST"
                SearchRequest.Timeout = 60000
                SearchRequest.ContentType = "application/json"

                Dim searchInput As New TheFundSubmitProductOrderRequest
                With searchInput
                    .clientNo = Args(0)
                    .fileNo = Args(1).Trim
                    .emailID = Creds.userName
                    .neededByDate = uxNeedByDatePicker.Value.ToShortDateString
                    ' A picker value equal to Date.MinValue is treated as no date, leaving
                    ' searchFromDate at its default instead of sending a date string.
                    If uxSearchFromDatePicker.Value <> Date.MinValue Then
                        .searchFromDate = uxSearchFromDatePicker.Value.ToShortDateString
                    End If
                    .productCode = uxOrderTypesDropDown.SelectedValue
                    ' SelectedItem must be non-null here; otherwise a NullReferenceException goes
                    ' to the outer Catch before the request is sent.
                    .productName = uxOrderTypesDropDown.SelectedItem.Text
                    .notes = uxInstructionsTextBox.Text.Trim
                    For Each documentRow As GridViewRowInfo In uxAttachDocumentsGridView.Rows
                        If documentRow.Cells(0).Value <> 0 Then
                            Dim documentID As Long = 0
                            If DocsInCloud Then
                                If documentRow.Cells(3).Value = 0 Then
                                    documentID = UploadDocument(documentRow.Cells(2).Value)
                                    documentIDs.Add(documentID)
                                    documentRow.Cells(3).Value = documentID
                                    documentRow.Cells(0).Value = 0
                                Else
                                    documentID = documentRow.Cells(3).Value
                                    documentIDs.Add(documentID)
                                    documentRow.Cells(0).Value = 0
                                End If
                            Else
                                documentID = UploadDocument(documentRow.Cells(2).Value)
                                documentIDs.Add(documentID)
                                documentRow.Cells(3).Value = documentID
                                documentRow.Cells(0).Value = 0
                            End If
                        End If
                    Next
                    .documentIds = documentIDs
                End With

                Dim serializer As New JavaScriptSerializer()
                serializer.MaxJsonLength = Int32.MaxValue
                Dim searchJSON As String = serializer.Serialize(searchInput)
                Dim body As Byte() = System.Text.Encoding.UTF8.GetBytes(searchJSON)

                SearchRequest.ContentLength = body.Length
                Using requestStream As Stream = SearchRequest.GetRequestStream
                    requestStream.Write(body, 0, body.Length)
                End Using

                Dim response As Response
                Using sr As StreamReader = New StreamReader(SearchRequest.GetResponse.GetResponseStream)
                    Dim json As String = sr.ReadToEnd()
                    ' VB strings have no escape sequences, so these calls remove the two-character
                    ' texts backslash-r and backslash-n, not real line breaks. For example, a JSON
                    ' value "Line1\nLine2" deserializes as "Line1Line2".
                    json = json.Replace("\r", "")
                    json = json.Replace("\n", "")
                    response = serializer.Deserialize(Of Response)(json)
                End Using

                ' The generic Response reports failure with a false success flag and ErrorMessage;
                ' on success its orderId becomes the required item's OrderID.
                If response.success = False Then
                    ErrorDesc = "**ERROR**"
                    MessageBox.Show("Could not submit order." & vbNewLine & response.ErrorMessage)
                Else
                    Try
                        Dim critdal As New CritItemsDAL(Args(2), DbEngine)
                        Dim newCrit As ccLink.CRITITEM = critdal.Initialize_Field_Values()
                        newCrit.TYPE = "Title Search - The Fund"
                        newCrit.NAMEADDRX = "The Fund"
                        newCrit.ORDERDATE = Now.Date
                        newCrit.CRITDATE = CDate(uxNeedByDatePicker.Text)
                        newCrit.NOTES = uxInstructionsTextBox.Text.Trim
                        newCrit.OrderID = response.orderId

                        ' As in the other routines, a nonzero code is shown but does not change
                        ' ErrorDesc.
                        Dim reply = CInt(critdal.AddRecord(newCrit, Args(1).Trim))

                        If reply <> 0 Then
                            MessageBox.Show("Error: " + reply.ToString() + " adding record to required items.")
                        End If
                    Catch ex As Exception
                        MessageBox.Show("Error adding record to required items." & vbNewLine & ex.Message)
                        ErrorDesc = "**ERROR**"
                    End Try
                End If
            Catch ex As Exception
                MessageBox.Show("Could not submit order." & vbNewLine & ex.Message)
                ErrorDesc = "**ERROR**"
            End Try

            ' This cleanup runs whatever the outcome and resets both the high-priority box and the
            ' instructions.
            uxHighPriority.CheckState = CheckState.Unchecked
            uxInstructionsTextBox.Text = String.Empty

            uxFilesWaitingBar.StartWaiting()
            uxFilesWaitingBar.Visible = True

            ' Each routine finishes by starting TitleSearchDocsThread after the waiting bar is
            ' shown.
            TitleSearchDocsThread.RunWorkerAsync()

        End Using
    End Sub

#End Region

End Class
