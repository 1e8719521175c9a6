' Handles the command buttons of the title-search documents grid. The clicked column picks the
' action, and the form's Partner value picks the dialog or web API call that carries it out.
' Refresh paths read partner responses through TelteNexClient, keep those whose Partner matches,
' stamp a received date through CritItemsDAL and open a differences dialog. WestCorRefresh also
' asks the API to re-fetch the order when no responses exist yet, then starts the background
' documents worker. Every dialog is filled from the same form-level state (Args, Creds,
' CredsCollab, ClientId, CcMasterId, DbEngine). The remaining handlers draw file-type icons in the
' attach grid, size the order-types dropdown and swap collaboration credentials.
Imports Telerik.WinControls
Imports Telerik.WinControls.UI
Imports System.IO
Imports dalreZa

Partial Public Class TitleSearchForm
    Inherits Telerik.WinControls.UI.RadForm

    ''' <summary>
    ''' Dispatches on the clicked command column's name, and within most commands on Partner. A
    ''' column name not listed falls through and does nothing. Where a dialog needs the order, the
    ''' value comes from the row's "OrderId" cell or from the row's bound object.
    ''' </summary>
    Private Sub uxTitleSearchDocumentsGridView_CommandCellClick(sender As Object, e As GridViewCellEventArgs) Handles uxTitleSearchDocumentsGridView.CommandCellClick
        ' Runs before any branch, so the NotesDocs column is re-fitted on every command click,
        ' whichever command was pressed.
        uxTitleSearchDocumentsGridView.Columns("NotesDocs").BestFit()

        Dim clickedCell As String = e.Column.Name
        Select Case clickedCell
            Case "View"
                ' Evaluated once here and handed to the documents dialog, so the dialog does not
                ' have to work out the client kind itself.
                Dim isXChange As Boolean = Me.isXchangeClient()

                Using docsForm As New JalsaLorDocuments
                    docsForm.args = Args
                    docsForm.credsCollab = CredsCollab
                    docsForm.partnerName = Partner
                    docsForm.isXChangeClient = isXChange
                    docsForm.creds = Creds
                    docsForm.orderId = e.Row.Cells("OrderId").Value
                    docsForm.clientId = ClientId
                    docsForm.ccMasterId = CcMasterId
                    docsForm.dbEngine = DbEngine

                    ' Modal; the Using block disposes the dialog only after the user closes it.
                    docsForm.ShowDialog()
                End Using

            ' Each partner branch below handles its own response check. Whatever the branch did,
            ' the block after the inner Select always reloads refreshResponses and repaints the
            ' grid.
            Case "Refresh"
                Select Case Partner
                    Case "TheFund"
                        Dim dictResponses As ccLink.tblTitlePartnerResponse() = Nothing
                        Using dv As New ccLink.TelteNexClient
                            ' Fetches the responses of every partner for this master/client pair;
                            ' the next step narrows them down.
                            dictResponses = dv.GetTitlePartnerResponseByCCMasterID(CcMasterId, ClientId)
                        End Using

                        ' Keeps only the responses for the current Partner. The received date
                        ' below is stamped only against the first match's OrderId.
                        dictResponses = (From i In dictResponses Where i.Partner = Partner).ToArray
                        If Not dictResponses Is Nothing AndAlso dictResponses.Count > 0 Then
                            ' The data layer is built from Args(2) and DbEngine. The record is
                            ' stamped with the current time against the trimmed Args(1), which
                            ' other branches pass on as the file number.
                            Dim fDAL As New CritItemsDAL(Args(2), DbEngine)
                            fDAL.UpdateRecordReceivedDate(dictResponses(0).OrderId, Now, Args(1).Trim)

                            ' The differences dialog gets the whole filtered array, not just the
                            ' first response.
                            Using dForm As New FundDifferences
                                dForm.args = Args
                                dForm.responses = dictResponses
                                dForm.dbEngine = DbEngine
                                dForm.ShowDialog()
                            End Using
                        End If

                    Case "WestcorTitleSearch"
                        ' This partner's refresh is delegated to WestCorRefresh with the clicked
                        ' row's order id, because it may first have to ask the API to re-fetch the
                        ' order.
                        WestCorRefresh(e.Row.Cells("OrderId").Value)

                    Case "RedVisionTitleSearch"
                        Dim dictResponses As ccLink.tblTitlePartnerResponse() = Nothing
                        Using dv As New ccLink.TelteNexClient
                            dictResponses = dv.GetTitlePartnerResponseByCCMasterID(CcMasterId, ClientId)
                        End Using

                        ' Same filter-and-stamp sequence as the branches above; only the
                        ' differences dialog differs.
                        dictResponses = (From i In dictResponses Where i.Partner = Partner).ToArray
                        If Not dictResponses Is Nothing AndAlso dictResponses.Count > 0 Then
                            Dim fDAL As New CritItemsDAL(Args(2), DbEngine)
                            fDAL.UpdateRecordReceivedDate(dictResponses(0).OrderId, Now, Args(1).Trim)

                            Using dForm As New RedVisionDifferences With {.args = Args, .responses = dictResponses, .dbEngine = DbEngine}
                                dForm.ShowDialog()
                            End Using
                        End If

                    ' Two partner values share one path and the OldRepublicDifferences dialog.
                    ' That dialog also gets credentials, the cloud-documents setting and the row's
                    ' order id.
                    Case "OldRepublicTitleSearch", "IndependenceTitleSearch"
                        Dim dictResponses As ccLink.tblTitlePartnerResponse() = Nothing
                        Using dv As New ccLink.TelteNexClient
                            dictResponses = dv.GetTitlePartnerResponseByCCMasterID(CcMasterId, ClientId)
                        End Using

                        dictResponses = (From i In dictResponses Where i.Partner = Partner).ToArray
                        If Not dictResponses Is Nothing AndAlso dictResponses.Count > 0 Then
                            Dim fDAL As New CritItemsDAL(Args(2), DbEngine)
                            fDAL.UpdateRecordReceivedDate(dictResponses(0).OrderId, Now, Args(1).Trim)

                            Using dForm As New OldRepublicDifferences
                                dForm.args = Args
                                dForm.responses = dictResponses
                                dForm.dbEngine = DbEngine
                                dForm.creds = Creds
                                dForm.credsCollab = CredsCollab
                                dForm.ccMasterId = CcMasterId
                                dForm.clientId = ClientId
                                dForm.docsInCloud = DocsInCloud
                                dForm.orderId = e.Row.Cells("OrderId").Value
                                dForm.partner = Partner
                                dForm.ShowDialog()
                            End Using
                        Else
                            ' Among the refresh branches, only this one tells the user when
                            ' nothing matched; the others return silently.
                            MessageBox.Show("No additional information has been received.")
                        End If

                    Case "TitleWrite"
                        Dim dictResponses As ccLink.tblTitlePartnerResponse() = Nothing
                        Using dv As New ccLink.TelteNexClient
                            dictResponses = dv.GetTitlePartnerResponseByCCMasterID(CcMasterId, ClientId)
                        End Using

                        dictResponses = (From i In dictResponses Where i.Partner = Partner).ToArray
                        If Not dictResponses Is Nothing AndAlso dictResponses.Count > 0 Then
                            Dim fDAL As New CritItemsDAL(Args(2), DbEngine)
                            fDAL.UpdateRecordReceivedDate(dictResponses(0).OrderId, Now, Args(1).Trim)

                            ' RefreshTitleWrite receives only the first matching response; any
                            ' later matches are not passed on.
                            RefreshTitleWrite(dictResponses(0))
                        End If
                End Select

                Using dv As New ccLink.TelteNexClient
                    ' Stores the unfiltered response list in the form-level refreshResponses. The
                    ' grid's table element is then told its state changed so it redraws.
                    refreshResponses = dv.GetTitlePartnerResponseByCCMasterID(CcMasterId, ClientId)
                    uxTitleSearchDocumentsGridView.TableElement.Update(GridUINotifyAction.StateChanged)
                End Using

            ' Three notes paths: a shared dialog for two partner values, a separate dialog for
            ' WestcorTitleSearch, and a fallback for every other partner that works from the bound
            ' request record.
            Case "NotesDocs"
                If Partner = "OldRepublicTitleSearch" OrElse Partner = "IndependenceTitleSearch" Then
                    Using notesForm As New OldRepublicAddNotesDocs
                        notesForm.orderId = e.Row.Cells("OrderId").Value
                        notesForm.creds = Creds
                        notesForm.credsCollab = CredsCollab
                        notesForm.args = Args
                        notesForm.ccMasterId = CcMasterId
                        notesForm.clientId = ClientId
                        notesForm.docsInCloud = DocsInCloud
                        notesForm.partner = Partner
                        notesForm.ShowDialog()
                    End Using
                ElseIf Partner = "WestcorTitleSearch" Then
                    Using notesForm As New RennoMexNotesDocuments
                        ' This dialog takes the order id as orderNumber and also needs the form's
                        ' _closingDate.
                        notesForm.orderNumber = e.Row.Cells("OrderId").Value
                        notesForm.creds = Creds
                        notesForm.args = Args
                        notesForm._closingDate = _closingDate
                        notesForm.ccMasterId = CcMasterId
                        notesForm.clientId = ClientId
                        notesForm.partner = Partner
                        notesForm.docsInCloud = DocsInCloud
                        notesForm.StartPosition = FormStartPosition.CenterParent
                        notesForm.ShowDialog()
                    End Using
                Else
                    ' The fallback reads the row's bound tblTitlePlantReq and passes its
                    ' TitlePlantRequestID. AddNotes = True opens the updates dialog for adding
                    ' notes; the trimmed Args(1) is passed as fileNo.
                    Dim req As tblTitlePlantReq = e.Row.DataBoundItem
                    Using updatesForm As New OrderExpressUpdates
                        updatesForm.AddNotes = True
                        updatesForm.TitlePlantRequestID = req.TitlePlantRequestID
                        updatesForm.creds = Creds
                        updatesForm.ccMasterId = CcMasterId
                        updatesForm.clientId = ClientId
                        updatesForm.docsInCloud = DocsInCloud
                        updatesForm.fileNo = Args(1).Trim
                        updatesForm.partner = Partner
                        updatesForm.args = Args
                        updatesForm.ShowDialog()
                    End Using
                End If

            Case "NotesHistory"
                ' History exists only for these three partner values; for any other partner the
                ' click does nothing.
                If Partner = "OldRepublicTitleSearch" OrElse Partner = "IndependenceTitleSearch" OrElse Partner = "WestcorTitleSearch" Then
                    Using historyForm As New NotesHistory
                        historyForm.orderId = e.Row.Cells("OrderId").Value
                        historyForm.creds = Creds
                        historyForm.credsCollab = CredsCollab
                        historyForm.args = Args
                        historyForm.partnerName = Partner
                        historyForm.ccMasterId = CcMasterId
                        historyForm.clientId = ClientId
                        historyForm.ShowDialog()
                    End Using
                End If

            ' Both cancel paths first ask for a reason with RejectForm in cancel-order mode. A
            ' cancel flag of False means the user confirmed; otherwise nothing is sent and the
            ' status is left alone.
            Case "Cancel"
                Select Case Partner
                    Case "WestcorTitleSearch"
                        Using reasonForm As New RejectForm
                            reasonForm.isCancelOrder = True
                            reasonForm.ShowDialog()

                            If reasonForm.cancel = False Then
                                Dim comment As String = reasonForm.reason.Trim
                                ' The reason is trimmed first, so an all-space entry also becomes
                                ' "N/A", and the request never carries an empty comment.
                                If comment = String.Empty Then
                                    comment = "N/A"
                                End If

                                ' For this partner the row is bound to ccLink.TitleSearch; its
                                ' OrderID goes into the cancellation request.
                                Dim o As ccLink.TitleSearch = e.Row.DataBoundItem

                                If Not o Is Nothing Then
                                    Using New WaitCursor
                                        Try
                                            ' Sends the cancellation as a JSON POST. The timeout
                                            ' of 60000 ms allows the call up to 60 seconds before
                                            ' it throws into the catch below.
                                            Dim t As Net.WebRequest = Net.WebRequest.Create(APIFunctions.MakeRequestPath("TitleSearch/WCSendPlantAction"))
                                            t.Method = "POST"
                                            t.Timeout = 60000
                                            t.ContentType = "application/json"

                                            Dim wcRequest As New WCPlantActionRequest
                                            wcRequest.orderID = o.OrderID
                                            wcRequest.eventID = 33
                                            wcRequest.comments = comment
                                            ' The form's _closingDate and the current time are
                                            ' sent with the action; the reason text from above
                                            ' goes in as comments.
                                            wcRequest.closingDate = _closingDate
                                            wcRequest.updateRequestDate = Now
                                            wcRequest.emailID = Creds.userName
                                            wcRequest.plantAction = "Cancellation"

                                            ' MaxJsonLength is raised to Int32.MaxValue so the
                                            ' serializer's default length limit does not reject
                                            ' large payloads. The same serializer also reads the
                                            ' reply.
                                            Dim serializer As New System.Web.Script.Serialization.JavaScriptSerializer With {.MaxJsonLength = Int32.MaxValue}
                                            Dim requestStr As String = serializer.Serialize(wcRequest)
                                            Dim bytes As Byte() = System.Text.Encoding.UTF8.GetBytes(requestStr)
                                            ' ContentLength must be the UTF-8 byte count, not the
                                            ' string length, and must be set before
                                            ' GetRequestStream. For example, "é" is one character
                                            ' but two bytes.
                                            t.ContentLength = bytes.Length

                                            Using dataStream As IO.Stream = t.GetRequestStream()
                                                dataStream.Write(bytes, 0, bytes.Length)
                                            End Using

                                            Dim resp As New PlantActionResp
                                            Using sr As New IO.StreamReader(t.GetResponse().GetResponseStream)
                                                Dim contents As String = sr.ReadToEnd

                                                resp = serializer.Deserialize(Of PlantActionResp)(contents)
                                            End Using

                                            ' An unsuccessful reply shows the error text and
                                            ' leaves the Sub, so the row's status below is not
                                            ' changed. An exception leaves in the same way from
                                            ' the catch.
                                            If resp.success = False Then
                                                MessageBox.Show("An error occurred canceling the order." & vbCrLf & vbCrLf & resp.errormessage)
                                                Exit Sub
                                            End If

                                        Catch ex As Exception
                                            MessageBox.Show(ex.Message)
                                            Exit Sub
                                        End Try
                                    End Using
                                End If

                                ' Mark the status as canceled
                                o.OrderStatus = "Canceled"
                            End If
                        End Using
                    ' In this branch the response body only goes to the console and execution
                    ' continues to the status change below; an exception shows a message and
                    ' leaves before it.
                    Case Else
                        Using reasonForm As New RejectForm
                            reasonForm.isCancelOrder = True
                            reasonForm.ShowDialog()

                            If reasonForm.cancel = False Then
                                Dim comment As String = reasonForm.reason.Trim
                                If comment = String.Empty Then
                                    comment = "N/A"
                                End If

                                ' Every other partner binds rows to tblTitlePlantReq, and the
                                ' cancellation goes to a different endpoint.
                                Dim o As tblTitlePlantReq = e.Row.DataBoundItem

                                If Not o Is Nothing Then
                                    Using New WaitCursor
                                        Try

                                            ' All parameters travel in the query string of a GET.
                                            ' The reason and user name are escaped, so "wrong
                                            ' file" becomes "wrong%20file", and a Nothing user
                                            ' name is sent as an empty value.
                                            Dim t As Net.WebRequest = Net.WebRequest.Create(APIFunctions.MakeRequestPath("client/orderexpress/updateOrderExpressCancelWithReason?orderNumber=" & o.OrderID & "&clientId=" & ClientId & "&orderStatus=Canceled&cancelReason=" & Uri.EscapeDataString(comment) & "&actedByUser=" & Uri.EscapeDataString(If(Creds.userName, "")) & "&isCanceledByTitlePlant=false"))
                                            t.Method = "GET"
                                            t.Timeout = 60000
                                            t.ContentType = "application/json"
                                            Using sr As New IO.StreamReader(t.GetResponse().GetResponseStream)
                                                Dim contents As String = sr.ReadToEnd
                                                ' The reply is not parsed, so an error the server
                                                ' reports in its body does not stop the status
                                                ' change below.
                                                Console.WriteLine(contents)
                                            End Using
                                        Catch ex As Exception
                                            MessageBox.Show(ex.Message)
                                            Exit Sub
                                        End Try
                                    End Using
                                End If

                                ' Mark the status as canceled
                                o.OrderStatus = "Canceled"
                            End If
                        End Using
                End Select

            Case "Bringdown"
                ' Two partner values open the BringDown dialog. TheFund posts a bringdown request
                ' directly. Any other partner gets no action.
                If Partner = "WestcorTitleSearch" OrElse Partner = "OldRepublicTitleSearch" Then
                    Using bringDownForm As New BringDown

                        bringDownForm.OrderID = e.Row.Cells("OrderId").Value
                        bringDownForm.creds = Creds
                        bringDownForm.args = Args
                        bringDownForm.partner = Partner
                        bringDownForm.ccMasterId = CcMasterId
                        bringDownForm.clientId = ClientId
                        bringDownForm.dbEngine = DbEngine

                        bringDownForm.ShowDialog()

                    End Using
                ElseIf Partner = "TheFund" Then
                    Using New WaitCursor
                        Try
                            ' A JSON POST with a 60-second timeout. It changes no local state; the
                            ' user only sees the outcome in a message.
                            Dim request As Net.WebRequest = Net.WebRequest.Create(APIFunctions.MakeRequestPath("Title/TheFund/TheFundOrderBringdown"))
                            request.Method = "POST"
                            request.Timeout = 60000
                            request.ContentType = "application/json"

                            Dim bringDownRequest As New TheFundSubmitProductUpdateRequest
                            bringDownRequest.emailID = Creds.userName
                            ' Args(0) is sent as the client number and the trimmed Args(1) as the
                            ' file number. The order id comes from the clicked row.
                            bringDownRequest.clientNo = Args(0)
                            bringDownRequest.fileNo = Args(1).Trim
                            bringDownRequest.TheFundOrderID = e.Row.Cells("OrderId").Value

                            Dim serializer As New System.Web.Script.Serialization.JavaScriptSerializer With {.MaxJsonLength = Int32.MaxValue}
                            Dim requestStr As String = serializer.Serialize(bringDownRequest)
                            Dim bytes As Byte() = System.Text.Encoding.UTF8.GetBytes(requestStr)
                            request.ContentLength = bytes.Length

                            Using dataStream As IO.Stream = request.GetRequestStream()
                                dataStream.Write(bytes, 0, bytes.Length)
                            End Using

                            Using reader As New StreamReader(request.GetResponse().GetResponseStream())
                                Dim result = reader.ReadToEnd()

                                Dim resp As Response = serializer.Deserialize(Of Response)(result)
                                ' The reply's success flag picks between a confirmation and the
                                ' partner's error text. Transport or parse failures land in the
                                ' catch instead.
                                If resp.success = True Then
                                    MessageBox.Show("Bringdown successfully requested.")
                                Else
                                    MessageBox.Show("Response from TheFund for Bringdown request: " & resp.ErrorMessage)
                                End If
                            End Using
                        Catch ex As Exception
                            MessageBox.Show(ex.Message)
                        End Try
                    End Using
                End If
            ' Shows the request and response exchange for the row's order. The request type is set
            ' to TitlePlant or Title depending on isXchangeClient.
            Case "RequestResponse"
                Using requestResponseforms As New frmViewReqResponse

                    ' The row is read as ccLink.TitleSearch here. Its OrderID is used rather than
                    ' the "OrderId" cell the other commands read.
                    Dim row As ccLink.TitleSearch = e.Row.DataBoundItem

                    With requestResponseforms
                        .ccMasterID = CcMasterId
                        .clientID = ClientId
                        If Me.isXchangeClient Then
                            .rType = RequestType.TitlePlant
                        Else
                            .rType = RequestType.Title
                        End If
                        .args = Args
                        .Partner = Partner
                        .orderId = row.OrderID
                        .ShowDialog()
                    End With
                End Using
        End Select
    End Sub
    ''' <summary>
    ''' Refreshes one order for WestcorTitleSearch. It reads partner responses and, only if there
    ''' are none at all, asks the API to re-fetch the order and reads them again. Matching responses
    ''' are stamped and shown in WestcorDifferences, and the documents worker is started. The
    ''' documents dialog then always opens. ErrorDesc ends as the success marker unless an exception
    ''' reaches the catch.
    ''' </summary>
    Public Sub WestCorRefresh(ByVal orderID As String)

        Dim obj As Net.WebRequest = Nothing
        Dim dictResponses As ccLink.tblTitlePartnerResponse() = Nothing

        ' Set before any work, so a run that ends without an exception leaves the success marker
        ' even when the API reported a failure.
        ErrorDesc = "**SUCCESS**"

        Dim refreshResp As New Resp
        Try

            Using New WaitCursor
                Using dv As New ccLink.TelteNexClient
                    dictResponses = dv.GetTitlePartnerResponseByCCMasterID(CcMasterId, ClientId)
                End Using

                ' we didn't get any responses.  Let's refresh the order.
                If dictResponses.Count = 0 Then
                    ' Reached only when the unfiltered list is empty for every partner. A single
                    ' response from any partner skips the re-fetch.
                    obj = Net.WebRequest.Create(APIFunctions.MakeRequestPath("TitleSearch/WCGetSearchDetails"))

                    obj.Method = "POST"
                    ' 600000 ms gives this call up to ten minutes, ten times the limit of the
                    ' cancel and bringdown calls.
                    obj.Timeout = 600000
                    obj.ContentType = "application/json"

                    Dim dvData As New WCGetFileDetails
                    dvData.orderID = orderID
                    dvData.emailID = Creds.userName
                    dvData.credentials = New WCCreds
                    ' Replaces the WCCreds object created on the line before with the values split
                    ' from the stored APIKey. The next block then overwrites its user name and
                    ' password with the collaboration login.
                    dvData.credentials = welteTix.HelperFunctions.SplitWestorCredentials(CredsCollab.Credential.APIKey)
                    With dvData
                        .credentials.UserName = CredsCollab.Credential.CollabUserName
                        .credentials.Password = CredsCollab.Credential.CollabPassword
                    End With

                    Dim serializer As New Web.Script.Serialization.JavaScriptSerializer With {.MaxJsonLength = Int32.MaxValue}
                    Dim requestStr As String = serializer.Serialize(dvData)
                    Dim bytes As Byte() = System.Text.Encoding.UTF8.GetBytes(requestStr)
                    obj.ContentLength = bytes.Length

                    Using dataStream As IO.Stream = obj.GetRequestStream()
                        dataStream.Write(bytes, 0, bytes.Length)
                    End Using

                    Using reader As New StreamReader(obj.GetResponse().GetResponseStream())
                        Dim result = reader.ReadToEnd()

                        refreshResp = serializer.Deserialize(Of Resp)(result)
                    End Using

                    ' A reported failure is shown but does not stop the method. The responses are
                    ' still re-read and the documents dialog still opens.
                    If refreshResp.success = False Then
                        MsgBox("Error Refereshing the order: " & refreshResp.errormessage, MsgBoxStyle.Critical, Me.Text)
                    End If

                    ' Re-call the pulling of the responses
                    Using dv As New ccLink.TelteNexClient
                        ' Reads again after the re-fetch so anything the API stored is picked up
                        ' by the filter below.
                        dictResponses = dv.GetTitlePartnerResponseByCCMasterID(CcMasterId, ClientId)
                    End Using

                End If


            End Using

            ' Look for differences in the responses if there are any.
            dictResponses = (From i In dictResponses Where i.Partner = "WestCor").ToArray
            ' The filter uses a fixed literal rather than the form's Partner field. When nothing
            ' matches, the stamping, differences dialog and documents worker are all skipped.
            If Not dictResponses Is Nothing AndAlso dictResponses.Count > 0 Then
                Dim fDAL As New CritItemsDAL(Args(2), DbEngine)
                ' Same stamping as the grid's refresh branches: the current time against the first
                ' match's OrderId and the trimmed file number.
                fDAL.UpdateRecordReceivedDate(dictResponses(0).OrderId, Now, Args(1).Trim)

                Using dForm As New WestcorDifferences
                    dForm.args = Args
                    dForm.responses = dictResponses
                    dForm.dbEngine = DbEngine
                    dForm.ShowDialog()
                End Using

                ' Let's get the downloaded documents for the search.
                uxFilesWaitingBar.StartWaiting()
                Me.uxFilesWaitingBar.Visible = True

                ' The background worker loads documents while the dialog below is open. If it is
                ' still busy from an earlier call, RunWorkerAsync throws and the catch below
                ' reports it.
                TitleSearchDocsThread.RunWorkerAsync()
            End If

            ' Now, show the documents which are coming back and make
            ' the client accept/decline each one.
            Using viewDForm As New JalsaLorDocuments
                ' Opens even when no responses were found, with isXChangeClient fixed to False,
                ' and lets the user accept or decline each returned document.
                viewDForm.args = Args
                viewDForm.credsCollab = CredsCollab
                viewDForm.partnerName = Partner
                viewDForm.isXChangeClient = False
                viewDForm.creds = Creds
                viewDForm.orderId = orderID
                viewDForm.clientId = ClientId
                viewDForm.ccMasterId = CcMasterId
                viewDForm.dbEngine = DbEngine

                viewDForm.ShowDialog()
            End Using


        Catch ex As Exception
            ' Any exception, from the service calls, the web request or the dialogs, shows here
            ' and sets ErrorDesc to the error marker.
            MessageBox.Show("Error Refreshing the order: " & vbCrLf & ex.Message)

            ErrorDesc = "**ERROR**"
        End Try
    End Sub
    ''' <summary>
    ''' A widestOrderTypes value of 0 means "not measured yet". The popup width is worked out on the
    ''' first open and the stored result is reused after that.
    ''' </summary>
    Private Sub uxOrderTypesDropDown_PopupOpened(sender As Object, e As EventArgs) Handles uxOrderTypesDropDown.PopupOpened
        ' Set the width of the dropdown based on the width of the largest string of text.
        If widestOrderTypes = 0 Then
            widestOrderTypes = HelperFunctions.ResizeDropDownWindow(uxOrderTypesDropDown)
        End If
    End Sub

    Private Sub uxOrderTypesDropDown_VisualListItemFormatting(sender As Object, args As VisualItemFormattingEventArgs) Handles uxOrderTypesDropDown.VisualListItemFormatting
        ' Each list item is drawn in the dropdown's own font, so the items match the text of the
        ' closed control.
        args.VisualItem.Font = uxOrderTypesDropDown.Font
    End Sub

    ''' <summary>
    ''' Draws a file-type icon before the document name. Icons are cached in ImageList1 under the
    ''' extension, so each extension is looked up only once. For example, "deed.pdf" yields ".pdf",
    ''' which is added on first sight and reused for every later PDF.
    ''' </summary>
    Private Sub uxAttachDocumentsGridView_CellFormatting(sender As Object, e As CellFormattingEventArgs) Handles uxAttachDocumentsGridView.CellFormatting
        If e.Column.Name = "DocName" Then
            Dim ext As String = System.IO.Path.GetExtension(e.CellElement.Text)
            ' Adds the leading dot when the extension lacks one. A name with no extension gives an
            ' empty string, which becomes ".", so those rows share a single cached icon.
            If ext.IndexOf(".") = -1 Then ext = "." & ext

            If Not ImageList1.Images.ContainsKey(ext) Then
                ImageList1.Images.Add(ext, IconClass.GetSmallIconFromExtension(ext).ToBitmap())
            End If

            e.CellElement.Image = ImageList1.Images(ext)
            e.CellElement.ImageAlignment = ContentAlignment.MiddleLeft
            e.CellElement.TextImageRelation = TextImageRelation.ImageBeforeText
        Else
            ' Grid cell elements are reused while scrolling. Any column other than DocName clears
            ' its locally set image, alignment and layout, so it cannot keep an icon drawn for a
            ' document-name cell.
            e.CellElement.ResetValue(LightVisualElement.ImageProperty, ValueResetFlags.Local)
            e.CellElement.ResetValue(LightVisualElement.ImageAlignmentProperty, ValueResetFlags.Local)
            e.CellElement.ResetValue(LightVisualElement.TextImageRelationProperty, ValueResetFlags.Local)
        End If
    End Sub

    Private Sub btnCredentials_Click(sender As Object, e As EventArgs) Handles btnCredentials.Click
        ' The helper returns the credentials to use from now on. The login label and partner
        ' screen are then rebuilt from them so the form shows the new user.
        CredsCollab = HelperFunctions.ChangeCollaborationCredentials(ClientId, Creds, CredsCollab, Partner)

        uxPartnerLogin.Text = CredsCollab.Credential.CollabUserName
        SetupPartnerScreen()
    End Sub
End Class
