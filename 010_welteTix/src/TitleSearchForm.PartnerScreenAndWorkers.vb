' Sets up the title search form for the selected partner and loads its data on background workers.
' SetupPartnerScreen uses the Partner string to choose an orders worker: TitleSearchDocsThread
' posts to the title search API, and ChangeDocsThread posts to the title plant API. It also
' decides whether SavedDocumentsThread loads attachable documents, which grid columns show, and
' how order types are loaded. Each worker's DoWork makes blocking web calls off the UI thread, and
' its RunWorkerCompleted binds the result to a grid or drop-down back on the UI thread. The
' waiting bar is started before an orders worker runs and stopped by that worker's completion
' handler, and the saved documents worker hands its list over through the shared docs field rather
' than e.Result.
Imports System.ComponentModel
Imports System.IO
Imports System.Net
Imports System.Web

Partial Public Class TitleSearchForm
    Inherits Telerik.WinControls.UI.RadForm

    ''' <summary>
    ''' Configures the form once for the current Partner. The grid column changes made after
    ''' RunWorkerAsync still apply before any data is bound, because each completion handler is
    ''' raised on the UI thread and cannot run until this method returns.
    ''' </summary>
    Private Sub SetupPartnerScreen()
        Try
            ' Partner is matched as exact text, and any name not listed here takes the Case Else
            ' branch.
            Select Case Partner
                Case "OldRepublicTitleSearch"
                    'orders Display
                    uxFilesWaitingBar.StartWaiting()
                    uxFilesWaitingBar.Visible = True
                    ' The orders for this partner come from the title search endpoint rather than
                    ' the title plant endpoint, so a refresh must rerun this same worker.
                    TitleSearchDocsThread.RunWorkerAsync()
                    uxTitleSearchDocumentsGridView.Columns("OrderNumber").IsVisible = False
                    uxTitleSearchDocumentsGridView.Columns("Cancel").IsVisible = False
                    uxTitleSearchDocumentsGridView.Columns("Bringdown").IsVisible = True
                    uxOrderTypesLabel.Visible = True
                    uxOrderTypesLabel.Text = "Trading Partners :"
                    uxOrderTypesDropDown.Visible = True

                    uxAttachDocumentsGroupBox.Visible = False
                    uxAdditionalEmail.Visible = True
                    uxAdditionalEmailLabel.Visible = True

                    ' The deadline panel is shown only for these two client ids, and for every
                    ' other client it stays hidden.
                    If ClientId = 591 OrElse ClientId = 857 Then
                        uxDatePanel.Visible = True
                        Dim cp As ccLink.CCMASTER = Nothing

                        ' The Using block disposes the service client as soon as the one lookup
                        ' returns.
                        Using cs = New ccLink.TelteNexClient
                            cp = cs.GetCCMASTERByCCMasterID(ClientId, CcMasterId)
                        End Using
                        If cp Is Nothing Then cp = New ccLink.CCMASTER
                        uxLoanCommitmentDate.Value = Date.Now
                        uxSpecialEffDate.Value = Date.Now
                        uxEscrowDeadlineDate.Value = Date.Now
                        uxSecondEscrowDeadlineDate.Value = Date.Now
                        uxInspectionDeadline.Value = Date.Now
                        ' NullDate is set here, before any of the SetToNullValue calls below, so
                        ' that every picker cleared below uses the same null date.
                        uxInspectionDeadline.NullDate = Date.MinValue
                        uxLoanCommitmentDate.NullDate = Date.MinValue
                        uxSpecialEffDate.NullDate = Date.MinValue
                        uxEscrowDeadlineDate.NullDate = Date.MinValue
                        uxSecondEscrowDeadlineDate.NullDate = Date.MinValue
                        ' Each picker ends up holding either the stored deadline or the null date.
                        ' The Date.Now values above are only kept if a later step does not replace
                        ' them. If cp comes back Nothing, an empty record is used instead, so each
                        ' picker is set to the null date and the checkboxes are cleared.
                        If Not cp.loanCommitmentDeadline Is Nothing Then
                            ckLoanCmmitDeadline.Checked = True
                            uxLoanCommitmentDate.Value = cp.loanCommitmentDeadline
                        Else
                            uxLoanCommitmentDate.SetToNullValue()
                        End If
                        If Not cp.specialEffectiveDate Is Nothing Then
                            uxSpecialEffDate.Value = cp.specialEffectiveDate
                        Else
                            uxSpecialEffDate.SetToNullValue()
                        End If
                        If Not cp.inspectionDeadline Is Nothing Then
                            uxInspectionDeadline.Value = cp.inspectionDeadline
                        Else
                            uxInspectionDeadline.SetToNullValue()
                        End If

                        ' The applicable flag is compared as text, so any value other than "true",
                        ' including Nothing, which Visual Basic compares as an empty string, takes
                        ' the Else branch and clears the date.
                        If cp.escrowDepositDeadlineApplicable = "true" Then
                            uxEscrowDeadlineApplicable.Checked = True
                            If Not cp.escrowDepositDeadline Is Nothing Then
                                uxEscrowDeadlineDate.Value = cp.escrowDepositDeadline
                            Else
                                uxEscrowDeadlineDate.SetToNullValue()
                            End If
                        Else
                            uxEscrowDeadlineApplicable.Checked = False
                            uxEscrowDeadlineDate.SetToNullValue()
                        End If
                        If cp.secondEscrowDepositDeadlineApplicable = "true" Then
                            ckSecondEscrowDeadlin.Checked = True
                            If Not cp.secondEscrowDepositDeadline Is Nothing Then
                                uxSecondEscrowDeadlineDate.Value = cp.secondEscrowDepositDeadline
                            Else
                                uxSecondEscrowDeadlineDate.SetToNullValue()
                            End If
                        Else
                            ckSecondEscrowDeadlin.Checked = False
                            uxSecondEscrowDeadlineDate.SetToNullValue()
                        End If
                    Else
                        uxDatePanel.Visible = False
                    End If

                    ' Trading partners load only after the deadline lookup, so an exception from
                    ' the service call above skips this step and goes straight to the error
                    ' message.
                    GetOldRepublicTradingPartners()


                Case "IndependenceTitleSearch"
                    'Orders Display
                    uxFilesWaitingBar.StartWaiting()
                    uxFilesWaitingBar.Visible = True
                    TitleSearchDocsThread.RunWorkerAsync()
                    uxTitleSearchDocumentsGridView.Columns("OrderNumber").IsVisible = False
                    uxTitleSearchDocumentsGridView.Columns("Bringdown").IsVisible = False
                    uxOrderTypesLabel.Visible = True
                    uxOrderTypesLabel.Text = "Trading Partners :"
                    uxOrderTypesDropDown.Visible = True

                    uxAttachDocumentsGroupBox.Visible = False
                    GetIndependenceTradingPartners()

                Case "EntrustPropertyResearchTitleSearch"
                    uxFilesWaitingBar.StartWaiting()
                    uxFilesWaitingBar.Visible = True
                    TitleSearchDocsThread.RunWorkerAsync()
                    ' Entrust hides most of the action columns and the search date and priority
                    ' controls, and it shows no attachment box.
                    uxTitleSearchDocumentsGridView.Columns("View").IsVisible = False
                    uxTitleSearchDocumentsGridView.Columns("OrderNumber").IsVisible = False
                    uxTitleSearchDocumentsGridView.Columns("NotesHistory").IsVisible = False
                    uxTitleSearchDocumentsGridView.Columns("NotesDocs").IsVisible = False
                    uxTitleSearchDocumentsGridView.Columns("Refresh").IsVisible = False
                    uxTitleSearchDocumentsGridView.Columns("Bringdown").IsVisible = False

                    uxSearchFromDateLabel.Visible = False
                    uxSearchFromDatePicker.Visible = False
                    uxHighPriority.Visible = False
                    uxAttachDocumentsGroupBox.Visible = False
                    GetEntrustOrderTypes()

                Case "RedVisionTitleSearch"
                    uxFilesWaitingBar.StartWaiting()
                    uxFilesWaitingBar.Visible = True
                    TitleSearchDocsThread.RunWorkerAsync()
                    ' Saved documents load in parallel with the orders so the attachment grid is
                    ' ready alongside them.
                    SavedDocumentsThread.RunWorkerAsync()
                    uxAttachDocumentsGroupBox.Visible = True

                    uxTitleSearchDocumentsGridView.Columns("NotesHistory").IsVisible = False
                    uxTitleSearchDocumentsGridView.Columns("OrderNumber").IsVisible = False
                    uxTitleSearchDocumentsGridView.Columns("Bringdown").IsVisible = False
                    GetRedVisionOrderTypes()

                Case "WestcorTitleSearch"
                    uxFilesWaitingBar.StartWaiting()
                    uxFilesWaitingBar.Visible = True
                    TitleSearchDocsThread.RunWorkerAsync()
                    SavedDocumentsThread.RunWorkerAsync()
                    uxAttachDocumentsGroupBox.Visible = True

                    uxTitleSearchDocumentsGridView.Columns("Bringdown").IsVisible = True
                    uxTitleSearchDocumentsGridView.Columns("OrderNumber").IsVisible = False
                    uxAdditionalEmail.Visible = True
                    uxAdditionalEmailLabel.Visible = True
                    ' Westcor order types come from a web call, so they are fetched on a third
                    ' worker, and TitleInitializeThread_RunWorkerCompleted fills the drop-down.
                    TitleInitializeThread.RunWorkerAsync()

                Case "TheFund"

                    uxFilesWaitingBar.StartWaiting()
                    uxFilesWaitingBar.Visible = True
                    TitleSearchDocsThread.RunWorkerAsync()
                    SavedDocumentsThread.RunWorkerAsync()
                    uxAttachDocumentsGroupBox.Visible = True

                    uxTitleSearchDocumentsGridView.Columns("NotesHistory").IsVisible = False
                    uxTitleSearchDocumentsGridView.Columns("Bringdown").IsVisible = True
                    uxTitleSearchDocumentsGridView.Columns("NotesDocs").IsVisible = False
                    uxTitleSearchDocumentsGridView.Columns("Cancel").IsVisible = False

                    GetTheFundOrderTypes()

                Case "TitleWrite"
                    uxFilesWaitingBar.StartWaiting()
                    uxFilesWaitingBar.Visible = True
                    ' TitleWrite, Alliant and unlisted partners read their orders through
                    ' ChangeDocsThread and get their order types from GetXchangeOrderTypes.
                    ChangeDocsThread.RunWorkerAsync()
                    SavedDocumentsThread.RunWorkerAsync()
                    uxAttachDocumentsGroupBox.Visible = True
                    uxTitleSearchDocumentsGridView.Columns("OrderNumber").IsVisible = False
                    uxTitleSearchDocumentsGridView.Columns("NotesHistory").IsVisible = False
                    uxTitleSearchDocumentsGridView.Columns("Bringdown").IsVisible = False
                    GetXchangeOrderTypes()

                Case "Alliant National Title Insurance Company"
                    uxFilesWaitingBar.StartWaiting()
                    uxFilesWaitingBar.Visible = True
                    ChangeDocsThread.RunWorkerAsync()
                    SavedDocumentsThread.RunWorkerAsync()
                    uxAttachDocumentsGroupBox.Visible = True
                    uxTitleSearchDocumentsGridView.Columns("OrderNumber").IsVisible = False
                    uxTitleSearchDocumentsGridView.Columns("Refresh").IsVisible = False
                    uxTitleSearchDocumentsGridView.Columns("NotesHistory").IsVisible = False
                    uxTitleSearchDocumentsGridView.Columns("Bringdown").IsVisible = False
                    uxAdditionalEmail.Visible = True
                    uxAdditionalEmailLabel.Visible = True
                    GetXchangeOrderTypes()

                Case Else
                    uxFilesWaitingBar.StartWaiting()
                    uxFilesWaitingBar.Visible = True
                    ChangeDocsThread.RunWorkerAsync()
                    SavedDocumentsThread.RunWorkerAsync()
                    uxAttachDocumentsGroupBox.Visible = True
                    uxTitleSearchDocumentsGridView.Columns("OrderNumber").IsVisible = False
                    uxTitleSearchDocumentsGridView.Columns("Refresh").IsVisible = False
                    uxTitleSearchDocumentsGridView.Columns("NotesHistory").IsVisible = False
                    uxTitleSearchDocumentsGridView.Columns("Bringdown").IsVisible = False
                    uxAdditionalEmail.Visible = True
                    uxAdditionalEmailLabel.Visible = True
                    GetXchangeOrderTypes()

            End Select
        Catch ex As Exception
            ' Any exception, including one from RunWorkerAsync when a worker is already busy,
            ' stops the remaining setup steps for that partner, so the screen can end up only
            ' partly configured.
            MessageBox.Show("Error setting up the screen" & vbNewLine & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' This reruns the orders worker that SetupPartnerScreen uses for the partner, and does nothing
    ''' if that worker is still busy.
    ''' </summary>
    Private Sub uxRefreshOrders_Click(sender As Object, e As EventArgs) Handles uxRefreshOrders.Click
        Dim ordersThread As BackgroundWorker = ChangeDocsThread
        Select Case Partner
            ' This list must match the SetupPartnerScreen cases that start TitleSearchDocsThread,
            ' and every other partner keeps ChangeDocsThread.
            Case "OldRepublicTitleSearch", "IndependenceTitleSearch", "EntrustPropertyResearchTitleSearch", "RedVisionTitleSearch", "WestcorTitleSearch", "TheFund"
                ordersThread = TitleSearchDocsThread
        End Select
        ' RunWorkerAsync throws when the worker is busy, so a click during a load is ignored
        ' instead of raising an error or queueing a second load.
        If ordersThread.IsBusy Then Return
        uxFilesWaitingBar.StartWaiting()
        uxFilesWaitingBar.Visible = True
        ordersThread.RunWorkerAsync()
    End Sub
    Private Sub TitleInitializeThread_DoWork(sender As Object, e As DoWorkEventArgs) Handles TitleInitializeThread.DoWork
        ' Runs on the worker thread, and the completion handler casts the result directly to
        ' WestCorResponse.
        e.Result = GetWestcorOrderTypes()
    End Sub
    Private Sub TitleInitializeThread_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs) Handles TitleInitializeThread.RunWorkerCompleted

        Dim westcorResponse As WestCorResponse = DirectCast(e.Result, WestCorResponse)
        If westcorResponse.success Then
            Dim serializer = New Script.Serialization.JavaScriptSerializer()
            serializer.MaxJsonLength = Integer.MaxValue
            ' In Visual Basic "\n" is the two characters backslash and n, not a newline, so this
            ' removes that escaped sequence from the JSON text before it is deserialized a second
            ' time.
            Dim eo = westcorResponse.jsonresponse.Replace("\n", "")
            Dim rsp As WescorSearchZipResponse = serializer.Deserialize(Of WescorSearchZipResponse)(eo)
            uxOrderTypesDropDown.DisplayMember = "Value"
            uxOrderTypesDropDown.ValueMember = "Key"
            ' Each search type shows its Value in the list, and its Key becomes the selected
            ' value.
            uxOrderTypesDropDown.DataSource = rsp.searchTypes
        Else
            MsgBox("Could Not load Order Types" + vbNewLine + westcorResponse.ErrorMessage)
        End If


    End Sub


    Private Sub savedDocumentsThread_DoWork(sender As Object, e As DoWorkEventArgs) Handles SavedDocumentsThread.DoWork
        ' The list is stored in the shared docs field rather than e.Result, and the completion
        ' handler reads it only after this method has finished.
        docs = HelperFunctions.GetSavedDocuments(ClientId, CcMasterId, Args(2), Args(1).Trim, DocsInCloud, Nothing)
    End Sub

    Private Sub savedDocumentsThread_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs) Handles SavedDocumentsThread.RunWorkerCompleted

        ' BeginUpdate and EndUpdate wrap the sort, rebind and row selection so the grid refreshes
        ' once.
        uxAttachDocumentsGridView.TableElement.BeginUpdate()
        uxAttachDocumentsGridView.SortDescriptors.Clear()
        uxAttachDocumentsGridView.SortDescriptors.Add(New Telerik.WinControls.Data.SortDescriptor("DocName", ListSortDirection.Ascending))
        uxAttachDocumentsGridView.EnableSorting = True
        ' Clearing the DataSource first makes the grid rebind even when docs is the same list
        ' instance as on an earlier load.
        uxAttachDocumentsGridView.DataSource = Nothing
        uxAttachDocumentsGridView.DataSource = docs

        If docs.Count > 0 Then
            ' Child rows follow the sort just added, so the current row becomes the document whose
            ' name sorts first.
            uxAttachDocumentsGridView.ChildRows(0).IsCurrent = True
        End If
        uxAttachDocumentsGridView.TableElement.EndUpdate()

        HelperFunctions.ResizeGridColumns(uxAttachDocumentsGridView)

    End Sub

    Private Sub titleSearchDocsThread_DoWork(sender As Object, e As DoWorkEventArgs) Handles TitleSearchDocsThread.DoWork
        Dim summaryOrders As New List(Of ccLink.TitleSearch)

        Try
            ' Posts a JSON request and expects a JSON array of TitleSearch orders, with the 60000
            ' ms timeout covering both the request stream and the response.
            Dim TspRequest = WebRequest.Create(APIFunctions.MakeRequestPath("User/TitleSearch/GetTitleSearchDocumentsByPartner"))
            TspRequest.Method = "POST"
            TspRequest.Timeout = 60000
            TspRequest.ContentType = "application/json"
            Dim SearchGetDocsRequest As New TitleSearchGetDocumentsRequest
            With SearchGetDocsRequest
                .ClientNo = Args(0)
                .FileNo = Args(1).Trim()
                .TitleSearchPartner = Partner
                ' Westcor is known to the form as "WestcorTitleSearch", but the request sends
                ' "Westcor".
                If Partner = "WestcorTitleSearch" Then
                    .TitleSearchPartner = "Westcor"
                End If

                .EmailID = Creds.userName
            End With

            Dim tspSerializer = New Script.Serialization.JavaScriptSerializer With {.MaxJsonLength = Integer.MaxValue}
            Dim tspJson = tspSerializer.Serialize(SearchGetDocsRequest)

            Dim tspByteArray() As Byte = System.Text.Encoding.UTF8.GetBytes(tspJson)
            ' ContentLength is the UTF-8 byte count, not the character count, so a name containing
            ' "é" adds two bytes for that one character.
            TspRequest.ContentLength = tspByteArray.Length
            Using tspDataStream As Stream = TspRequest.GetRequestStream()
                tspDataStream.Write(tspByteArray, 0, tspByteArray.Length)
            End Using
            ' A non-success HTTP status makes GetResponse throw a WebException, which goes to the
            ' catch block below.
            Dim tspResponse As WebResponse = TspRequest.GetResponse
            Using tspSr As New StreamReader(tspResponse.GetResponseStream())
                Dim tspResults As String = tspSr.ReadToEnd
                summaryOrders = tspSerializer.Deserialize(Of List(Of ccLink.TitleSearch))(tspResults)
            End Using
        Catch ex As Exception
            ' Any failure is passed on to RunWorkerCompleted, which clears the grid instead of
            ' keeping old rows and shows the error.
            Console.WriteLine(ex.Message)
            ' The rethrow lets the worker report the failure in e.Error instead of passing the
            ' empty list on as a result.
            Throw
        End Try
        e.Result = summaryOrders
    End Sub

    Private Sub titleSearchDocsThread_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs) Handles TitleSearchDocsThread.RunWorkerCompleted
        If e.Error IsNot Nothing Then
            MessageBox.Show("Error loading current Orders" & vbNewLine & e.Error.Message)
        End If
        ' Reading e.Result after a failed DoWork throws, so it is read only when e.Error is
        ' Nothing.
        Dim result = If(e.Error Is Nothing, e.Result, Nothing)
        uxTitleSearchDocumentsGridView.TableElement.BeginUpdate()
        uxTitleSearchDocumentsGridView.SortDescriptors.Clear()
        ' Newest orders first, so the row made current below is the most recently created order.
        uxTitleSearchDocumentsGridView.SortDescriptors.Add(New Telerik.WinControls.Data.SortDescriptor("CreateDateTime", ListSortDirection.Descending))
        uxTitleSearchDocumentsGridView.EnableSorting = True
        ' A Nothing result binds an empty grid.
        uxTitleSearchDocumentsGridView.DataSource = result
        ' Deserializing the JSON text "null" yields Nothing, which is why result is checked
        ' before Count.
        If result IsNot Nothing AndAlso result.Count > 0 Then
            uxTitleSearchDocumentsGridView.ChildRows(0).IsCurrent = True
        End If
        uxTitleSearchDocumentsGridView.TableElement.EndUpdate()

        HelperFunctions.ResizeGridColumns(uxTitleSearchDocumentsGridView)

        ' The waiting bar is stopped whether or not the load succeeded, which ends the wait that
        ' SetupPartnerScreen or the refresh click started.
        uxFilesWaitingBar.StopWaiting()
        uxFilesWaitingBar.Visible = False

    End Sub


    ''' <summary>
    ''' Any exception is swallowed here, so e.Result stays Nothing and the completion handler shows
    ''' a general error without the exception text.
    ''' </summary>
    Private Sub ChangeDocsThread_DoWork(sender As Object, e As DoWorkEventArgs) Handles ChangeDocsThread.DoWork
        Try
            Dim XChangeDocsRequest = WebRequest.Create(APIFunctions.MakeRequestPath("TitlePlant/TitlePlantOrdersByClientAndFile"))
            XChangeDocsRequest.Method = "POST"
            XChangeDocsRequest.Timeout = 60000
            XChangeDocsRequest.ContentType = "application/json"
            Dim request As New XChangeOrdersRequest
            With request
                .ClientID = ClientId
                .ccMasterID = CcMasterId
                .TitleSearchPartner = Partner
                If Partner = "WestcorTitleSearch" Then
                    .TitleSearchPartner = "Westcor"
                End If

                .EmailID = Creds.userName
            End With

            Dim xserializer = New Script.Serialization.JavaScriptSerializer With {.MaxJsonLength = Integer.MaxValue}
            Dim xjson = xserializer.Serialize(request)

            Dim xbyteArray() As Byte = System.Text.Encoding.UTF8.GetBytes(xjson)
            XChangeDocsRequest.ContentLength = xbyteArray.Length
            Using xdataStream As Stream = XChangeDocsRequest.GetRequestStream()
                xdataStream.Write(xbyteArray, 0, xbyteArray.Length)
            End Using
            Dim xsubmitTestResponse As XChangeOrdersResponse
            Dim xresponse As WebResponse = XChangeDocsRequest.GetResponse
            Using xsr As New StreamReader(xresponse.GetResponseStream())
                Dim ExchanegResults As String = xsr.ReadToEnd
                xsubmitTestResponse = xserializer.Deserialize(Of XChangeOrdersResponse)(ExchanegResults)
            End Using
            e.Result = xsubmitTestResponse

        Catch ex As Exception

        End Try


    End Sub

    Private Sub ChangeDocsThread_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs) Handles ChangeDocsThread.RunWorkerCompleted
        ' AndAlso keeps success from being read when no result came back, and success is resolved
        ' at run time on the object.
        If e.Result IsNot Nothing AndAlso e.Result.success = True Then

            uxTitleSearchDocumentsGridView.TableElement.BeginUpdate()
            uxTitleSearchDocumentsGridView.SortDescriptors.Clear()
            uxTitleSearchDocumentsGridView.SortDescriptors.Add(New Telerik.WinControls.Data.SortDescriptor("CreateDateTime", ListSortDirection.Descending))
            uxTitleSearchDocumentsGridView.EnableSorting = True
            uxTitleSearchDocumentsGridView.DataSource = e.Result.orders

            If e.Result.orders.Count > 0 Then
                uxTitleSearchDocumentsGridView.ChildRows(0).IsCurrent = True
            End If
            uxTitleSearchDocumentsGridView.TableElement.EndUpdate()

            HelperFunctions.ResizeGridColumns(uxTitleSearchDocumentsGridView)

        Else
            If e.Result IsNot Nothing Then
                MessageBox.Show("Error loading current Orders" & vbNewLine & e.Result.ErrorMessage)
            Else
                MessageBox.Show("Error loading current Orders")
            End If
            ' ErrorDesc is set only on this failure path, and a later successful load does not
            ' reset it here.
            ErrorDesc = "**ERROR**"
        End If


        uxFilesWaitingBar.StopWaiting()
        uxFilesWaitingBar.Visible = False
    End Sub

    ''' <summary>
    ''' Opens the differences dialog for one partner response, passing along the form's client, file
    ''' and credential state.
    ''' </summary>
    Private Sub RefreshTitleWrite(response As ccLink.tblTitlePartnerResponse)
        Dim doc As New Xml.XmlDocument
        ' An empty TitleAgentXML leaves the document empty, so InnerXml passes an empty string; a
        ' Nothing value also compares equal to String.Empty in Visual Basic and is skipped the
        ' same way.
        If response.TitleAgentXML <> String.Empty Then doc.LoadXml(response.TitleAgentXML)
        Using CcDiff As New CcDifferences
            CcDiff.args = Args
            CcDiff.DbEngine = DbEngine
            CcDiff.Response = doc.InnerXml
            CcDiff.OrderId = response.OrderId
            CcDiff.PartnerName = Partner
            CcDiff.responseId = response.id
            CcDiff.CcMasterId = CcMasterId
            CcDiff.ClientId = ClientId
            CcDiff.Creds = Creds
            ' ShowDialog blocks until the dialog closes, and the Using block then disposes it.
            CcDiff.ShowDialog()
        End Using

    End Sub

    ''' <summary>
    ''' A change of order type starts no loading, so the list contents come only from the order type
    ''' loaders started in SetupPartnerScreen.
    ''' </summary>
    Private Sub uxOrderTypesDropDown_SelectedIndexChanged(sender As Object, e As Telerik.WinControls.UI.Data.PositionChangedEventArgs) Handles uxOrderTypesDropDown.SelectedIndexChanged

    End Sub


    Private Sub uxExport_Click(sender As Object, e As EventArgs) Handles uxExport.Click

    End Sub

End Class
