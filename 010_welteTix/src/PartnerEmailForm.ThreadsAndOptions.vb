' Runs the form's background loads and its option rules. Each BackgroundWorker DoWork handler
' either reads buyer and seller emails through a data-access object or POSTs JSON built from args,
' partner and creds to a web API endpoint. It hands the result to its RunWorkerCompleted handler,
' which binds the result to controls on the UI thread. The three document workers all fill the
' same grid, sorted newest first by CreateDateTime. For one partner, checkbox handlers keep an
' estoppel request exclusive of the lien-code and open-permit searches. Closing is refused while
' any worker is busy, order types are loaded into a dropdown, and two data-contract response
' classes are declared.
Imports Telerik.WinControls
Imports Telerik.WinControls.UI
Imports Telerik.WinControls.Data
Imports Telerik.WinControls.Enumerations
Imports System.IO
Imports System.Xml.XPath
Imports System.ComponentModel
Imports System.Net
Imports System.Net.Mail
Imports System.Runtime.Serialization
Imports System.Runtime.Serialization.Json
Imports System.Web.Script.Serialization

Partial Public Class PartnerEmailForm
    Inherits Telerik.WinControls.UI.RadForm


    ''' <summary>
    ''' Runs on a worker thread. It loads records for the trimmed args(1) through BsInfoDAL and
    ''' appends each record's non-empty addresses, each followed by ", ", to bEmail when the flag is
    ''' "B" or to sEmail when it is "S". Records with any other flag are ignored. Addresses are
    ''' taken in order and stop at the first empty one, so EMAIL3 is skipped when EMAIL2 is empty.
    ''' Text is appended to whatever the two fields already hold.
    ''' </summary>
    Private Sub _bsThread_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles _bsThread.DoWork
        Dim results As List(Of ccLink.BSINFO)
        Dim bsDAL As New BsInfoDAL(args(2), dbEngine)

        results = bsDAL.GetRecord(args(1).Trim)

        For Each bs As ccLink.BSINFO In results
            Select Case bs.BSFLAG
                Case "B"
                    ' Continue For jumps straight to the next record, giving the same
                    ' stop-at-first-empty result as the nested Ifs in the "S" branch.
                    If bs.BSEMAIL1 = String.Empty Then Continue For
                    bEmail &= bs.BSEMAIL1 & ", "
                    If bs.BSEMAIL2 = String.Empty Then Continue For
                    bEmail &= bs.BSEMAIL2 & ", "
                    If bs.BSEMAIL3 = String.Empty Then Continue For
                    bEmail &= bs.BSEMAIL3 & ", "
                Case "S"
                    If bs.BSEMAIL1 <> String.Empty Then
                        sEmail &= bs.BSEMAIL1 + ", "
                        If bs.BSEMAIL2 <> String.Empty Then
                            sEmail &= bs.BSEMAIL2 + ", "
                            If bs.BSEMAIL3 <> String.Empty Then
                                sEmail &= bs.BSEMAIL3 + ", "
                            End If
                        End If
                    End If
            End Select
        Next

        bEmail = bEmail.Trim
        Dim idx As Integer
        idx = bEmail.LastIndexOf(",")
        If idx <> -1 Then bEmail = bEmail.Remove(idx, 1).Insert(idx, String.Empty)
        sEmail = sEmail.Trim
        idx = sEmail.LastIndexOf(",")
        If idx <> -1 Then sEmail = sEmail.Remove(idx, 1).Insert(idx, String.Empty)

    End Sub

    ''' <summary>
    ''' Runs on the UI thread after DoWork has finished, so the text boxes are set only once both
    ''' strings are complete.
    ''' </summary>
    Private Sub _bsThread_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles _bsThread.RunWorkerCompleted

        uxBuyerEmail.Text = bEmail
        uxSellerEmail.Text = sEmail

    End Sub

    ''' <summary>
    ''' Loads title search documents on a worker thread by POSTing a JSON request built from
    ''' args(0), the trimmed args(1), partner and the user name, and returns the deserialized list
    ''' through e.Result. On any exception a message box is shown and the empty list created first
    ''' is returned instead.
    ''' </summary>
    Private Sub _titleSearchDocsThread_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles _titleSearchDocsThread.DoWork
        Dim tsDocuments As New List(Of ccLink.TitleSearch)

        Try
            Dim httpReq = WebRequest.Create(APIFunctions.MakeRequestPath("User/TitleSearch/GetTitleSearchDocumentsByPartner"))
            httpReq.Method = "POST"
            ' Timeout is in milliseconds, so 60000 gives the call 60 seconds.
            httpReq.Timeout = 60000
            httpReq.ContentType = "application/json"
            Dim tsdRequest As New TitleSearchGetDocumentsRequest
            With tsdRequest
                .ClientNo = args(0)
                .FileNo = args(1).Trim
                .TitleSearchPartner = partner
                ' One specific partner value is replaced by a different literal before sending;
                ' every other partner value goes out unchanged.
                If partner = "WestcorTitleSearch" Then
                    .TitleSearchPartner = "Westcor"
                End If
                .EmailID = creds.userName
            End With
            Dim javaScript As New JavaScriptSerializer
            ' Raises the serializer's length limit to the maximum so large document lists do not
            ' fail to deserialize. The same instance serializes the request and parses the
            ' response.
            javaScript.MaxJsonLength = Integer.MaxValue
            Dim jsonReq As String = javaScript.Serialize(tsdRequest)
            Dim buffer As Byte() = System.Text.Encoding.UTF8.GetBytes(jsonReq)
            ' ContentLength must be the UTF-8 byte count rather than the string length, and it
            ' must be set before the request stream is opened.
            httpReq.ContentLength = buffer.Length
            Using reqStream As Stream = httpReq.GetRequestStream
                reqStream.Write(buffer, 0, buffer.Length)
            End Using
            ' GetResponse sends the request and blocks until a reply arrives or the timeout
            ' passes. The whole body is then read and parsed as a JSON array.
            Using sr As New StreamReader(httpReq.GetResponse.GetResponseStream())
                Dim jsonResp As String = sr.ReadToEnd
                tsDocuments = javaScript.Deserialize(Of List(Of ccLink.TitleSearch))(jsonResp)
            End Using

        Catch ex As Exception
            MessageBox.Show("Could Not load Title Search Documents" & vbCrLf & ex.Message)
        End Try
        e.Result = tsDocuments

    End Sub

    ''' <summary>
    ''' Binds the title search list on the UI thread. BeginUpdate and EndUpdate wrap the changes so
    ''' the grid redraws once. The sort is set before DataSource so rows appear newest first by
    ''' CreateDateTime.
    ''' </summary>
    Private Sub _titleSearchDocsThread_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles _titleSearchDocsThread.RunWorkerCompleted
        uxLienSearchDocumentsGridView.TableElement.BeginUpdate()
        uxLienSearchDocumentsGridView.SortDescriptors.Clear()
        uxLienSearchDocumentsGridView.SortDescriptors.Add(New SortDescriptor("CreateDateTime", System.ComponentModel.ListSortDirection.Descending))
        uxLienSearchDocumentsGridView.EnableSorting = True
        uxLienSearchDocumentsGridView.HideSelection = True
        uxLienSearchDocumentsGridView.DataSource = e.Result
        ' e.Result is typed Object, so Count is resolved at run time. Making the first child row
        ' current selects the top row after sorting, which is the newest document. An empty list
        ' leaves no current row.
        If e.Result IsNot Nothing Then
            If e.Result.Count > 0 Then
                uxLienSearchDocumentsGridView.ChildRows(0).IsCurrent = True
            End If
        End If
        uxLienSearchDocumentsGridView.TableElement.EndUpdate()
        ' ResizeGridColumns runs after EndUpdate so it sees the newly bound rows.
        ResizeGridColumns(uxLienSearchDocumentsGridView)
    End Sub

    ''' <summary>
    ''' Loads either lien search or title curative documents. The endpoint and the element type of
    ''' the result are both chosen by whether section equals "TitleCurative". The request body is a
    ''' LienSearchGetDocumentsRequest in both cases.
    ''' </summary>
    Private Sub _lienSearchDocuments_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles _lienSearchDocuments.DoWork

        Dim lsDocuments As New List(Of ccLink.tblLienSearch)
        Dim tcDocuments As New List(Of tblTitleCurative)
        Dim httpReq As WebRequest = Nothing

        Try
            If section <> "TitleCurative" Then
                httpReq = WebRequest.Create(APIFunctions.MakeRequestPath("User/LienSearch/GetLienSearchDocumentsByPartner"))
            Else
                httpReq = WebRequest.Create(APIFunctions.MakeRequestPath("User/TitleCurative/GetTitleCurativeDocumentsByPartner"))
            End If

            httpReq.Method = "POST"
            httpReq.Timeout = 60000
            httpReq.ContentType = "application/json"
            Dim ldRequest As New LienSearchGetDocumentsRequest
            ' The client number comes from args(0) and the file number from the trimmed args(1),
            ' the same as in the other document loads.
            ldRequest.ClientNo = args(0)
            ldRequest.FileNo = args(1).Trim
            ldRequest.LienSearchPartner = partner
            ldRequest.EmailID = creds.userName
            Dim javaScript As New JavaScriptSerializer
            javaScript.MaxJsonLength = Integer.MaxValue
            Dim jsonReq As String = javaScript.Serialize(ldRequest)
            Dim buffer As Byte() = System.Text.Encoding.UTF8.GetBytes(jsonReq)
            httpReq.ContentLength = buffer.Length
            Using reqStream As Stream = httpReq.GetRequestStream
                reqStream.Write(buffer, 0, buffer.Length)
            End Using

            Using sr As New StreamReader(httpReq.GetResponse.GetResponseStream())
                Dim jsonResp As String = sr.ReadToEnd
                ' section is tested again here and below so the deserialized type and e.Result
                ' match the endpoint chosen above. Changing one of the three tests without the
                ' others would bind a list of the wrong type.
                If section <> "TitleCurative" Then
                    lsDocuments = javaScript.Deserialize(Of List(Of ccLink.tblLienSearch))(jsonResp)
                Else
                    tcDocuments = javaScript.Deserialize(Of List(Of tblTitleCurative))(jsonResp)
                End If
            End Using

        Catch ex As Exception
            MessageBox.Show("Could Not load Documents" & vbCrLf & ex.Message)
        End Try
        ' After a failure, the empty list of the type matching the section is returned, so the
        ' grid is cleared rather than left unbound.
        If section <> "TitleCurative" Then
            e.Result = lsDocuments
        Else
            e.Result = tcDocuments
        End If
    End Sub

    ''' <summary>
    ''' Uses the same binding steps as the title search handler, except that HideSelection is left
    ''' as it is.
    ''' </summary>
    Private Sub _lienSearchDocuments_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles _lienSearchDocuments.RunWorkerCompleted
        uxLienSearchDocumentsGridView.TableElement.BeginUpdate()
        uxLienSearchDocumentsGridView.SortDescriptors.Clear()
        uxLienSearchDocumentsGridView.SortDescriptors.Add(New SortDescriptor("CreateDateTime", System.ComponentModel.ListSortDirection.Descending))
        uxLienSearchDocumentsGridView.EnableSorting = True
        uxLienSearchDocumentsGridView.DataSource = e.Result
        If e.Result IsNot Nothing Then
            If e.Result.Count > 0 Then
                uxLienSearchDocumentsGridView.ChildRows(0).IsCurrent = True
            End If
        End If
        uxLienSearchDocumentsGridView.TableElement.EndUpdate()
        ResizeGridColumns(uxLienSearchDocumentsGridView)
    End Sub

    ''' <summary>
    ''' Survey documents have their own endpoint and request type, but they are deserialized into
    ''' the lien search row type and shown in the same grid. On failure the empty list is returned.
    ''' </summary>
    Private Sub _surveyDocuments_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles _surveyDocuments.DoWork
        Dim lsDocuments As New List(Of ccLink.tblLienSearch)

        Try
            Dim httpReq = WebRequest.Create(APIFunctions.MakeRequestPath("User/Survey/GetSurveyDocumentsByPartner"))
            httpReq.Method = "POST"
            httpReq.Timeout = 60000
            httpReq.ContentType = "application/json"
            Dim ldRequest As New SurveyGetDocumentsRequest
            ldRequest.ClientNo = args(0)
            ldRequest.FileNo = args(1).Trim
            ldRequest.SurveyPartner = partner
            ldRequest.EmailID = creds.userName
            Dim javaScript As New JavaScriptSerializer
            javaScript.MaxJsonLength = Integer.MaxValue
            Dim jsonReq As String = javaScript.Serialize(ldRequest)
            Dim buffer As Byte() = System.Text.Encoding.UTF8.GetBytes(jsonReq)
            httpReq.ContentLength = buffer.Length
            Using reqStream As Stream = httpReq.GetRequestStream
                reqStream.Write(buffer, 0, buffer.Length)
            End Using
            Using sr As New StreamReader(httpReq.GetResponse.GetResponseStream())
                Dim jsonResp As String = sr.ReadToEnd
                lsDocuments = javaScript.Deserialize(Of List(Of ccLink.tblLienSearch))(jsonResp)
            End Using

        Catch ex As Exception
            MessageBox.Show("Could Not load Survey Documents" & vbCrLf & ex.Message)
        End Try
        e.Result = lsDocuments
    End Sub

    ''' <summary>
    ''' Binds like the other document handlers. It also stops and hides rwbRefresh when it is
    ''' visible, so that indicator stays up until the survey list has been bound.
    ''' </summary>
    Private Sub _surveyDocuments_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles _surveyDocuments.RunWorkerCompleted
        uxLienSearchDocumentsGridView.TableElement.BeginUpdate()
        uxLienSearchDocumentsGridView.SortDescriptors.Clear()
        uxLienSearchDocumentsGridView.SortDescriptors.Add(New SortDescriptor("CreateDateTime", System.ComponentModel.ListSortDirection.Descending))
        uxLienSearchDocumentsGridView.EnableSorting = True
        uxLienSearchDocumentsGridView.DataSource = e.Result
        If e.Result IsNot Nothing Then
            If e.Result.Count > 0 Then
                uxLienSearchDocumentsGridView.ChildRows(0).IsCurrent = True
            End If
        End If
        uxLienSearchDocumentsGridView.TableElement.EndUpdate()
        ResizeGridColumns(uxLienSearchDocumentsGridView)
        If rwbRefresh.Visible Then
            rwbRefresh.StopWaiting()
            rwbRefresh.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Applies only to one partner; for any other partner the handler does nothing. Checking the
    ''' lien code search clears and disables the estoppel request. Unchecking it re-enables the
    ''' estoppel request only when the open permit search is also unchecked.
    ''' </summary>
    Private Sub UxLienCodeSearchCheckBox_ToggleStateChanged(sender As Object, args As StateChangedEventArgs) Handles uxLienCodeSearchCheckBox.ToggleStateChanged
        If partner = "Exacta Lien Search" Then
            If uxLienCodeSearchCheckBox.Checked Then
                uxOpenPermitSearchCheckBox.Enabled = True
                ' Turning the estoppel box off raises its own ToggleStateChanged if it was on, and
                ' that handler's else branch re-enables both search boxes. The next line then
                ' disables the estoppel box, so it ends off and disabled.
                uxAssociationEstoppelRequest.ToggleState = ToggleState.Off
                uxAssociationEstoppelRequest.Enabled = False
            Else
                If uxLienCodeSearchCheckBox.Checked = False AndAlso uxOpenPermitSearchCheckBox.Checked = False Then
                    uxAssociationEstoppelRequest.Enabled = True
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Mirrors the lien code handler, with the roles of the two search boxes swapped.
    ''' </summary>
    Private Sub uxOpenPermitSearchCheckBox_ToggleStateChanged(sender As Object, args As StateChangedEventArgs) Handles uxOpenPermitSearchCheckBox.ToggleStateChanged
        If partner = "Exacta Lien Search" Then
            If uxOpenPermitSearchCheckBox.Checked Then
                uxLienCodeSearchCheckBox.Enabled = True
                uxAssociationEstoppelRequest.ToggleState = ToggleState.Off
                uxAssociationEstoppelRequest.Enabled = False
            Else
                If uxOpenPermitSearchCheckBox.Checked = False AndAlso uxLienCodeSearchCheckBox.Checked = False Then
                    uxAssociationEstoppelRequest.Enabled = True
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Checking the estoppel request clears and disables both search boxes. Clearing each box
    ''' raises that box's handler, and once both are unchecked the estoppel box is enabled again,
    ''' which it already is. Unchecking the estoppel request re-enables both search boxes.
    ''' </summary>
    Private Sub uxAssociationEstoppelRequest_ToggleStateChanged(sender As Object, args As StateChangedEventArgs) Handles uxAssociationEstoppelRequest.ToggleStateChanged
        If partner = "Exacta Lien Search" Then
            If uxAssociationEstoppelRequest.Checked Then
                uxLienCodeSearchCheckBox.ToggleState = ToggleState.Off
                uxLienCodeSearchCheckBox.Enabled = False
                uxOpenPermitSearchCheckBox.ToggleState = ToggleState.Off
                uxOpenPermitSearchCheckBox.Enabled = False
            Else
                uxLienCodeSearchCheckBox.Enabled = True
                uxOpenPermitSearchCheckBox.Enabled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Clears the shown partner login, lets the user change collaboration credentials, then
    ''' authenticates again. credsCollab is overwritten by the authentication result. The login name
    ''' is shown only when that result is Connected; a Nothing result or any other status leaves the
    ''' label empty.
    ''' </summary>
    Private Sub btnCredentials_Click(sender As Object, e As EventArgs) Handles btnCredentials.Click
        uxPartnerLogin.Text = String.Empty
        credsCollab = ChangeCollaborationCredentials(clientId, creds, credsCollab, partner)
        credsCollab = AuthenticateCollaborationCredentials(clientId, creds, partner)
        If credsCollab IsNot Nothing Then
            If credsCollab.Result = Models.Credentials.AgentConnectionsResult.Connected Then
                uxPartnerLogin.Text = credsCollab.Credential.CollabUserName
            End If
        End If
    End Sub

    Private Sub uxSurveyTypeLakeRidgeDropDown_SelectedIndexChanged(sender As Object, e As Telerik.WinControls.UI.Data.PositionChangedEventArgs) _
                Handles uxSurveyTypeLakeRidgeDropDown.SelectedIndexChanged
    End Sub

    ''' <summary>
    ''' Gives each list item the dropdown's own font each time the item is formatted, so the list
    ''' text matches the edit box.
    ''' </summary>
    Private Sub uxSurveyTypeLakeRidgeDropDown_VisualListItemFormatting(sender As Object, args As VisualItemFormattingEventArgs) _
            Handles uxSurveyTypeLakeRidgeDropDown.VisualListItemFormatting

        args.VisualItem.Font = uxSurveyTypeLakeRidgeDropDown.Font

    End Sub

    ''' <summary>
    ''' Closing is refused, not deferred: the user must close the form again once no worker is busy.
    ''' </summary>
    Private Sub PartnerEmailForm_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If isThreadRunning() Then
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' Returns True when any of the seven BackgroundWorker fields reports IsBusy.
    ''' </summary>
    Private Function isThreadRunning() As Boolean
        Dim result As Boolean = False
        If _propertyThread.IsBusy OrElse _parcelThread.IsBusy OrElse _bsThread.IsBusy OrElse _titleSearchDocsThread.IsBusy OrElse
                _lienSearchDocuments.IsBusy OrElse _surveyDocuments.IsBusy OrElse _savedDocumentsThread.IsBusy Then
            result = True
        End If
        Return result
    End Function

    ''' <summary>
    ''' Runs synchronously on the calling thread and POSTs the partner name and user email to the
    ''' order type endpoint. errorDesc starts as "**SUCCESS**" and becomes "**Error**" when the
    ''' service returns success = False or any exception occurs, so callers can check it afterwards.
    ''' </summary>
    Private Sub GetXchangeOrderTypes()
        Dim request As WebRequest = Nothing
        errorDesc = "**SUCCESS**"
        Try
            request = WebRequest.Create(APIFunctions.MakeRequestPath("TitlePlant/TitlePlantOrderType"))
            request.Method = "POST"
            request.Timeout = 60000
            request.ContentType = "application/json"
            Dim xchangeOrderTypesrequest As New XchangeOrderTypesRequest
            xchangeOrderTypesrequest.partnerName = partner
            xchangeOrderTypesrequest.emailID = creds.userName
            Dim javaScript As New JavaScriptSerializer
            javaScript.MaxJsonLength = Integer.MaxValue
            Dim jsonReq As String = javaScript.Serialize(xchangeOrderTypesrequest)
            Dim buffer As Byte() = System.Text.Encoding.UTF8.GetBytes(jsonReq)
            request.ContentLength = buffer.Length
            Using reqStream As Stream = request.GetRequestStream
                reqStream.Write(buffer, 0, buffer.Length)
            End Using
            Dim xchangeOrderTypesResponse As New XchangeOrderTypesResponse
            Using sr As New StreamReader(request.GetResponse.GetResponseStream())
                Dim jsonResp As String = sr.ReadToEnd
                xchangeOrderTypesResponse = javaScript.Deserialize(Of XchangeOrderTypesResponse)(jsonResp)
            End Using

            ' A reply that parses but reports failure shows the service's ErrorMessage, and the
            ' dropdown is left unchanged.
            If xchangeOrderTypesResponse.success = False Then
                errorDesc = "**Error**"
                MessageBox.Show("Could Not load Order Types" & vbCrLf & xchangeOrderTypesResponse.ErrorMessage)
            Else
                ' DisplayMember and ValueMember are set before DataSource so each order type binds
                ' showing its Value and returning its Key from the start.
                uxOrderTypesDropDown.DisplayMember = "Value"
                uxOrderTypesDropDown.ValueMember = "Key"
                uxOrderTypesDropDown.DataSource = xchangeOrderTypesResponse.orderTypes
            End If
        Catch ex As Exception
            MessageBox.Show("Could Not load Order Types" & vbCrLf & ex.Message())
            errorDesc = "**Error**"
        End Try
    End Sub

    ''' <summary>
    ''' Data-contract shape for a token reply: an error flag, the error text and the token. Each
    ''' property carries DataMember so a data-contract serializer includes it. The class is nested
    ''' and Private, so only code inside PartnerEmailForm can use it.
    ''' </summary>
    <DataContractAttribute()> Private Class MELandSurveyTokenResponse
        Private _HasErrors As Boolean
        <DataMemberAttribute()> Property HasErrors() As Boolean
            Get
                Return _HasErrors
            End Get
            Set(ByVal value As Boolean)
                _HasErrors = value
            End Set
        End Property

        Private _ErrorDescription As String
        <DataMemberAttribute()> Property ErrorDescription() As String
            Get
                Return _ErrorDescription
            End Get
            Set(ByVal value As String)
                _ErrorDescription = value
            End Set
        End Property

        Private _Token As String
        <DataMemberAttribute()> Property Token() As String
            Get
                Return _Token
            End Get
            Set(ByVal value As String)
                _Token = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Uses the same data-contract pattern for an order reply: an error flag and description, the
    ''' survey order ID, and a FullResponseStr string.
    ''' </summary>
    <DataContractAttribute()> Private Class MELandSurveyResponse
        Private _HasErrors As Boolean
        <DataMemberAttribute()> Property HasErrors() As Boolean
            Get
                Return _HasErrors
            End Get
            Set(ByVal value As Boolean)
                _HasErrors = value
            End Set
        End Property

        Private _SurveyOrderID As String
        <DataMemberAttribute()> Property SurveyOrderID() As String
            Get
                Return _SurveyOrderID
            End Get
            Set(ByVal value As String)
                _SurveyOrderID = value
            End Set
        End Property

        Private _ErrorDescription As String
        <DataMemberAttribute()> Property ErrorDescription() As String
            Get
                Return _ErrorDescription
            End Get
            Set(ByVal value As String)
                _ErrorDescription = value
            End Set
        End Property

        Private _FullResponseStr As String
        <DataMemberAttribute()> Property FullResponseStr() As String
            Get
                Return _FullResponseStr
            End Get
            Set(ByVal value As String)
                _FullResponseStr = value
            End Set
        End Property
    End Class
End Class
