' Drives a form that loads one closing file's data and attached documents, then submits or updates
' an order with a partner service through APIFunctions.CallBrariZaAPI. On load, the closing
' record, property and document types are read on the UI thread. Background workers load saved
' documents, buyer and seller records, and existing orders, and their completion handlers fill the
' grid, party lists and order state. Submit checks the ticked grid rows, uploads them, collects
' the ticked parties and posts one request; an order ID found earlier turns it into an update. The
' fields buyers, sellers, orderID and triggerDocId carry state from the workers to the submit and
' grid code, and the form will not close while any worker is busy.
Imports System.ComponentModel
Imports Telerik.WinControls
Imports Telerik.WinControls.UI
Imports welteTix.ccLink

''' <summary>
''' The caller must set the public fields before showing the form, because Load reads creds, args,
''' partner, clientId, ccMasterId, dbEngine, docsInCloud and, when the credentials button is
''' visible, credsCollab.
''' </summary>
Public Class frmNextDeal
    ''' <summary>
    ''' Values read by index: (0) is passed to the document ID lookup, (1) is the file key (trimmed
    ''' before use), (2) is the data folder path, (3) is shown as the contact and used as uploader
    ''' name, and (4) is shown as the email; at least five entries are needed.
    ''' </summary>
    Public args() As String
    ''' <summary>
    ''' partner picks the window title in Load and is sent with every orders and submit request.
    ''' </summary>
    Public section As String = String.Empty, partner As String = String.Empty
    Public creds As Models.Credentials.LinkCredentials = Nothing
    Public credsCollab As Models.Credentials.StoredCredentialResponse = Nothing
    Public errorDesc As String = "**SUCCESS**"
    Public logo As Image = Nothing
    Public dbEngine As DbRoutines = Nothing
    Public clientId As Integer = 0
    Public ccMasterId As Long = 0
    ''' <summary>
    ''' When True, a grid row that already holds a document ID is sent without uploading again; when
    ''' False, every ticked row is uploaded.
    ''' </summary>
    Public docsInCloud As Boolean = False
    ''' <summary>
    ''' Backing list for the attachments grid; the saved-documents worker replaces it, and the file
    ''' dialog passes it through DocumentsSelected.
    ''' </summary>
    Private _docs As List(Of AttachDocuments) = New List(Of AttachDocuments)
    Private daysBeforeClosing As Integer = 3
    Private daysAfterOrder As Integer = 5
    Private entCcMaster As CCMASTER = Nothing
    Private propId As Long = 0
    Private bEmail As String = String.Empty
    Private sEmail As String = String.Empty
    ''' <summary>
    ''' Holds 0 until SaveTriggerDocument runs; while it is 0, the grid falls back to matching the
    ''' trigger file by name.
    ''' </summary>
    Private triggerDocId As Long = 0
    ''' <summary>
    ''' Filled by _bsThread; submit finds a record here by its BSORDER minus one.
    ''' </summary>
    Private buyers As New List(Of BSINFO)
    Private sellers As New List(Of BSINFO)
    ''' <summary>
    ''' Empty until _ordersThread finds an existing order; a value here makes submit send "Update"
    ''' with this ID.
    ''' </summary>
    Private orderID As String = String.Empty
    Private WithEvents _propertyThread As New BackgroundWorker
    Private WithEvents _ordersThread As New BackgroundWorker
    Private WithEvents _bsThread As New BackgroundWorker
    Private WithEvents _savedDocumentsThread As New BackgroundWorker

    ''' <summary>
    ''' Opens the picker on args(2) + "Archive Documents\" + the file key made into a valid file
    ''' name.
    ''' </summary>
    Private Sub uxUploadDocumentsButton_Click(sender As Object, e As EventArgs) Handles uxUploadDocumentsButton.Click
        HelperFunctions.DocumentsBrowse(OpenFileDialog1, args(2) + "Archive Documents\" + HelperFunctions.ValidFileName(args(1).Trim))
    End Sub

    Private Sub OpenFileDialog1_FileOk(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles OpenFileDialog1.FileOk
        ' Passes the current list in and rebinds the grid to whatever list comes back.
        _docs = HelperFunctions.DocumentsSelected(OpenFileDialog1, _docs)
        uxAttachDocumentsGridView.TableElement.BeginUpdate()
        uxAttachDocumentsGridView.SortDescriptors.Clear() '// make sure sort is gone prior to setting the data source
        uxAttachDocumentsGridView.SortDescriptors.Add(New Telerik.WinControls.Data.SortDescriptor("DocName", ComponentModel.ListSortDirection.Ascending))
        uxAttachDocumentsGridView.EnableSorting = True
        ' Clearing DataSource first forces a full rebind even when the same list instance is
        ' assigned again.
        uxAttachDocumentsGridView.DataSource = Nothing
        uxAttachDocumentsGridView.DataSource = _docs
        ' Makes the first row current; it is guarded because ChildRows(0) does not exist on an
        ' empty grid.
        If _docs.Count > 0 Then uxAttachDocumentsGridView.ChildRows(0).IsCurrent = True
        uxAttachDocumentsGridView.TableElement.EndUpdate()

        HelperFunctions.ResizeGridColumns(uxAttachDocumentsGridView)

    End Sub

    ''' <summary>
    ''' Shows the RadForm1 dialog with the credentials, file path and IDs, then asks the API for the
    ''' ID of a document with that file name. It returns 0 if anything throws (after showing the
    ''' message), and submit treats 0 as "skip this row".
    ''' </summary>
    Private Function UploadDocument(docName As String) As Long
        Dim docId As Long = 0
        Try
            Using rdf As New RadForm1
                With rdf
                    .creds = creds
                    .uploadDocumentFullName = docName
                    .clientId = clientId
                    .ccMasterId = ccMasterId
                    .ShowDialog()
                End With
            End Using
            ' The lookup uses only the file name, with the folder part removed, plus args(0) and
            ' the trimmed file key.
            docId = APIFunctions.GetDocumentIdByName(args(0), args(1).Trim, IO.Path.GetFileName(docName), creds.userName, creds.userPassword)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        Return docId
    End Function

    Private Sub _savedDocumentsThread_DoWork(sender As Object, e As DoWorkEventArgs) Handles _savedDocumentsThread.DoWork
        ' Runs off the UI thread and only replaces _docs; the grid is rebound in
        ' RunWorkerCompleted on the UI thread.
        _docs = HelperFunctions.GetSavedDocuments(clientId, ccMasterId, args(2), args(1).Trim, docsInCloud, Nothing)
    End Sub

    Private Sub _savedDocumentsThread_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs) Handles _savedDocumentsThread.RunWorkerCompleted
        uxAttachDocumentsGridView.TableElement.BeginUpdate()
        uxAttachDocumentsGridView.SortDescriptors.Clear() '// make sure sort is gone prior to setting the data source
        uxAttachDocumentsGridView.SortDescriptors.Add(New Telerik.WinControls.Data.SortDescriptor("DocName", ComponentModel.ListSortDirection.Ascending))
        uxAttachDocumentsGridView.EnableSorting = True
        uxAttachDocumentsGridView.DataSource = Nothing
        uxAttachDocumentsGridView.DataSource = _docs
        If _docs.Count > 0 Then
            uxAttachDocumentsGridView.ChildRows(0).IsCurrent = True

            ' Select the trigger document if it is present.
            For Each record As GridViewRowInfo In uxAttachDocumentsGridView.Rows
                Dim doc As AttachDocuments = record.DataBoundItem
                ' Checks at most one row: the first row that matches the ID from
                ' SaveTriggerDocument, or, when no ID is known, the first one named "Close File Trigger.pdf".
                If (triggerDocId > 0 AndAlso doc.DocumentId = triggerDocId) OrElse (triggerDocId = 0 AndAlso doc.DocName = "Close File Trigger.pdf") Then
                    record.IsSelected = True
                    ' Cells(0) is the check column that submit reads, so a matched trigger
                    ' document is preselected for sending.
                    record.Cells(0).Value = True
                    Exit For
                End If
            Next
        End If
        uxAttachDocumentsGridView.TableElement.EndUpdate()

        HelperFunctions.ResizeGridColumns(uxAttachDocumentsGridView)

    End Sub

    ''' <summary>
    ''' Reads the property record for the file on the UI thread, stores PROPIDENT in propId and
    ''' fills the property boxes.
    ''' </summary>
    Private Sub LoadProperty()
        ' Retrieve property data.
        Dim dal As New PropertyDAL(args(2), dbEngine)
        Dim rSet As ccLink.PROPERTY = dal.GetRecord(args(1).Trim, 1)
        propId = rSet.PROPIDENT.Value
        With rSet
            uxStreetTextBox.Text = .PROPSTREET
            uxCityTextBox.Text = .PROPCITY
            uxStateTextBox.Text = .PROPSTATE
            uxZipTextBox.Text = .PROPZIP
            uxCountyTextBox.Text = .PROPCOUNTY
            uxSubcondoTextBox.Text = .SUBDCONDO
            uxParcelIdTextBox.Text = .PARCELID
            uxLegalTextBox.Text = .SHORTLEGAL
        End With
    End Sub

    ''' <summary>
    ''' Does the same read as LoadProperty but off the UI thread, handing the record to the
    ''' completed handler through e.Result.
    ''' </summary>
    Private Sub _propertyThread_DoWork(sender As Object, e As DoWorkEventArgs) Handles _propertyThread.DoWork
        ' Retrieve property data.
        Dim dal As New PropertyDAL(args(2), dbEngine)
        Dim zenvaLioRecord As ccLink.PROPERTY = dal.GetRecord(args(1).Trim, 1)
        propId = zenvaLioRecord.PROPIDENT.Value
        e.Result = zenvaLioRecord
    End Sub

    Private Sub _propertyThread_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs) Handles _propertyThread.RunWorkerCompleted
        ' e.Result is typed Object, so these property reads are late-bound and resolved at run
        ' time.
        uxStreetTextBox.Text = e.Result.PROPSTREET
        uxCityTextBox.Text = e.Result.PROPCITY
        uxStateTextBox.Text = e.Result.PROPSTATE
        uxZipTextBox.Text = e.Result.PROPZIP
        uxCountyTextBox.Text = e.Result.PROPCOUNTY
        uxSubcondoTextBox.Text = e.Result.SUBDCONDO
        uxParcelIdTextBox.Text = e.Result.PARCELID
        uxLegalTextBox.Text = e.Result.SHORTLEGAL
    End Sub

    ''' <summary>
    ''' Splits the file's party records by BSFLAG into buyers ("B") and sellers ("S") and builds a
    ''' comma-separated address string for each; records with any other flag are ignored.
    ''' </summary>
    Private Sub _bsThread_DoWork(sender As Object, e As DoWorkEventArgs) Handles _bsThread.DoWork
        Dim recordset As List(Of BSINFO) = New BsInfoDAL(args(2), dbEngine).GetRecord(args(1).Trim)
        For Each record In recordset
            ' Build Closing Party List.
            Select Case record.BSFLAG
                Case "B"
                    buyers.Add(record)
                    ' The second and third addresses are added only when the first is present, so
                    ' a record with only BSEMAIL2 adds nothing.
                    If record.BSEMAIL1 <> String.Empty Then
                        bEmail = bEmail + record.BSEMAIL1 + ", "
                        If record.BSEMAIL2 <> String.Empty Then bEmail = bEmail + record.BSEMAIL2 + ", "
                        If record.BSEMAIL3 <> String.Empty Then bEmail = bEmail + record.BSEMAIL3 + ", "
                    End If
                Case "S"
                    sellers.Add(record)
                    If record.BSEMAIL1 <> String.Empty Then
                        sEmail = sEmail + record.BSEMAIL1 + ", "
                        If record.BSEMAIL2 <> String.Empty Then sEmail = sEmail + record.BSEMAIL2 + ", "
                        If record.BSEMAIL3 <> String.Empty Then sEmail = sEmail + record.BSEMAIL3 + ", "
                    End If
                Case Else ' do nothing
            End Select

        Next

        ' Example: two buyers with one address each give "a@x, b@y, ". Trim leaves "a@x, b@y," and
        ' removing the last comma yields "a@x, b@y". With no addresses the string is empty,
        ' LastIndexOf returns -1, and nothing is removed.
        bEmail = bEmail.Trim
        Dim index As Integer = bEmail.LastIndexOf(",")
        If index <> -1 Then
            ' Remove the last comma
            bEmail = bEmail.Remove(index, 1).Insert(index, String.Empty)
        End If
        sEmail = sEmail.Trim
        index = sEmail.LastIndexOf(",")
        If index <> -1 Then
            ' Remove the last comma
            sEmail = sEmail.Remove(index, 1).Insert(index, String.Empty)
        End If
    End Sub

    ''' <summary>
    ''' Runs on the UI thread after the worker, so the lists and strings are complete here. Only
    ''' parties with a first address are listed, and each Tag keeps BSORDER so submit can find the
    ''' record again.
    ''' </summary>
    Private Sub _bsThread_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs) Handles _bsThread.RunWorkerCompleted
        uxBuyerEmail.Text = bEmail
        uxSellerEmail.Text = sEmail

        uxBuyersListBox.Items.Clear()

        For Each bInfo As BSINFO In buyers
            If bInfo.BSEMAIL1 <> String.Empty Then
                Dim item As New Telerik.WinControls.UI.ListViewDataItem()
                item.Text = bInfo.BSNAME & " (" & bInfo.BSEMAIL1 & ")"
                item.Tag = bInfo.BSORDER
                uxBuyersListBox.Items.Add(item)
            End If
        Next

        uxSellersListBox.Items.Clear()
        For Each sInfo As BSINFO In sellers
            If sInfo.BSEMAIL1 <> String.Empty Then
                Dim item As New Telerik.WinControls.UI.ListViewDataItem()
                item.Text = sInfo.BSNAME & " (" & sInfo.BSEMAIL1 & ")"
                item.Tag = sInfo.BSORDER
                uxSellersListBox.Items.Add(item)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Asks the API for the existing orders of this client and file for the current user and
    ''' partner; an exception here reaches the completed handler as e.Error.
    ''' </summary>
    Private Sub _ordersThread_DoWork(sender As Object, e As DoWorkEventArgs) Handles _ordersThread.DoWork
        Dim req As NextDealRequest = New NextDealRequest With {.CCMasterID = ccMasterId, .ClientID = clientId, .emailAddress = creds.userName, .partner = partner}
        Dim response As NextDealOrders = Newtonsoft.Json.JsonConvert.DeserializeObject(Of NextDealOrders)(APIFunctions.CallBrariZaAPI(WebMethods.POSTMethod, "Client/NextDeal/DigitalDocs/GetOrders", Newtonsoft.Json.JsonConvert.SerializeObject(req)))
        e.Result = response
    End Sub

    Private Sub _ordersThread_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs) Handles _ordersThread.RunWorkerCompleted
        ' Check if there is any ongoing order
        orderID = String.Empty
        ' Nothing when the response body deserializes to null. In that case neither the grid nor
        ' the button changes. A failed call is shown instead.
        If e.Error IsNot Nothing Then
            MsgBox("Error loading orders : " & e.Error.Message)
        ElseIf e.Result IsNot Nothing Then
            Dim ndResponse As NextDealOrders = CType(e.Result, NextDealOrders)

            If ndResponse.success Then
                ' The grid is bound even when orders is Nothing, which leaves it empty.
                uxNextDealOrders.DataSource = ndResponse.orders
                If ndResponse.orders IsNot Nothing Then
                    ' With several orders, the one with the latest CreatedDateTime wins: its ID
                    ' becomes orderID and its link goes into btnNextDealURI.Tag.
                    Dim record As NextDeal = ndResponse.orders.OrderByDescending(Function(dal) dal.CreatedDateTime).FirstOrDefault
                    If record IsNot Nothing Then
                        uxSubmitLienSearchButton.Text = "Update Order"
                        btnNextDealURI.Tag = record.NextDealURI
                        btnNextDealURI.Visible = True
                        orderID = record.orderID
                    End If
                End If
            Else
                MsgBox("Error loading orders : " & ndResponse.ErrorMessage)
            End If
        End If


    End Sub

    Private Sub frmNextDeal_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Only these two partner values set a title; any other value keeps the designer title.
        If partner = "NextDeal" Then
            Text = "Next Deal : " & args(1)
        ElseIf partner = "Wiresafe" Then
            Text = "Wiresafe : " & args(1)
        End If

        uxUser.Text = creds.userName
        LoadForm()

    End Sub

    Private Sub LoadForm()
        uxCreateTriggerDocument.Visible = False
        ' The trigger document button is shown only for these three client IDs.
        If clientId = 591 OrElse clientId = 156 OrElse clientId = 644 Then
            uxCreateTriggerDocument.Visible = True
        End If
        uxUserLabel.Text = "Portal User:"
        uxDocsInCloud.Text = docsInCloud.ToString
        uxDocsInCloudLabel.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        CommandBarSeparator1.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        uxDocsInCloud.Visibility = Telerik.WinControls.ElementVisibility.Collapsed

        ' Determine if there are multiple logins.
        If btnCredentials.Visible = False Then
            uxPartnerLoginSep.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
            uxPartnerLoginLabel.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
            uxPartnerLogin.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        Else
            ' credsCollab must be set whenever btnCredentials is visible, since its Credential is
            ' read here.
            uxPartnerLogin.Text = credsCollab.Credential.CollabUserName
        End If

        ' Refresh so that form loads quickly.
        Me.Refresh()

        ' Starts the document load early so the grid can fill while the reads below block. The
        ' second start further down is skipped if this run is still busy.
        If Not _savedDocumentsThread.IsBusy Then
            _savedDocumentsThread.RunWorkerAsync()
        End If

        ' Retrieve closing information
        Dim dal As New CcMasterDAL(args(2), dbEngine)
        ' Reads the closing record on the UI thread; every field below, the underwriter lookup and
        ' the loan type depend on it.
        entCcMaster = dal.GetRecord(args(1).Trim)

        ' Populate ID section
        uxNameTextBox.Text = entCcMaster.SETLAGENT
        uxAgentStreetTextBox.Text = entCcMaster.SETLSTREET
        uxAgentCityStateZipTextBox.Text = entCcMaster.SETLCITYST
        uxContactTextBox.Text = args(3)
        uxEmailTextBox.Text = args(4)
        uxPhoneNumberTextBox.Text = entCcMaster.SETLPHONE
        uxFileNumberTextBox.Text = entCcMaster.FILENO

        ' Update Closing Party.
        uxBuyerInfoTextBox.Text = entCcMaster.BNAMES
        uxSellerInfoTextBox.Text = entCcMaster.SNAMES
        uxLenderNameTextBox.Text = entCcMaster.LENDNAME
        ' Further category updates.
        If entCcMaster.RLT1CONTCT <> String.Empty Then
            ' Each present value goes on its own line; a line break is added only after the box
            ' already has text, so there is no leading blank line.
            If uxListingAgent.Text <> String.Empty Then uxListingAgent.Text = uxListingAgent.Text & vbCrLf
            uxListingAgent.Text = uxListingAgent.Text & entCcMaster.RLT1CONTCT
        End If
        If entCcMaster.RLT1PHONE1 <> String.Empty Then
            If uxListingAgent.Text <> String.Empty Then uxListingAgent.Text = uxListingAgent.Text & vbCrLf
            uxListingAgent.Text = uxListingAgent.Text & entCcMaster.RLT1PHONE1
        End If
        If entCcMaster.RLT1AGTEML <> String.Empty Then
            If uxListingAgent.Text <> String.Empty Then uxListingAgent.Text = uxListingAgent.Text & vbCrLf
            uxListingAgent.Text = uxListingAgent.Text & entCcMaster.RLT1AGTEML
        End If
        If entCcMaster.RLT2CONTCT <> String.Empty Then
            If uxSellingAgent.Text <> String.Empty Then uxSellingAgent.Text = uxSellingAgent.Text & vbCrLf
            uxSellingAgent.Text = uxSellingAgent.Text & entCcMaster.RLT2CONTCT
        End If
        If entCcMaster.RLT2PHONE1 <> String.Empty Then
            If uxSellingAgent.Text <> String.Empty Then uxSellingAgent.Text = uxSellingAgent.Text & vbCrLf
            uxSellingAgent.Text = uxSellingAgent.Text & entCcMaster.RLT2PHONE1
        End If
        If entCcMaster.RLT2AGTEML <> String.Empty Then
            If uxSellingAgent.Text <> String.Empty Then uxSellingAgent.Text = uxSellingAgent.Text & vbCrLf
            uxSellingAgent.Text = uxSellingAgent.Text & entCcMaster.RLT2AGTEML
        End If
        Dim userDefinedPath As String = String.Empty
        ' Drops the last six characters of the uppercased data path and appends the underwriters
        ' folder, e.g. "C:\X\ABCDE" becomes "C:\X\UNDERWRITERS\"; a path shorter than six
        ' characters throws here.
        userDefinedPath = args(2).ToUpper.Substring(0, args(2).Length - 6) & "\UNDERWRITERS\"
        Dim uwDal As New UwCodesDAL(userDefinedPath, dbEngine)
        uxUnderwriterNameTextBox.Text = uwDal.GetUwName(entCcMaster.UWCODE)

        ' Submit reads buyers and sellers, so party selection only works once this worker has
        ' finished.
        If Not _bsThread.IsBusy Then
            _bsThread.RunWorkerAsync()
        End If

        ' Retrieve property information.
        LoadProperty()

        If Not _savedDocumentsThread.IsBusy Then
            _savedDocumentsThread.RunWorkerAsync()
        End If

        ' Fills orderID and the link button; until it completes, a submit goes out as "Submit".
        If Not _ordersThread.IsBusy Then
            _ordersThread.RunWorkerAsync()
        End If

        ' Populate the doc type
        Dim reclist As New Dictionary(Of String, String)()
        Dim loanType As String = "Sale"
        ' REFINANCE picks the loanType query value, which decides which document types the API
        ' returns.
        If entCcMaster.REFINANCE Then
            loanType = "Refinance"
        End If
        ' A blocking GET on the UI thread; the user name is URL-escaped so characters such as @ or
        ' + survive the query string.
        reclist = Newtonsoft.Json.JsonConvert.DeserializeObject(Of Dictionary(Of String, String))(APIFunctions.CallBrariZaAPI(WebMethods.GETMethod, "Client/NextDeal/DigitalDocs/GetDocTypesForAClient?emailAddress=" & Uri.EscapeDataString(creds.userName) & "&ClientID=" & clientId & "&loanType=" & loanType, ""))
        Dim comboBox As GridViewComboBoxColumn = CType(uxAttachDocumentsGridView.Columns("DocType"), GridViewComboBoxColumn)
        comboBox.DisplayMember = "Value"
        ' Key is the stored type code and Value the shown text; submit reads the key from Cells(4)
        ' and maps it back to a name with GetLookupValue.
        comboBox.ValueMember = "Key"
        comboBox.DataSource = reclist

    End Sub

    ''' <summary>
    ''' Makes two passes over the grid: the first only checks types, so one missing type stops
    ''' everything before any upload; the second uploads and collects each ticked row.
    ''' </summary>
    Private Sub uxSubmitLienSearchButton_Click(sender As Object, e As EventArgs) Handles uxSubmitLienSearchButton.Click
        ' Check and get the documents info
        Dim req As NextDealRequest = New NextDealRequest
        req.specificFeatureOnly = ckDigitalDocsonly.Checked
        req.documentList = New List(Of NextDealDocument)
        req.buyerInfo = New List(Of BuyerDetails)
        req.sellerInfo = New List(Of SellerDetails)

        Dim comboBox As GridViewComboBoxColumn = TryCast(uxAttachDocumentsGridView.Columns("DocType"), GridViewComboBoxColumn)
        ' Every checked row needs a document type before anything is uploaded.
        For Each record As GridViewRowInfo In uxAttachDocumentsGridView.Rows
            ' Cells(0) is the check column and Cells(4) the document type key.
            If record.Cells(0).Value <> 0 AndAlso Convert.ToString(record.Cells(4).Value) = String.Empty Then
                MsgBox("Please select document Type", MsgBoxStyle.Critical, Text)
                Exit Sub
            End If
        Next
        For Each record As GridViewRowInfo In uxAttachDocumentsGridView.Rows
            If record.Cells(0).Value <> 0 Then
                Dim documentId As Long = 0
                Dim doc As NextDealDocument = New NextDealDocument
                If docsInCloud Then
                    ' Determine if the document already exists in the cloud.
                    If record.Cells(3).Value = 0 Then
                        documentId = UploadDocument(record.Cells(2).Value)
                        ' A failed upload skips the row and leaves it ticked, so it can be sent
                        ' again.
                        If documentId = 0 Then Continue For
                        doc.documentID = documentId
                        doc.documentType = record.Cells(4).Value()
                        doc.docTypeName = comboBox.GetLookupValue(doc.documentType)
                        ' Storing the new ID lets a later submit of the same row reuse it instead
                        ' of uploading again; unticking marks the row as sent.
                        record.Cells(3).Value = documentId
                        record.Cells(0).Value = 0
                    Else
                        ' Document already exists in the cloud. Set documentId for reference.
                        documentId = CType(record.Cells(3).Value, Long)
                        doc.documentID = documentId
                        doc.documentType = record.Cells(4).Value()
                        doc.docTypeName = comboBox.GetLookupValue(doc.documentType)
                        record.Cells(0).Value = 0
                    End If
                Else ' local agent scenario where docs are stored in windows folders
                    ' Without cloud storage, every ticked row is uploaded again, even if Cells(3)
                    ' already holds an ID.
                    documentId = UploadDocument(record.Cells(2).Value)
                    If documentId = 0 Then Continue For
                    doc.documentID = documentId
                    doc.documentType = record.Cells(4).Value()
                    doc.docTypeName = comboBox.GetLookupValue(doc.documentType)
                    record.Cells(3).Value = documentId
                    record.Cells(0).Value = 0
                End If
                req.documentList.Add(doc)
            End If

        Next
        req.ClientID = clientId
        req.CCMasterID = ccMasterId
        req.emailAddress = creds.userName
        req.partner = partner
        req.updateOrSubmit = "Submit"

        ' Add the order if any
        req.orderID = orderID
        ' An order found by _ordersThread turns this request into an update of that order.
        If orderID <> String.Empty Then
            req.updateOrSubmit = "Update"
        End If

        ' Add buyer info
        For Each item As Telerik.WinControls.UI.ListViewDataItem In uxBuyersListBox.Items
            If item.CheckState = Enumerations.ToggleState.On Then
                ' BSORDER is used as a 1-based position in buyers, so a tag of 2 reads buyers(1).
                ' This only lines up when the buyer records arrived in BSORDER order starting at 1
                ' with no gaps; sellers below follow the same rule.
                Dim buyer = buyers(CInt(item.Tag) - 1)
                Dim buyerInfo As New BuyerDetails
                buyerInfo.buyerFirstName = buyer.BSFIRST
                buyerInfo.buyerLastName = buyer.BSLASTNAME
                buyerInfo.buyerOrder = buyer.BSORDER
                buyerInfo.emailAddress = buyer.BSEMAIL1
                req.buyerInfo.Add(buyerInfo)
            End If
        Next

        ' Add Seller info
        For Each item As Telerik.WinControls.UI.ListViewDataItem In uxSellersListBox.Items
            If item.CheckState = Enumerations.ToggleState.On Then
                Dim seller = sellers(CInt(item.Tag) - 1)
                Dim sellerInfo As New SellerDetails
                sellerInfo.sellerFirstName = seller.BSFIRST
                sellerInfo.sellerLastName = seller.BSLASTNAME
                sellerInfo.sellerOrder = seller.BSORDER
                sellerInfo.emailAddress = seller.BSEMAIL1
                req.sellerInfo.Add(sellerInfo)
            End If
        Next

        ' Documents are uploaded before this call, so an error reply leaves them uploaded with
        ' their rows unticked and IDs stored.
        Dim response As NextDealResponse = Newtonsoft.Json.JsonConvert.DeserializeObject(Of NextDealResponse)(APIFunctions.CallBrariZaAPI(WebMethods.POSTMethod, "Client/NextDeal/DigitalDocs/SendDigitalDocs", Newtonsoft.Json.JsonConvert.SerializeObject(req)))
        If response.hasErrors Then
            MsgBox(response.errorDescription, vbCritical, Text)
            Exit Sub
        End If
        If orderID = String.Empty Then
            MsgBox("Order placed successfully!", MsgBoxStyle.Information, Text)
        Else
            MsgBox("Order updated successfully!", MsgBoxStyle.Information, Text)
        End If
        ' Reloads orders so orderID and the link button reflect the order just placed; if a load
        ' is already running, this refresh is skipped.
        If Not _ordersThread.IsBusy Then
            _ordersThread.RunWorkerAsync()
        End If

        If Not String.IsNullOrEmpty(response.nextDealURL) Then
            ' Opens the returned link with the shell's default handler; if that throws,
            ' iExplore.exe is launched with the URL instead.
            Dim params As ProcessStartInfo = New ProcessStartInfo(response.nextDealURL)
            params.UseShellExecute = True
            params.Verb = "open"
            Try
                Process.Start(params)
            Catch
                Process.Start("iExplore.exe", response.nextDealURL)
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Replaces credsCollab with the object the helper returns, then shows its user name.
    ''' </summary>
    Private Sub btnCredentials_Click(sender As Object, e As EventArgs) Handles btnCredentials.Click
        ' Change the credentials being used by the partner's integration.
        credsCollab = HelperFunctions.ChangeCollaborationCredentials(clientId, creds, credsCollab, "NextDeal")

        uxPartnerLogin.Text = credsCollab.Credential.CollabUserName

    End Sub

    Private Sub btnNextDealURI_Click(sender As Object, e As EventArgs) Handles btnNextDealURI.Click
        ' Tag is set from the latest order's NextDealURI in the orders handler; the button stays
        ' hidden until then.
        If Not String.IsNullOrEmpty(btnNextDealURI.Tag.ToString) Then
            Dim params As ProcessStartInfo = New ProcessStartInfo(btnNextDealURI.Tag.ToString)
            params.UseShellExecute = True
            params.Verb = "open"
            Try
                Process.Start(params)
            Catch ex As Exception
                Process.Start("iExplore.exe", btnNextDealURI.Tag.ToString)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Cancelling while a worker runs keeps its completed handler from writing to controls of a
    ''' closed form; the user must close again once the work ends.
    ''' </summary>
    Private Sub frmNExtDeal_Closing(sender As Object, e As ComponentModel.CancelEventArgs) Handles Me.Closing
        ' Background threads may be active. Allow a thread that is currently active to complete.
        If _bsThread.IsBusy OrElse _ordersThread.IsBusy OrElse _propertyThread.IsBusy OrElse _savedDocumentsThread.IsBusy Then
            e.Cancel = True
        End If
    End Sub

    Private Sub uxAttachDocumentsGridView_CellEditorInitialized(sender As Object, e As GridViewCellEventArgs) Handles uxAttachDocumentsGridView.CellEditorInitialized
        ' change the dropdown list length
        If e.ActiveEditor.GetType() Is GetType(RadDropDownListEditor) Then
            Dim editor As RadDropDownListEditor = TryCast(e.ActiveEditor, RadDropDownListEditor)
            'Modify the minimum size of the dropdown.
            If editor IsNot Nothing Then
                CType(editor.EditorElement, RadDropDownListEditorElement).DropDownMinSize = New Size(300, 300)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Copies the document held under client and file ID -1000 into this client and file with the
    ''' metadata below, and keeps the returned ID in triggerDocId so the grid can tick that row.
    ''' </summary>
    Private Sub SaveTriggerDocument(clientId As Integer, ccMasterId As Long)
        ' Copy the trigger document into the cloud.
        Dim doc As ccLink.tblDocument = New ccLink.tblDocument()
        doc.Active = True

        ' The followings ARE needed
        doc.DocumentName = "Close File Trigger.pdf"
        doc.DocumentType = "Close File Document"
        doc.CCMasterId = -1000
        doc.DocumentExtn = "pdf"
        doc.StorageID = 0
        doc.CreatedBy = creds.userName
        doc.UploadedByUsername = args(3)
        triggerDocId = HelperFunctions.CopyDocumentToNewClient(-1000, -1000, clientId, ccMasterId, doc, creds.userName)

    End Sub

    ''' <summary>
    ''' Reloads the grid so the new trigger document appears and is ticked by the saved-documents
    ''' completion handler; if a load is already running, the reload is skipped.
    ''' </summary>
    Private Sub uxCreateTriggerDocument_Click(sender As Object, e As EventArgs) Handles uxCreateTriggerDocument.Click
        SaveTriggerDocument(clientId, ccMasterId)
        If Not _savedDocumentsThread.IsBusy Then
            _savedDocumentsThread.RunWorkerAsync()
        End If
    End Sub
End Class
