' A Telerik WinForms dialog for one title-search order with the JALROVIO partner. On load it posts
' the client and file numbers to a web service for the file's title-search documents and keeps the
' parent order row. It then asks for that order's updates. The parent order id and the
' refresh-mode flag are stored in fields by GetTitleSearchDocuments and read later by
' GetTitleSearchUpdates and RefreshOrderStatus, so documents must load before either of those
' runs. Buttons refresh the status, push loan info, import an XML file or open child dialogs, and
' each child dialog gets the same args, credentials and database engine.
Imports System.Linq
Imports System.Net
Imports System.Web
Imports System.Web.Script.Serialization
Imports System.IO
Imports System.Xml
Imports Newtonsoft.Json
Imports Telerik.WinControls
Imports Telerik.WinControls.UI
Imports welteTix.ccLink
Imports welteTix.Models.Credentials

Public Class JalsaLorTitleSearchUpdates

    ''' <summary>
    ''' Indexes used here: args(0) is sent as the client number, args(1) is the file number and is
    ''' trimmed at every use, and args(2) goes to the DAL constructors. Load reads args(1) outside
    ''' its Try, so an array with fewer than two entries throws straight out of Load.
    ''' </summary>
    Public args As String()
    ''' <summary>
    ''' Starts as "**SUCCESS**" and is set to "**ERROR**" by RefreshOrderStatus and UpdateTitleOrder
    ''' when they fail. Nothing in this class sets it back.
    ''' </summary>
    Public errorDesc As String = "**SUCCESS**"
    Public logo As Image = Nothing
    Public partner As String = String.Empty
    Public creds As LinkCredentials = Nothing
    Public credsCollab As StoredCredentialResponse = Nothing
    Public ccMasterId As Long = 0
    Public clientId As Integer = 0
    Public docsInCloud As Boolean = False
    ''' <summary>
    ''' Set by GetTitleSearchDocuments to the parent row's id, or reset to 0 when that method fails.
    ''' If the list has no parent row, it keeps its earlier value. GetTitleSearchUpdates sends it as
    ''' a string.
    ''' </summary>
    Private _parentOrderId As Long = 0
    Public dbEngine As DbRoutines = Nothing
    ''' <summary>
    ''' Defaults to True and is overwritten from the service on each GetTitleSearchDocuments call.
    ''' If that call fails before reaching the flag request, the earlier value stays in force for
    ''' RefreshOrderStatus.
    ''' </summary>
    Private refreshFromAgentNet As Boolean = True

    ''' <summary>
    ''' Posts the client number, trimmed file number, fixed partner code and user email. The grid
    ''' then shows at most one row: the first order whose OrderID equals its ParentOrderID.
    ''' </summary>
    Private Sub GetTitleSearchDocuments()
        Try
            Dim request As WebRequest = WebRequest.Create(APIFunctions.MakeRequestPath("User/TitleSearch/GetTitleSearchDocumentsByPartner"))
            request.Method = "POST"
            request.Timeout = 60000
            request.ContentType = "application/json"

            'Fill and serialize your request
            Dim titleSearchRequest As New TitleSearchGetDocumentsRequest()
            titleSearchRequest.ClientNo = args(0)
            titleSearchRequest.FileNo = args(1).Trim
            titleSearchRequest.TitleSearchPartner = "JALROVIO"
            titleSearchRequest.EmailID = creds.userName

            Dim js As New JavaScriptSerializer
            ' Raising the limit to Integer.MaxValue keeps JavaScriptSerializer from rejecting
            ' large payloads at its default maximum length.
            js.MaxJsonLength = Integer.MaxValue
            Dim jsonString As String = js.Serialize(titleSearchRequest)

            'Write JSON data into a request stream
            Dim byteArray() As Byte = System.Text.Encoding.UTF8.GetBytes(jsonString)
            ' The length is the UTF-8 byte count, not the string length, so multibyte characters
            ' still give a correct Content-Length.
            request.ContentLength = byteArray.Length
            Using dataStream As Stream = request.GetRequestStream()
                dataStream.Write(byteArray, 0, byteArray.Length)
            End Using

            'Determine and read the response
            Dim partnerList As List(Of tblTitleSearch)
            Dim responseContent As String
            ' GetResponse throws a WebException on an error HTTP status, so that case goes to the
            ' Catch below.
            Using reader As New StreamReader(request.GetResponse().GetResponseStream())
                responseContent = reader.ReadToEnd()
                partnerList = js.Deserialize(Of List(Of tblTitleSearch))(responseContent)
            End Using

            Dim filteredList As New List(Of tblTitleSearch)
            Dim orderStatus As String = String.Empty
            ' Example: the rows (OrderID 7, Parent 5), (5, 5) and (9, 5) keep only (5, 5), which
            ' sets _parentOrderId to 5 and the status from that row. A response that deserializes
            ' to Nothing makes For Each throw, and the Catch then clears the grid.
            For Each order As tblTitleSearch In partnerList
                If order.OrderID = order.ParentOrderID Then
                    orderStatus = order.OrderStatus
                    filteredList.Add(order)
                    _parentOrderId = CLng(order.ParentOrderID)
                    Exit For
                End If
            Next

            ' The service flag decides the refresh button. When it is True the button is always
            ' shown. When it is False the button is shown only for a "processed" or "complete"
            ' status, compared without regard to case.
            Me.refreshFromAgentNet = JsonConvert.DeserializeObject(Of Boolean)(APIFunctions.CallBrariZaAPI(WebMethods.GETMethod, "JALROVIO/Refresh/RefreshFromAgentNet", ""))

            If Me.refreshFromAgentNet Then
                Me.uxRefreshButton.Visible = True
            Else
                ' orderStatus is still empty when no parent row was found, so the button is hidden
                ' in that case.
                If orderStatus.ToLower = "processed" OrElse orderStatus.ToLower = "complete" Then
                    Me.uxRefreshButton.Visible = True
                    Dim partnerResponse() As tblTitlePartnerResponse = Nothing
                    Using client As New TelteNexClient
                        partnerResponse = client.GetTitlePartnerResponseByCCMasterID(Me.ccMasterId, Me.clientId)
                    End Using
                    ' The caption counts the partner responses already stored. With three stored
                    ' responses it reads "Refresh (3)".
                    Me.uxRefreshButton.Text = "Refresh (" & partnerResponse.Count.ToString & ")"
                Else
                    Me.uxRefreshButton.Visible = False
                End If
            End If

            uxTitleSearchDocumentsGridView.AutoGenerateColumns = False
            uxTitleSearchDocumentsGridView.DataSource = filteredList
            Dim myCondition As New Telerik.WinControls.UI.ExpressionFormattingObject("MyCondition", "Documentname = string.empty", False)
            myCondition.Enabled = False
            myCondition.CellBackColor = Color.SkyBlue
            uxTitleSearchDocumentsGridView.Columns("View").ConditionalFormattingObjectList.Add(myCondition)

        Catch ex As Exception
            ' On failure the grid is cleared, the parent order id goes back to 0, and the error is
            ' shown.
            uxTitleSearchDocumentsGridView.DataSource = Nothing
            _parentOrderId = 0
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Sets the title, hides the docs-in-cloud items, and shows the partner-login items only when
    ''' collaboration credentials were supplied. It then loads documents before updates, because
    ''' updates need the parent id. Exceptions here are swallowed.
    ''' </summary>
    Private Sub JalsaLorTitleSearchUpdates_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Me.Text = "Services Gateway - Title Search (" & Me.partner & ") - " & args(1).Trim

        ' Forces a repaint so the new title shows before the blocking network calls start under
        ' the wait cursor.
        Me.Refresh()

        Using New WaitCursor

            ' Errors here leave the form open with whatever loaded so far. GetTitleSearchDocuments
            ' reports its own failures in a message box.
            Try
                Me.PictureBox1.Image = Me.logo
                ' Whether this button shows also decides below whether the partner-login label and
                ' value are collapsed or filled.
                Me.btnCredentials.Visible = Not Me.credsCollab Is Nothing
                Me.ToolTip1.SetToolTip(Me.btnCredentials, "View/Update Credentials")
                Me.uxUser.Text = Me.creds.userName
                Me.uxUserLabel.Text = "Closers' Link User:"
                Me.uxDocsInCloud.Text = docsInCloud.ToString
                uxDocsInCloudLabel.Visibility = ElementVisibility.Collapsed
                CommandBarSeparator1.Visibility = ElementVisibility.Collapsed
                uxDocsInCloud.Visibility = ElementVisibility.Collapsed
                If Not Me.btnCredentials.Visible Then
                    uxPartnerLoginSep.Visibility = ElementVisibility.Collapsed
                    uxPartnerLoginLabel.Visibility = ElementVisibility.Collapsed
                    uxPartnerLogin.Visibility = ElementVisibility.Collapsed
                Else
                    Me.uxPartnerLogin.Text = Me.credsCollab.Credential.CollabUserName
                End If
                Me.GetTitleSearchDocuments()
                Me.GetTitleSearchUpdates()
                HelperFunctions.ResizeGridColumns(Me.uxTitleSearchDocumentsGridView)
            Catch ex As Exception

            End Try
        End Using

    End Sub

    ''' <summary>
    ''' Refreshes the status first, then reloads documents, which re-reads the refresh flag and
    ''' parent id, and then reloads updates so that both grids reflect the refresh.
    ''' </summary>
    Private Sub uxRefreshButton_Click(sender As Object, e As EventArgs) Handles uxRefreshButton.Click
        Using New WaitCursor

            Try
                Me.RefreshOrderStatus()
                Me.GetTitleSearchDocuments()
                Me.GetTitleSearchUpdates()
            Catch ex As Exception

            End Try

        End Using
    End Sub

    Private Sub uxUpdateLoanInfo_Click(sender As Object, e As EventArgs) Handles uxUpdateLoanInfo.Click
        Using New WaitCursor

            Try
                Me.UpdateTitleOrder()
            Catch ex As Exception

            End Try

        End Using
    End Sub

    ''' <summary>
    ''' In remote mode it first asks the service to refresh the file from the partner and goes on
    ''' only if that succeeds. Otherwise it uses the partner responses already stored. In both
    ''' branches, if there is at least one response, the first one's OrderId stamps the received
    ''' date, and the commitment number may be copied. The difference dialog opens even when the
    ''' response array is empty.
    ''' </summary>
    Private Sub RefreshOrderStatus()
        Try
            If (Me.refreshFromAgentNet) Then
                Dim jalrovio As New JALROVIORefreshSearchRequest()
                jalrovio.fileNo = args(1).Trim
                jalrovio.emailID = creds.userName
                jalrovio.clientNo = args(0)
                ' The request carries the trimmed file number, user email and client number. A
                ' failed response shows the service's ErrorMessage and sets errorDesc, and no
                ' dialog opens.
                Dim resp As Response = JsonConvert.DeserializeObject(Of Response)(APIFunctions.CallBrariZaAPI(WebMethods.POSTMethod, "TelteNexApi/JALROVIORefreshStatus", JsonConvert.SerializeObject(jalrovio)))
                If resp.success Then
                    Dim partnerResponse() As tblTitlePartnerResponse = Nothing
                    Using client As New TelteNexClient
                        partnerResponse = client.GetTitlePartnerResponseByCCMasterID(Me.ccMasterId, Me.clientId)
                    End Using
                    If partnerResponse.Count > 0 Then
                        Dim dal As New CritItemsDAL(args(2), dbEngine)
                        ' The received date is the current time converted with CStr, so its text
                        ' format follows the machine's current culture.
                        dal.UpdateRecordReceivedDate(partnerResponse(0).OrderId, CStr(Now), args(1).Trim)

                        ' Both helper calls make their own GET requests. On failure they show a
                        ' message and return False or an empty string, so the commitment update is
                        ' skipped rather than aborting the refresh.
                        If Me.DoesClientWantToUpdateJalsaLorCommitmentNumber Then
                            Dim orderNumber As String = Me.GetOrderNumberFromOrderId(CLng(partnerResponse(0).OrderId))
                            If orderNumber <> String.Empty Then
                                Dim tidal As New TiCommitsDAL(args(2), dbEngine)
                                Dim record As TICOMMIT = tidal.GetRecord(args(1).Trim)
                                ' When the file has no TICOMMIT record, nothing is written, even
                                ' if an order number was found.
                                If Not record Is Nothing Then
                                    record.COMMITNO = orderNumber
                                    tidal.UpdateRecord(record, args(1).Trim)
                                End If
                            End If
                        End If

                    End If
                    ' The dialog receives the possibly empty response array from the
                    ' partner-response lookup, along with args and dbEngine.
                    Using showDiff As New JalsaLorDifference
                        showDiff.args = args
                        showDiff.responses = partnerResponse
                        showDiff.dbEngine = dbEngine
                        showDiff.ShowDialog()
                    End Using
                Else
                    errorDesc = "**ERROR**"
                    MessageBox.Show("Error Refreshing order " & vbCrLf & resp.ErrorMessage)
                End If
            Else
                Dim partnerResponse() As tblTitlePartnerResponse = Nothing
                Using client As New TelteNexClient
                    partnerResponse = client.GetTitlePartnerResponseByCCMasterID(Me.ccMasterId, Me.clientId)
                End Using
                If partnerResponse.Count > 0 Then
                    Dim dal As New CritItemsDAL(args(2), dbEngine)
                    dal.UpdateRecordReceivedDate(partnerResponse(0).OrderId, CStr(Now), args(1).Trim)

                    If Me.DoesClientWantToUpdateJalsaLorCommitmentNumber Then
                        Dim orderNumber As String = Me.GetOrderNumberFromOrderId(CLng(partnerResponse(0).OrderId))
                        If orderNumber <> String.Empty Then
                            Dim tidal As New TiCommitsDAL(args(2), dbEngine)
                            Dim record As TICOMMIT = tidal.GetRecord(args(1).Trim)
                            If Not record Is Nothing Then
                                record.COMMITNO = orderNumber
                                tidal.UpdateRecord(record, args(1).Trim)
                            End If
                        End If
                    End If

                End If
                Using showDiff As New JalsaLorDifference
                    showDiff.args = args
                    showDiff.responses = partnerResponse
                    showDiff.dbEngine = dbEngine
                    showDiff.ShowDialog()
                End Using
            End If
        Catch ex As Exception
            MessageBox.Show("Error Refreshing order" & vbCrLf & ex.Message)
            errorDesc = "**ERROR**"
        End Try
    End Sub

    ''' <summary>
    ''' Sends the same file, email and client fields as a refresh, to the loan-info update endpoint.
    ''' The message is built from a failure header, then each status description, then any error
    ''' message. If nothing was added, "Loan Info Updated" is shown instead.
    ''' </summary>
    Private Sub UpdateTitleOrder()
        Dim request As WebRequest = Nothing
        Try
            request = WebRequest.Create(APIFunctions.MakeRequestPath("TelteNexApi/JALROVIOUpdateLoanInfo"))
            request.Method = "POST"
            request.Timeout = 60000
            request.ContentType = "application/json"

            'Fill and serialize your request
            Dim updateRequest As New JALROVIORefreshSearchRequest()
            updateRequest.fileNo = args(1).Trim
            updateRequest.emailID = creds.userName
            updateRequest.clientNo = args(0)
            Dim js As New JavaScriptSerializer
            js.MaxJsonLength = Integer.MaxValue
            Dim jsonString As String = js.Serialize(updateRequest)

            'Write JSON data into a request stream
            Dim byteArray() As Byte = System.Text.Encoding.UTF8.GetBytes(jsonString)
            request.ContentLength = byteArray.Length
            Using dataStream As Stream = request.GetRequestStream()
                dataStream.Write(byteArray, 0, byteArray.Length)
            End Using

            'Determine and read the response
            Dim response As New JALROVIORequestSearchResponse
            Using reader As New StreamReader(request.GetResponse().GetResponseStream())
                Dim responseContent As String = reader.ReadToEnd()
                response = js.Deserialize(Of JALROVIORequestSearchResponse)(responseContent)
            End Using

            Dim msg As String = String.Empty
            ' Example: success with one status "Amount changed" shows only that line. Success with
            ' no statuses and no error shows the confirmation text.
            If Not response.success Then
                errorDesc = "**ERROR**"
                msg = "Could not update title search" & vbCrLf
            End If

            If Not response.status Is Nothing Then
                For Each item As STATUS In response.status
                    msg &= item.StatusDescription & vbCrLf
                Next
            End If

            If Not response.ErrorMessage Is Nothing Then
                msg &= response.ErrorMessage & vbCrLf
            End If

            If msg <> String.Empty Then
                MessageBox.Show(msg)
            Else
                MessageBox.Show("Loan Info Updated")
            End If


        Catch ex As Exception
            MessageBox.Show("Could not update title search" & vbCrLf & ex.Message)
            errorDesc = "**ERROR**"
        End Try
    End Sub

    ''' <summary>
    ''' For command cells whose button carries an image, hides the button's fill and border so that
    ''' only the image draws.
    ''' </summary>
    Private Sub uxTitleSearchDocumentsGridView_CellFormatting(sender As Object, e As CellFormattingEventArgs) Handles uxTitleSearchDocumentsGridView.CellFormatting
        Dim columnName As String = e.CellElement.ColumnInfo.Name
        Select Case columnName
            Case "View"
                If e.Row.Cells("Documentname").Value = String.Empty Then
                End If
            Case Else

        End Select

        ' This is an exact type comparison, so subclasses of GridCommandCellElement do not match.
        If e.CellElement.GetType Is GetType(Telerik.WinControls.UI.GridCommandCellElement) Then
            Dim btn As Telerik.WinControls.UI.GridCommandCellElement = DirectCast(e.CellElement, Telerik.WinControls.UI.GridCommandCellElement)
            If Not btn Is Nothing Then
                ' Assumes the cell's first child is the RadButtonElement. DirectCast throws if it
                ' is some other element.
                Dim rbe As Telerik.WinControls.UI.RadButtonElement = DirectCast(e.CellElement.Children(0), Telerik.WinControls.UI.RadButtonElement)
                If Not rbe.Image Is Nothing Then
                    btn.CommandButton.ButtonFillElement.Visibility = ElementVisibility.Collapsed
                    btn.CommandButton.BorderElement.Visibility = ElementVisibility.Collapsed
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' View opens the documents dialog for the row's parent order. Update opens the update dialog
    ''' with both ids and then reloads the updates grid so that changes made there appear.
    ''' </summary>
    Private Sub uxTitleSearchDocumentsGridView_CommandCellClick(sender As Object, e As GridViewCellEventArgs) Handles uxTitleSearchDocumentsGridView.CommandCellClick
        Dim columnName As String = e.Column.Name
        Select Case columnName
            Case "View"

                Using td As New JalsaLorDocuments
                    td.args = args
                    td.partnerName = "JALROVIO"
                    td.creds = creds
                    td.credsCollab = Me.credsCollab
                    ' The grid is bound to the filtered list, whose single row has equal OrderId
                    ' and ParentOrderId, so this is the same id held in _parentOrderId.
                    td.orderId = CStr(e.Row.Cells("ParentOrderId").Value)
                    td.clientId = clientId
                    td.ccMasterId = ccMasterId
                    td.dbEngine = dbEngine
                    td.ShowDialog()
                End Using

            Case "Update"
                Using uf As New JalsaLorUpdate
                    uf.args = args
                    uf.dbEngine = dbEngine
                    uf.creds = creds
                    uf.docsInCloud = docsInCloud
                    uf.orderId = CStr(e.Row.Cells("OrderId").Value)
                    uf.parentOrderId = CStr(e.Row.Cells("ParentOrderId").Value)
                    uf.ClientID = clientId
                    uf.ccMasterID = ccMasterId
                    uf.dbEngine = dbEngine
                    uf.ShowDialog()
                End Using
                Using New WaitCursor
                    Me.GetTitleSearchUpdates()
                End Using
            Case Else

        End Select
    End Sub

    ''' <summary>
    ''' Sends _parentOrderId, which is 0 if documents never found a parent row, together with the
    ''' client number and email. On success the titleSearches list is bound to the updates grid.
    ''' </summary>
    Private Sub GetTitleSearchUpdates()
        Try
            Dim request As WebRequest = WebRequest.Create(APIFunctions.MakeRequestPath("TelteNexApi/JALROVIOGetOrderUpdates"))
            request.Method = "POST"
            request.Timeout = 60000
            request.ContentType = "application/json"

            'Fill and serialize your request
            Dim getUpdatesRequest As New JALROVIOGetOrderUpdatesRequest()
            getUpdatesRequest.ParentOrderId = CStr(Me._parentOrderId)
            getUpdatesRequest.ClientNo = Me.args(0)
            getUpdatesRequest.emailID = Me.creds.userName

            Dim js As New JavaScriptSerializer
            js.MaxJsonLength = Integer.MaxValue
            Dim jsonString As String = js.Serialize(getUpdatesRequest)

            'Write JSON data into a request stream
            Dim byteArray() As Byte = System.Text.Encoding.UTF8.GetBytes(jsonString)
            request.ContentLength = byteArray.Length
            Using dataStream As Stream = request.GetRequestStream()
                dataStream.Write(byteArray, 0, byteArray.Length)
            End Using

            'Determine and read the response
            Dim responseContent As String
            Dim responsePayload As JALROVIOGetOrderUpdatesResponse = New JALROVIOGetOrderUpdatesResponse()
            Using reader As New StreamReader(request.GetResponse().GetResponseStream())
                responseContent = reader.ReadToEnd()
                responsePayload = js.Deserialize(Of JALROVIOGetOrderUpdatesResponse)(responseContent)
            End Using

            If responsePayload.success Then
                uxTitleSearchUpdates.AutoGenerateColumns = False
                uxTitleSearchUpdates.DataSource = responsePayload.titleSearches
            Else
                ' On a reported failure the grid keeps whatever it was bound to before, and only
                ' the service's message is shown.
                MessageBox.Show(responsePayload.ErrorMessage)
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub uxNotesDoc_Click(sender As Object, e As EventArgs) Handles uxNotesDoc.Click
        Using nd As New RennoMexNotesDocuments
            nd.args = args
            nd.creds = creds
            nd.ccMasterId = ccMasterId
            nd.clientId = clientId
            nd.docsInCloud = docsInCloud
            nd.ShowDialog()
        End Using
    End Sub

    ''' <summary>
    ''' Reads the client's setting with a GET on its client id and converts the body with CBool, so
    ''' a body of "true" gives True. Any failure, including a body CBool cannot parse, shows a
    ''' message and returns False.
    ''' </summary>
    Private Function DoesClientWantToUpdateJalsaLorCommitmentNumber() As Boolean
        Dim ret As Boolean = False
        Try
            Dim request As WebRequest = WebRequest.Create(APIFunctions.MakeRequestPath("user/doesClientWantToUpdateJalsaLorCommitmentNumber?clientId=" & Me.clientId.ToString))
            request.Method = "GET"
            request.Timeout = 60000
            request.ContentType = "application/json"

            'Determine and read the response
            Using reader As New StreamReader(request.GetResponse().GetResponseStream())
                ret = CBool(reader.ReadToEnd())
            End Using

        Catch ex As Exception
            MessageBox.Show(ex.Message & vbCrLf & "at DoesClientWantToUpdateJalsaLorCommitmentNumber")
        End Try
        Return ret
    End Function

    ''' <summary>
    ''' Looks up the order number for an order id and client. The body is a JSON string, which is
    ''' deserialized to plain text. Any failure shows a message and returns an empty string, which
    ''' the callers treat as "no order number".
    ''' </summary>
    Private Function GetOrderNumberFromOrderId(ByVal orderId As Long) As String
        Dim orderNumber As String = String.Empty
        Try
            Dim request As WebRequest = WebRequest.Create(APIFunctions.MakeRequestPath("file/TitleSearch/GetTitleOrderNumberByOrderID?orderID=" & orderId.ToString & "&clientId=" & Me.clientId.ToString))
            request.Method = "GET"
            request.Timeout = 60000
            request.ContentType = "application/json"

            Dim js As New JavaScriptSerializer
            js.MaxJsonLength = Integer.MaxValue

            'Determine and read the response
            Using reader As New StreamReader(request.GetResponse().GetResponseStream())
                Dim responseContent As String = reader.ReadToEnd()
                orderNumber = CStr(js.Deserialize(responseContent, GetType(String)))
            End Using

        Catch ex As Exception
            MessageBox.Show(ex.Message & vbCrLf & "at GetOrderNumberFromOrderId")
        End Try
        Return orderNumber
    End Function

    Private Sub btnCredentials_Click(sender As Object, e As EventArgs) Handles btnCredentials.Click


        ' The helper's return value replaces the stored collaboration credentials, and the login
        ' label is refreshed from that new object.
        Me.credsCollab = HelperFunctions.ChangeCollaborationCredentials(Me.clientId, Me.creds, Me.credsCollab, Me.partner)
        Me.uxPartnerLogin.Text = Me.credsCollab.Credential.CollabUserName

    End Sub

    ''' <summary>
    ''' Lets the user pick one XML file and passes its markup to the same difference dialog used by
    ''' a refresh, with responses set to Nothing. A load failure shows a message and returns before
    ''' the dialog opens.
    ''' </summary>
    Private Sub uxClassicImport_Click(sender As Object, e As EventArgs) Handles uxClassicImport.Click
        Using openFile As OpenFileDialog = New OpenFileDialog()
            openFile.AddExtension = True
            openFile.CheckFileExists = True
            openFile.CheckPathExists = True
            openFile.Title = "Select Import File"
            openFile.Filter = "xml files (*.xml)|*.xml"
            openFile.FilterIndex = 0
            openFile.Multiselect = False

            If openFile.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                Dim theXml As New XmlDocument
                ' With no resolver, external references such as a DTD or external entities in the
                ' file are not fetched while loading.
                theXml.XmlResolver = Nothing
                Try
                    theXml.Load(openFile.FileName)
                Catch ex As Exception
                    MessageBox.Show("Could not read import file" & vbCrLf & ex.Message)
                    Return
                End Try
                Using showDiff As New JalsaLorDifference
                    showDiff.args = args
                    showDiff.theXml = theXml.InnerXml
                    showDiff.responses = Nothing
                    showDiff.dbEngine = dbEngine
                    showDiff.ShowDialog()
                End Using
            End If

        End Using
    End Sub

    Private Sub uxVideos_Click(sender As Object, e As EventArgs) Handles uxVideos.Click
        Process.Start("http://webinar.tutorials.example/tutorial.html")
    End Sub

End Class
