' Lets a user order title searches from the SearchConnect partner for one file and follow up on
' past orders. Loading reads two day counts from Options.xml and the file's master, property,
' buyer/seller and zip records. These set the need-by date and the county list, and then three
' background workers start: issuing offices, existing orders with partner responses, and saved
' documents. Choosing an office fills a two-level product tree, and the order button checks the
' input, uploads checked documents, posts the order and reloads the order list. The public fields
' must be set before Load, since Initialize reads them at once.
Imports welteTix.ccLink
Imports Newtonsoft.Json
Imports System.ComponentModel
Imports System.IO
Imports System.Text.RegularExpressions
Imports welteTix.TalveRia

Public Class TalveRiaSearch

    ''' <summary>
    ''' Index 0 is sent as the client number and index 1 is the file number, trimmed in most uses.
    ''' Index 2 is a base path for the data-access classes, Options.xml and the archive documents
    ''' folder.
    ''' </summary>
    Public args As String()
    Public creds As Models.Credentials.LinkCredentials = Nothing
    Public credsCollab As Models.Credentials.StoredCredentialResponse = Nothing
    ''' <summary>
    ''' When True, a checked attachment that already has a document id in its grid row is reused
    ''' instead of being uploaded again.
    ''' </summary>
    Public docsInCloud As Boolean = False
    ''' <summary>
    ''' Together with clientId, this identifies the file in every API call and child dialog. Refresh
    ''' also joins the two as "ccMasterId-clientId".
    ''' </summary>
    Public ccMasterId As Long = 0
    Public clientId As Integer = 0
    Public dbEngine As DbRoutines = Nothing
    ''' <summary>
    ''' Set only when the need-by date comes from the closing date. Otherwise it keeps the DateTime
    ''' default, and it is passed on to the amend dialog.
    ''' </summary>
    Private _closingDate As DateTime = Nothing
    ''' <summary>
    ''' Bound to the attachments grid. Both the saved-documents worker and the file dialog replace
    ''' this list and rebind the grid.
    ''' </summary>
    Private _docs As List(Of AttachDocuments)
    ''' <summary>
    ''' Passed to child dialogs and used to authenticate collaboration credentials again after they
    ''' are removed.
    ''' </summary>
    Private partner As String = "SearchConnect"
    ''' <summary>
    ''' Loads the order list. It is started from Initialize, the order button, its own completion
    ''' handler and the Refresh command.
    ''' </summary>
    Private WithEvents TitleSearchDocsThread As New System.ComponentModel.BackgroundWorker
    Private WithEvents _savedDocumentsThread As New System.ComponentModel.BackgroundWorker
    Private WithEvents _initializeThread As New System.ComponentModel.BackgroundWorker()
    Private WithEvents _updateThread As New System.ComponentModel.BackgroundWorker()
    ''' <summary>
    ''' Partner responses for the whole file, written on the worker thread. Cell formatting filters
    ''' them by OrderId for each row, and Refresh passes all of them on.
    ''' </summary>
    Private responses() As ccLink.tblTitlePartnerResponse = Nothing
    ''' <summary>
    ''' Records a reload request made while the order-list worker is busy. RunWorkerAsync on a busy
    ''' BackgroundWorker throws InvalidOperationException, so the request is deferred.
    ''' </summary>
    Private _reloadTitleSearchDocs As Boolean = False

    ''' <summary>
    ''' The window title shows the trimmed file number taken from args(1).
    ''' </summary>
    Private Sub TalveRiaSearch_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Text = String.Format("Services Gateway - SearchCONNECT - {0}", args(1).Trim)
        Call Initialize()
    End Sub

    ''' <summary>
    ''' Runs on Load and again after collaboration credentials are removed. It checks the required
    ''' records before any background work starts, so a failed check closes the form without
    ''' starting a worker.
    ''' </summary>
    Private Sub Initialize()
        uxUser.Text = Me.creds.userName
        uxDocsInCloud.Text = Me.docsInCloud.ToString
        uxDocsInCloudLabel.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        CommandBarSeparator1.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        uxDocsInCloud.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        uxPartnerLogin.Text = Me.credsCollab.Credential.CollabUserName
        ' These defaults stay in force when an option node is missing, empty or "0".
        Dim CriticalDateDays As Integer = 3
        Dim CriticalDateDaysAfterOrderDate As Integer = 5
        Dim xmlDoc As New System.Xml.XmlDocument
        ' The path is args(2) upper-cased with its last six characters dropped, followed by
        ' \Options.xml. A missing file makes Load raise an exception here.
        xmlDoc.Load(Me.args(2).ToUpper.Substring(0, Me.args(2).Length - 6) & "\Options.xml")
        Dim xmlNode As System.Xml.XmlNode = Nothing
        xmlNode = xmlDoc.DocumentElement.SelectSingleNode("/CompanyOptions/CriticalDateDays")
        If Not xmlNode Is Nothing Then
            If xmlNode.InnerText <> "0" AndAlso xmlNode.InnerText <> String.Empty Then
                ' Implicit VB conversion turns the node text into an Integer, so non-numeric text
                ' raises a conversion exception.
                CriticalDateDays = xmlNode.InnerText
            End If
        End If
        xmlNode = Nothing
        xmlNode = xmlDoc.DocumentElement.SelectSingleNode("/CompanyOptions/CriticalDateDaysAfterOrderDate")
        If Not xmlNode Is Nothing Then
            If xmlNode.InnerText <> "0" AndAlso xmlNode.InnerText <> String.Empty Then
                CriticalDateDaysAfterOrderDate = xmlNode.InnerText
            End If
        End If

        Dim ccMasterDao As New CcMasterDAL(Me.args(2), Me.dbEngine)
        ' The master record is looked up by the trimmed file number. When no record is found, the
        ' need-by date falls back to today plus CriticalDateDaysAfterOrderDate.
        Dim ccMasterRecord As CCMASTER = ccMasterDao.GetRecord(Me.args(1).Trim)
        If Not ccMasterRecord Is Nothing Then
            ' The need-by date is chosen in this order: the order-back date, then the closing date
            ' minus CriticalDateDays, then today plus CriticalDateDaysAfterOrderDate. For example,
            ' a closing date on the 10th with 3 critical days gives the 7th. Only the date
            ' part is kept here, removing the time of day.
            If ccMasterRecord.ORDBACKDAT IsNot Nothing AndAlso ccMasterRecord.ORDBACKDAT <> DateTime.MinValue Then
                uxNeedByDatePicker.Value = ccMasterRecord.ORDBACKDAT.Value.Date
            ElseIf ccMasterRecord.CLOSEDATE IsNot Nothing Then
                ' Kept so the amend dialog receives the same closing date the need-by date was
                ' derived from.
                _closingDate = ccMasterRecord.CLOSEDATE.Value
                uxNeedByDatePicker.Value = ccMasterRecord.CLOSEDATE.Value.AddDays(-CriticalDateDays)
            Else
                uxNeedByDatePicker.Value = Now.AddDays(CriticalDateDaysAfterOrderDate)
            End If
        Else
            uxNeedByDatePicker.Value = Now.AddDays(CriticalDateDaysAfterOrderDate)
        End If

        ' A need-by date in the past is moved up to now. For example, a closing date two days away
        ' minus three critical days gives yesterday, which becomes now.
        If uxNeedByDatePicker.Value < DateTime.Now Then
            uxNeedByDatePicker.Value = DateTime.Now
        End If

        Dim propDao As New PropertyDAL(Me.args(2), Me.dbEngine)
        Dim property1 As [PROPERTY] = propDao.GetRecord(Me.args(1), 1)
        ' A missing county closes the form. Return keeps the rest of Initialize, including the
        ' workers, from running.
        If String.IsNullOrEmpty(property1.PROPCOUNTY) Then
            MsgBox("Property County is missing. Please enter the value before ordering Title Search", MsgBoxStyle.Critical, Me.Text)
            Me.Close()
            Return
        End If
        Dim bsInfoDao As New BsInfoDAL(Me.args(2), Me.dbEngine)
        Dim bsInfoList As List(Of BSINFO) = bsInfoDao.GetRecord(Me.args(1))
        If bsInfoList Is Nothing OrElse bsInfoList.Count = 0 Then
            MsgBox("Buyer or Seller Information is required. Please enter the value before ordering Title Search", MsgBoxStyle.Critical, Me.Text)
            Me.Close()
            Return
        End If

        Dim zipDao As New ZipCodeDAL(Me.args(2), Me.dbEngine)
        ' Zip codes are read for the property's state, and their distinct counties become the
        ' county choices. The property's own county is then put in as the text.
        Dim zipcodes As List(Of ZIPCODE) = zipDao.GetRecord(property1.PROPSTATE)

        uxCounty.DataSource = zipcodes.Select(Function(i) i.COUNTY).Distinct().ToList()
        uxCounty.Text = property1.PROPCOUNTY

        ' The three workers run at the same time. The files waiting bar belongs to the order-list
        ' worker, and the saved-documents load shows no bar.
        uxInitialLoadWaitingbar.Visible = True
        uxInitialLoadWaitingbar.StartWaiting()
        _initializeThread.RunWorkerAsync()
        uxFilesWaitingBar.Visible = True
        uxFilesWaitingBar.StartWaiting()
        TitleSearchDocsThread.RunWorkerAsync()
        _savedDocumentsThread.RunWorkerAsync()
    End Sub

    Private Sub _initializeThread_DoWork(sender As Object, e As DoWorkEventArgs) Handles _initializeThread.DoWork
        ' Runs off the UI thread. The deserialized office list is handed over through e.Result,
        ' and any exception arrives as e.Error in the completion handler.
        e.Result = JsonConvert.DeserializeObject(Of TalveRiaAvailableissuingofficeResponse)(APIFunctions.CallBrariZaAPI(WebMethods.GETMethod, String.Format("Client/TitleSearch/Investors/GetIssuingOfficesList?emailAddress={0}&CCMasterID={1}&ClientID={2}", Uri.EscapeDataString(Me.creds.userName), Me.ccMasterId, Me.clientId), ""))
    End Sub

    Private Sub _initializeThread_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs) Handles _initializeThread.RunWorkerCompleted
        uxInitialLoadWaitingbar.Visible = False
        uxInitialLoadWaitingbar.StopWaiting()
        ' When the worker threw or returned Nothing, no office list is bound.
        If e.Error Is Nothing AndAlso e.Result IsNot Nothing Then
            Dim initializeOutput As TalveRiaAvailableissuingofficeResponse = DirectCast(e.Result, TalveRiaAvailableissuingofficeResponse)
            ' When the service reports failure, its errorDescription is shown and the office list
            ' stays unbound.
            If initializeOutput.success Then
                ' Display and value members are set before DataSource so that the binding uses
                ' them.
                uxOffice.DisplayMember = "displayName"
                uxOffice.ValueMember = "id"
                uxOffice.DataSource = initializeOutput.officeList
            Else
                MsgBox(initializeOutput.errorDescription, MsgBoxStyle.Critical, Me.Text)
            End If
        End If
    End Sub

    Private Sub uxOffice_SelectedIndexChanged(sender As Object, e As Telerik.WinControls.UI.Data.PositionChangedEventArgs) Handles uxOffice.SelectedIndexChanged
        ' Runs on every selection change and calls the products API synchronously on the UI
        ' thread. An empty selected value is skipped.
        If uxOffice.SelectedItem IsNot Nothing AndAlso uxOffice.SelectedValue <> String.Empty Then
            Dim getProductsOutput As InvestorsProductsResponse = JsonConvert.DeserializeObject(Of InvestorsProductsResponse)(APIFunctions.CallBrariZaAPI(
                                                                 WebMethods.GETMethod,
                                                                 String.Format("Client/TitleSearch/Investors/GetListOfProducts?emailAddress={0}&CCMasterID={1}&ClientID={2}&issuingOfficeValue={3}",
                                                                               Uri.EscapeDataString(Me.creds.userName), Me.ccMasterId, Me.clientId, uxOffice.SelectedValue), ""))

            If getProductsOutput.success = False Then
                MsgBox(getProductsOutput.errorDescription, MsgBoxStyle.Critical, Me.Text)
            Else
                ' Tuple equality compares values, so Distinct leaves one pair per product subtype.
                ' Each pair is appended as an extra item whose productId is the subtype id and
                ' whose subtype id is left empty. Through ParentMember and ChildMember, each
                ' product then hangs under its subtype node. For example, products A and B with
                ' subtype "7"/"Deed" add one item with productId "7", and A and B appear beneath
                ' it.
                Dim lInvTitleGetproductsCatList As List(Of Tuple(Of String, String)) = getProductsOutput.lInvTitleGetproductsList.Select(Function(i) New Tuple(Of String, String)(i.productDisplaySubTypeId, i.productDisplaySubTypeName)).Distinct().ToList()
                For Each item As Tuple(Of String, String) In lInvTitleGetproductsCatList
                    Dim ava As New Availableproduct()
                    ava.productId = item.Item1
                    ava.productName = item.Item2
                    getProductsOutput.lInvTitleGetproductsList.Add(ava)
                Next
                uxProducts.DisplayMember = "productName"
                uxProducts.ValueMember = "productId"
                uxProducts.ParentMember = "productDisplaySubTypeId"
                uxProducts.ChildMember = "productId"
                uxProducts.DataSource = getProductsOutput.lInvTitleGetproductsList
                uxProducts.ExpandAll()
            End If
        End If
    End Sub

    Private Sub uxProducts_NodeFormatting(sender As Object, e As Telerik.WinControls.UI.TreeNodeFormattingEventArgs) Handles uxProducts.NodeFormatting
        ' Subtype header nodes at level 0 get no check box, so only product nodes can be checked
        ' and sent as order items.
        If e.Node.Level = 0 Then
            e.Node.CheckType = Telerik.WinControls.UI.CheckType.None
        End If
    End Sub

    ''' <summary>
    ''' Besides the order list, this worker fills the responses field. Because that happens before
    ''' RunWorkerCompleted binds the grid, the Refresh cell formatting already sees the responses.
    ''' Any exception is passed to RunWorkerCompleted, which reports it and leaves the grid as it is.
    ''' </summary>
    Private Sub TitleSearchDocsThread_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles TitleSearchDocsThread.DoWork
        Try
            Dim documentsReq As New TitleSearchGetDocumentsRequest
            documentsReq.ClientNo = args(0)
            documentsReq.FileNo = args(1).Trim
            documentsReq.TitleSearchPartner = "SearchConnect"
            documentsReq.EmailID = creds.userName
            ' The returned list of TitleSearch rows becomes the order grid's data source on
            ' completion.
            e.Result = JsonConvert.DeserializeObject(Of List(Of CcLink.TitleSearch))(APIFunctions.CallBrariZaAPI(WebMethods.POSTMethod, "User/TitleSearch/GetTitleSearchDocumentsByPartner", JsonConvert.SerializeObject(documentsReq)))
            Using cc = New TelteNexClient()
                ' Disposing the client ends the Using block before the completion handler binds
                ' the grid.
                responses = cc.GetTitlePartnerResponseByCCMasterID(ccMasterId, clientId)
            End Using
        Catch ex As Exception
            Console.WriteLine(ex.Message)
            Throw
        End Try
    End Sub

    Private Sub _updateThread_DoWork(sender As Object, e As DoWorkEventArgs) Handles _updateThread.DoWork
        Try
            ' e.Argument supplies the TitleSearchID. The instruction and county text are read from
            ' the controls at the moment the worker runs.
            Dim updateInvestorsOrderReq = New With {.emailAddress = creds.userName, .ClientID = clientId, .CCMasterID = ccMasterId, .comments = uxInstructionsTextBox.Text, .TitleSearchID = e.Argument, .county = uxCounty.Text, .agentFileNumber = args(1), .UpdateType = "Update"}
            e.Result = JsonConvert.DeserializeObject(Of GetInvestorsSearchResponse)(APIFunctions.CallBrariZaAPI(WebMethods.POSTMethod, "Client/TitleSearch/Investors/UpdateInvestorsSearch", JsonConvert.SerializeObject(updateInvestorsOrderReq)))
        Catch ex As Exception
            Console.WriteLine(ex.Message)
        End Try
    End Sub

    Private Sub _updateThread_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs) Handles _updateThread.RunWorkerCompleted
        ' The files waiting bar is shared with the order-list worker, so completing an update also
        ' hides it.
        Dim updateResponse As GetInvestorsSearchResponse = CType(e.Result, GetInvestorsSearchResponse)
        uxFilesWaitingBar.StopWaiting()
        uxFilesWaitingBar.Visible = False
        If updateResponse.success Then
            MsgBox("Order has been updated", MsgBoxStyle.Information, "Update")
        Else
            MsgBox(updateResponse.errorDescription, MsgBoxStyle.Critical, "Update")
        End If
    End Sub

    Private Sub TitleSearchDocsThread_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs) Handles TitleSearchDocsThread.RunWorkerCompleted
        ' The bar is hidden first. A pending reload restarts the worker and discards this result,
        ' so the grid is bound only from the latest load.
        uxFilesWaitingBar.Visible = False
        uxFilesWaitingBar.StopWaiting()
        If _reloadTitleSearchDocs Then
            _reloadTitleSearchDocs = False
            uxFilesWaitingBar.Visible = True
            uxFilesWaitingBar.StartWaiting()
            TitleSearchDocsThread.RunWorkerAsync()
            Return
        End If
        ' A failed load is reported, and the grid keeps whatever data it showed before.
        If e.Error IsNot Nothing Then
            MsgBox(e.Error.Message, MsgBoxStyle.Critical, Me.Text)
            Return
        End If
        ' Column generation is off, so only the designer columns appear, including the Refresh,
        ' Amend, History and XML command columns handled below.
        Me.uxTitleSearchDocumentsGridView.AutoGenerateColumns = False
        Me.uxTitleSearchDocumentsGridView.DataSource = e.Result
        HelperFunctions.ResizeGridColumns(uxTitleSearchDocumentsGridView)
    End Sub

    Private Sub _savedDocumentsThread_DoWork(sender As Object, e As DoWorkEventArgs) Handles _savedDocumentsThread.DoWork
        ' The last argument is passed as Nothing. The list is stored in the shared field for the
        ' completion handler to bind.
        _docs = HelperFunctions.GetSavedDocuments(clientId, ccMasterId, args(2), args(1).Trim, docsInCloud, Nothing)
    End Sub

    Private Sub _savedDocumentsThread_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs) Handles _savedDocumentsThread.RunWorkerCompleted
        ' BeginUpdate and EndUpdate batch the sort change and the rebind into one layout pass.
        ' Setting DataSource to Nothing first makes the grid rebind even when the same list
        ' instance comes back.
        uxAttachDocumentsGridView.TableElement.BeginUpdate()
        uxAttachDocumentsGridView.SortDescriptors.Clear()
        uxAttachDocumentsGridView.SortDescriptors.Add(New Telerik.WinControls.Data.SortDescriptor("DocName", System.ComponentModel.ListSortDirection.Ascending))
        uxAttachDocumentsGridView.EnableSorting = True
        uxAttachDocumentsGridView.DataSource = Nothing
        uxAttachDocumentsGridView.DataSource = _docs
        ' The first row is made current only when the list is not empty, since ChildRows(0) needs
        ' at least one row.
        If _docs.Count > 0 Then
            uxAttachDocumentsGridView.ChildRows.Item(0).IsCurrent = True
        End If
        uxAttachDocumentsGridView.TableElement.EndUpdate()
        HelperFunctions.ResizeGridColumns(uxAttachDocumentsGridView)
    End Sub

    ''' <summary>
    ''' Shows the upload dialog modally, then looks up the new document id by file name alone,
    ''' without the folder. An exception is shown to the user and leaves the result at 0, which
    ''' callers treat as a signal to stop.
    ''' </summary>
    Private Function UploadDocument(ByVal docName As String) As Long
        Dim documentId As Long = 0
        Try
            Using uploadForm = New RadForm1()
                uploadForm.creds = creds
                uploadForm.uploadDocumentFullName = docName
                uploadForm.clientId = clientId
                uploadForm.ccMasterId = ccMasterId
                uploadForm.ShowDialog()
            End Using
            documentId = APIFunctions.GetDocumentIdByName(args(0), args(1).Trim, IO.Path.GetFileName(docName), creds.userName, creds.userPassword)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Return documentId
    End Function

    ''' <summary>
    ''' The order is validated in this sequence: office, products, notification emails, document
    ''' uploads. Only then is the order posted and the order list reloaded, and each failed check
    ''' returns before anything is sent.
    ''' </summary>
    Private Sub uxGetTitleSearchButton_Click(sender As Object, e As EventArgs) Handles uxGetTitleSearchButton.Click


        Dim documentsList As New List(Of Long)
        If uxOffice.SelectedItem Is Nothing OrElse uxOffice.SelectedValue = String.Empty Then
            MsgBox("Please select an Office")
            Return
        End If
        ' Only product nodes can be checked, because subtype headers have no check box.
        Dim selectedProducts As List(Of Telerik.WinControls.UI.RadTreeNode) = uxProducts.CheckedNodes.ToList()
        If selectedProducts Is Nothing OrElse selectedProducts.Count = 0 Then
            MsgBox("Please select a product")
            Return
        End If

        Dim errMsg As String = String.Empty
        Dim EMAIL_ADDRESS_VALIDATOR_RGX As String = "^[\w!#$%&'*+\-/=?\^_`{|}~]+(\.[\w!#$%&'*+\-/=?\^_`{|}~]+)*" & "@((([\-\w]+\.)+[a-zA-Z]{2,})|(([0-9]{1,3}\.){3}[0-9]{1,3}))\z"

        Dim EMAIL_ADDRESS_VALIDATOR As Regex = New Regex(EMAIL_ADDRESS_VALIDATOR_RGX)
        Dim AdditionalNoticicationEmails As New List(Of String)
        Dim EmailNotificationList As String = Me.txtEmailNotification.Text.Replace(vbLf, "").Replace(vbCr, "").Replace(" ", "")


        If Not String.IsNullOrEmpty(EmailNotificationList) Then
            AdditionalNoticicationEmails = EmailNotificationList.Split(","c).ToList()
            Dim errEmlMsg As String = String.Empty
            For Each emlntf In AdditionalNoticicationEmails
                If Not String.IsNullOrEmpty(emlntf) Then
                    Dim matchEmails As MatchCollection = EMAIL_ADDRESS_VALIDATOR.Matches(emlntf)

                    If (matchEmails.Count = 0) Then
                        errEmlMsg &= emlntf & Environment.NewLine
                    End If
                End If
            Next
            ' Every invalid address is listed, one per line, and the order stops before any
            ' document is uploaded.
            If Not String.IsNullOrEmpty(errEmlMsg) Then
                MsgBox("Invalid email address " & Environment.NewLine & errEmlMsg & Environment.NewLine & "Please use Comma ( , ) to separate multiple email addresses")
                Return

            End If
        End If
        ' In each row, cell 0 is the selection flag (nonzero means checked), cell 2 the file path
        ' and cell 3 the document id. After a document is handled, its id is kept in cell 3 and
        ' the flag is cleared.
        For Each documentToUpload As Telerik.WinControls.UI.GridViewRowInfo In uxAttachDocumentsGridView.Rows
            If documentToUpload.Cells(0).Value <> 0 Then
                Dim documentId As Long = 0
                ' In cloud mode, a row that already carries an id in cell 3 is reused without
                ' uploading. Outside cloud mode, every checked row is uploaded.
                If docsInCloud Then
                    If documentToUpload.Cells(3).Value = 0 Then
                        documentId = UploadDocument(documentToUpload.Cells(2).Value)
                        ' A zero id means the upload or the id lookup failed, and the whole order
                        ' is abandoned at that point.
                        If documentId = 0 Then Return
                        documentsList.Add(documentId)
                        documentToUpload.Cells(3).Value = documentId
                        documentToUpload.Cells(0).Value = 0
                    Else
                        documentId = documentToUpload.Cells(3).Value
                        documentsList.Add(documentId)
                        documentToUpload.Cells(0).Value = 0
                    End If
                Else
                    documentId = UploadDocument(documentToUpload.Cells(2).Value)
                    If documentId = 0 Then Return
                    documentsList.Add(documentId)
                    documentToUpload.Cells(3).Value = documentId
                    documentToUpload.Cells(0).Value = 0
                End If

            End If
        Next

        Dim investorsproductList As New List(Of Investorsproduct)
        For Each treeNode As Telerik.WinControls.UI.RadTreeNode In selectedProducts
            ' Each checked node's bound item is the Availableproduct from the products response.
            ' Its subtype id becomes the MatchingKey.
            Dim selProd As Availableproduct = treeNode.DataBoundItem
            Dim invProd As New Investorsproduct()
            invProd.ItemID = selProd.productId
            invProd.MatchingKey = selProd.productDisplaySubTypeId
            invProd.productName = selProd.productName
            investorsproductList.Add(invProd)
        Next

        ' Json.NET serializes the anonymous type with these property names. The email list is the
        ' raw text box content with semicolons turned into commas, not the stripped text that was
        ' validated.
        Dim getInvestorsOrderReq = New With {.emailAddress = creds.userName, .ClientID = clientId, .CCMasterID = ccMasterId, .comments = uxInstructionsTextBox.Text, .needByDate = uxNeedByDatePicker.Value, .agentFileNumber = args(1), .issuingOfficeValue = uxOffice.SelectedValue, .county = uxCounty.Text, .products = investorsproductList, .emailAddressList = Me.txtEmailNotification.Text.Replace(";", ","), .docList = documentsList}
        Dim getInVestorsOutput As GetInvestorsSearchResponse = JsonConvert.DeserializeObject(Of GetInvestorsSearchResponse)(APIFunctions.CallBrariZaAPI(WebMethods.POSTMethod, "Client/TitleSearch/Investors/GetInvestorsSearch", JsonConvert.SerializeObject(getInvestorsOrderReq)))

        ' errMsg starts empty, so a message box appears only when the service reports failure. A
        ' successful order shows nothing.
        If Not getInVestorsOutput.success Then
            errMsg = errMsg & " Error ordering search " & getInVestorsOutput.errorDescription
        End If

        If Not String.IsNullOrEmpty(errMsg) Then
            MsgBox(errMsg, MsgBoxStyle.Critical, Me.Text)
        End If

        ' The order list is reloaded whether or not the order succeeded. If the worker is still
        ' busy from an earlier load, the reload runs when that load completes.
        If TitleSearchDocsThread.IsBusy Then
            _reloadTitleSearchDocs = True
        Else
            uxFilesWaitingBar.Visible = True
            uxFilesWaitingBar.StartWaiting()
            TitleSearchDocsThread.RunWorkerAsync()
        End If
        ' Checks are cleared after the reload is requested, so the next order starts with no
        ' products selected.
        For Each node As Telerik.WinControls.UI.RadTreeNode In uxProducts.CheckedNodes
            node.Checked = False
        Next

    End Sub

    Private Sub uxUploadDocumentsButton_Click(sender As Object, e As EventArgs) Handles uxUploadDocumentsButton.Click
        ' The file browser opens in the archive documents folder under args(2), named after the
        ' sanitized, trimmed file number.
        HelperFunctions.DocumentsBrowse(Me.OpenFileDialog1, Me.args(2) + "Archive Documents\" + HelperFunctions.ValidFileName(Me.args(1).Trim))
    End Sub

    Private Sub OpenFileDialog1_FileOk(sender As Object, e As CancelEventArgs) Handles OpenFileDialog1.FileOk
        ' The current list goes to the helper, and whatever list it returns becomes the grid's
        ' source.
        _docs = HelperFunctions.DocumentsSelected(Me.OpenFileDialog1, Me._docs)
        Me.uxAttachDocumentsGridView.AutoGenerateColumns = False
        Me.uxAttachDocumentsGridView.DataSource = Nothing
        Me.uxAttachDocumentsGridView.DataSource = _docs
        If _docs.Count > 0 Then
            uxAttachDocumentsGridView.ChildRows.Item(0).IsCurrent = True
        End If
        HelperFunctions.ResizeGridColumns(uxAttachDocumentsGridView)
    End Sub

    Private Sub btnCredentials_Click(sender As Object, e As EventArgs) Handles btnCredentials.Click
        ' The credentials returned by the helper replace the stored ones, and the partner login
        ' label is refreshed from them.
        Me.credsCollab = HelperFunctions.ChangeCollaborationCredentials(Me.clientId, Me.creds, Me.credsCollab, "SearchConnect")
        uxPartnerLogin.Text = credsCollab.Credential.CollabUserName
    End Sub

    ''' <summary>
    ''' Runs on every cell repaint, so it reads the shared responses array and the row's bound
    ''' TitleSearch item each time.
    ''' </summary>
    Private Sub uxTitleSearchDocumentsGridView_CellFormatting(sender As Object, e As Telerik.WinControls.UI.CellFormattingEventArgs) Handles uxTitleSearchDocumentsGridView.CellFormatting
        If e.Column.Name = "Refresh" Then
            Dim ti = CType(e.Row.DataBoundItem, CcLink.TitleSearch)
            If responses IsNot Nothing AndAlso responses.Count > 0 Then
                Dim responseCount As Integer = 0
                ' Counts only the responses that belong to this row's order. For example, two
                ' responses with this OrderId enable the button and label it "Refresh (2)".
                responseCount = ((From i In responses.ToList Where i.OrderId = ti.OrderID)).Count
                If responseCount > 0 Then
                    e.CellElement.Enabled = True
                    TryCast(e.CellElement.Children(0), Telerik.WinControls.UI.RadButtonElement).Text = "Refresh (" & responseCount & ")"
                Else
                    e.CellElement.Enabled = False
                End If
            Else
                e.CellElement.Enabled = False
            End If
        ElseIf e.Column.Name = "Amend" OrElse e.Column.Name = "History" Then
            Dim updateRow As CcLink.TitleSearch = CType(e.Row.DataBoundItem, CcLink.TitleSearch)
            ' A status beginning with "failed", in any letter case, disables Amend and History for
            ' that row.
            If updateRow.OrderStatus.ToLower.StartsWith("failed") Then
                e.CellElement.Enabled = False
            Else
                e.CellElement.Enabled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Every dialog opened here is modal and receives the file's identity fields. Amend and History
    ''' key on the row's id, while XML keys on its OrderID.
    ''' </summary>
    Private Sub uxTitleSearchDocumentsGridView_CommandCellClick(sender As Object, e As Telerik.WinControls.UI.GridViewCellEventArgs) Handles uxTitleSearchDocumentsGridView.CommandCellClick
        Dim updateRow As CcLink.TitleSearch = CType(e.Row.DataBoundItem, CcLink.TitleSearch)
        If e.Column.Name = "Amend" Then
            Using notesForm = New RennoMexNotesDocuments()
                notesForm.orderNumber = updateRow.id
                notesForm.creds = Me.creds
                notesForm.args = args
                notesForm._closingDate = Me._closingDate
                notesForm.ccMasterId = Me.ccMasterId
                notesForm.clientId = Me.clientId
                notesForm.partner = Me.partner
                notesForm.docsInCloud = Me.docsInCloud
                notesForm.investorsCounty = Me.uxCounty.Text
                notesForm.StartPosition = FormStartPosition.CenterParent
                notesForm.ShowDialog()
            End Using
        ElseIf e.Column.Name = "History" Then
            Using historyForm = New NotesHistory()
                historyForm.orderId = updateRow.id
                historyForm.creds = Me.creds
                historyForm.args = Me.args
                historyForm.partnerName = Me.partner
                historyForm.ccMasterId = Me.ccMasterId
                historyForm.clientId = Me.clientId
                historyForm.StartPosition = FormStartPosition.CenterParent
                historyForm.ShowDialog()
            End Using
        ElseIf e.Column.Name = "Refresh" Then
            ' The critical-item received date is stamped with the key "ccMasterId-clientId" (for
            ' example, "12-3") before the differences dialog opens. That dialog receives all
            ' responses ordered by id.
            If responses.Count > 0 Then
                Dim dbase As welteTix.CritItemsDAL = New welteTix.CritItemsDAL(args(2), dbEngine)
                dbase.UpdateRecordReceivedDate(ccMasterId.ToString & "-" & clientId, DateAndTime.Now, args(1).Trim)

                Using differencesForm = New InvestorTitleDifferences
                    differencesForm.args = args
                    differencesForm.responses = responses.OrderBy(Function(i) i.id).ToArray()
                    differencesForm.dbEngine = Me.dbEngine
                    differencesForm.docsInCloud = Me.docsInCloud
                    differencesForm.ccMasterId = Me.ccMasterId
                    differencesForm.clientId = Me.clientId
                    differencesForm.creds = Me.creds
                    differencesForm.orderId = updateRow.OrderID
                    differencesForm.TitleSearchID = updateRow.id
                    differencesForm.StartPosition = FormStartPosition.CenterParent
                    differencesForm.ShowDialog()
                End Using
                ' After the dialog closes, StartProgram runs with 0 and the form's args, and then
                ' the order list is reloaded.
                Dim cd As New ccData
                cd.StartProgram(0, args)
                uxFilesWaitingBar.Visible = True
                uxFilesWaitingBar.StartWaiting()
                TitleSearchDocsThread.RunWorkerAsync()
            End If

        ElseIf e.Column.Name = "XML" Then
            Using viewForm = New frmViewReqResponse()
                Dim titleRecord As CcLink.TitleSearch = CType(e.Row.DataBoundItem, CcLink.TitleSearch)
                viewForm.ccMasterID = Me.ccMasterId
                viewForm.clientID = Me.clientId
                ' The viewer is asked for title requests of this partner and order.
                viewForm.rType = RequestType.Title
                viewForm.args = args
                viewForm.Partner = partner
                viewForm.orderId = titleRecord.OrderID
                viewForm.ShowDialog()
            End Using
        End If
    End Sub

    Private Sub btnRemoveCreds_Click(sender As Object, e As EventArgs) Handles btnRemoveCreds.Click
        Try
            ' The delete call names the partner as Investors, while re-authentication uses the
            ' SearchConnect partner field. The service replies with a JSON Boolean.
            Dim delResponse As Boolean = JsonConvert.DeserializeObject(Of Boolean)(APIFunctions.CallBrariZaAPI(WebMethods.GETMethod, $"CCData/DeleteCollabCredentials?emailID={Uri.EscapeDataString(Me.creds.userName)}&Partner=Investors&ClientID={Me.clientId}", ""))
            If delResponse Then
                ' After a successful delete, credentials are obtained again and Initialize reruns.
                ' This refreshes the labels, options and records and starts the workers again.
                credsCollab = HelperFunctions.AuthenticateCollaborationCredentials(clientId, creds, partner)
                Initialize()
            Else
                MsgBox("Error deleting credentials. Please try again")
            End If

        Catch ex As Exception
            MsgBox("Error deleting credentials." & ex.Message)
        End Try
    End Sub

    Private Sub txtEmailNotification_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtEmailNotification.KeyPress

        ' The pattern matches any character other than letters, digits, whitespace, comma, at
        ' sign, dot or hyphen. A typed character that matches is swallowed, while control keys
        ' such as Backspace always pass.
        Dim EMAIL_ADDRESS_VALIDATOR_RGX_KEYPRESS As New Regex("[^a-zA-Z0-9\s,@.-]")

        If Not Char.IsControl(e.KeyChar) Then
            If EMAIL_ADDRESS_VALIDATOR_RGX_KEYPRESS.IsMatch(e.KeyChar.ToString()) Then
                e.Handled = True
            End If
        End If

    End Sub
End Class
