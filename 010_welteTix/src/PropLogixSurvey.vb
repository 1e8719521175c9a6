' Collects a survey order for one closing file and posts it to a web API through CallBrariZaAPI.
' On load the form reads two critical-date settings from Options.xml and sets the need-by and
' closing dates from the file's master record. It then starts four background workers: property
' address, lookup lists for the drop-downs, the partner's existing orders, and saved attachments.
' Each worker's completion handler fills its controls on the UI thread. On submit, certified
' parties are checked and ticked attachments are uploaded or reused to collect document IDs before
' the order is posted and the order list is reloaded. The args array, creds and the ccm field are
' shared by all handlers and must be set before the form loads.
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports System.IO
Imports System.Net
Imports System.Threading
Imports System.Web.Script.Serialization
Imports welteTix.HelperFunctions
Imports dalreZa
Imports EASendMail
Imports MailBee.ImapMail
Imports Newtonsoft.Json
Imports Telerik.WinControls
Imports Telerik.WinControls.Data
Imports Telerik.WinControls.UI

Public Class PropLogixSurvey
    ''' <summary>
    ''' Element 0 is sent as ClientNo, element 1 (trimmed in most places) as FileNo, and element 2
    ''' is used as a folder path. At least three elements are needed.
    ''' </summary>
    Public args() As String
    ''' <summary>
    ''' Public status left for the caller to read. A failed submit sets it to "**ERROR**", and a
    ''' later successful submit does not set it back.
    ''' </summary>
    Public errorDesc As String = "**SUCCESS**"
    Public logo As Image = Nothing
    Public partner As String = String.Empty
    ''' <summary>
    ''' Read during load (userName), so it must be assigned before the form is shown.
    ''' </summary>
    Public creds As Models.Credentials.LinkCredentials = Nothing
    Public credsCollab As Models.Credentials.StoredCredentialResponse = Nothing
    Public docsInCloud As Boolean = False
    ''' <summary>
    ''' Attachment list bound to the attachments grid. The saved-documents worker replaces it, and
    ''' the file dialog handler adds to it.
    ''' </summary>
    Private _docs As New List(Of AttachDocuments)
    Public ccMasterId As Long = 0
    Public clientId As Integer = 0
    Public dbEngine As DbRoutines = Nothing
    Dim bEmail As String = String.Empty
    Dim sEmail As String = String.Empty
    Public PropLogixSelection As Integer = 0
    Public productTypes As Dictionary(Of String, String)
    ''' <summary>
    ''' Of the five workers declared here, four are started on load and one, _orderTypesPropLogix,
    ''' is never started. RunWorkerAsync throws on a busy worker, which is why later restarts check
    ''' IsBusy first.
    ''' </summary>
    Private WithEvents _orderTypesPropLogix As New System.ComponentModel.BackgroundWorker
    Private WithEvents _lienSearchDocuments As New System.ComponentModel.BackgroundWorker
    Private WithEvents _savedDocumentsThread As New ComponentModel.BackgroundWorker
    Private WithEvents _propertyThread As New System.ComponentModel.BackgroundWorker
    Private WithEvents _InitializeThread As New System.ComponentModel.BackgroundWorker
    ''' <summary>
    ''' Maps certified-party display text to its code. It stays Nothing until the lookup worker
    ''' succeeds, and the certification handlers read it in reverse, by code.
    ''' </summary>
    Private certparty As Dictionary(Of String, String)
    ''' <summary>
    ''' Filled once by GetCcMaster and used to prefill certified-party names.
    ''' </summary>
    Private ccm As welteTix.ccLink.CCMASTER
    ''' <summary>
    ''' Filled by the lookup worker and sent unchanged as part of the order request.
    ''' </summary>
    Private mortgageTypes As Dictionary(Of String, String)

    Private Sub PropLogixSurvey_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Using New WaitCursor
            Try
                PictureBox1.SizeMode = PictureBoxSizeMode.Normal
                PictureBox1.Image = logo
                ' The window title shows the partner and the trimmed file number.
                Me.Text = "Services Gateway - Survey (" + partner + ") - " + args(1).Trim

                ' The partner-login controls in the toolbar are shown only when collaboration
                ' credentials were passed in.
                btnCredentials.Visible = Not credsCollab Is Nothing
                ToolTip1.SetToolTip(btnCredentials, "View/Update Credentials")
                uxUserLabel.Text = "Closers' Link User:"
                uxUser.Text = creds.userName
                uxDocsInCloud.Text = docsInCloud.ToString
                uxDocsInCloudLabel.Visibility = ElementVisibility.Collapsed
                CommandBarSeparator1.Visibility = ElementVisibility.Collapsed
                uxDocsInCloud.Visibility = ElementVisibility.Collapsed

                If btnCredentials.Visible = False Then

                    uxPartnerLoginSep.Visibility = ElementVisibility.Collapsed
                    uxPartnerLoginLabel.Visibility = ElementVisibility.Collapsed
                    uxPartnerLogin.Visibility = ElementVisibility.Collapsed

                Else
                    uxPartnerLogin.Text = credsCollab.Credential.CollabUserName
                End If

                PictureBox1.SizeMode = PictureBoxSizeMode.Normal
                PictureBox1.Image = logo

                ' Defaults in days. An XML value replaces a default only when the node exists and
                ' is neither empty nor "0".
                Dim defaultCriticalDateDays = 3
                Dim defaultCriticalDateDaysAfterOrderDate = 5
                Dim nodeList As Xml.XmlNode
                Dim xmlDoc = New Xml.XmlDocument
                ' The last six characters of args(2) are dropped and Options.xml is read from the
                ' folder that remains. The path is upper-cased first, and args(2) must be at least
                ' six characters long or Substring throws. Any exception in this load ends it, and
                ' the outer Catch shows the error.
                xmlDoc.Load(args(2).ToUpper.Substring(0, args(2).Length - 6) & "\Options.xml")
                nodeList = xmlDoc.DocumentElement.SelectSingleNode("/CompanyOptions/CriticalDateDays")
                If Not nodeList Is Nothing Then
                    If nodeList.InnerText <> "0" AndAlso nodeList.InnerText <> String.Empty Then
                        ' The text is converted to the inferred Integer type, so non-numeric text
                        ' throws and ends the load in the outer Catch.
                        defaultCriticalDateDays = nodeList.InnerText
                    End If
                End If

                nodeList = Nothing
                nodeList = xmlDoc.DocumentElement.SelectSingleNode("/CompanyOptions/CriticalDateDaysAfterOrderDate")
                If Not nodeList Is Nothing Then
                    If nodeList.InnerText <> "0" AndAlso nodeList.InnerText <> String.Empty Then
                        defaultCriticalDateDaysAfterOrderDate = nodeList.InnerText
                    End If
                End If

                Dim ccmstrDal = New CcMasterDAL(args(2), dbEngine)
                ' This local record only sets the dates below. The ccm field used by the
                ' certification grid is filled separately by GetCcMaster.
                Dim ccm = ccmstrDal.GetRecord(args(1).Trim())


                If Not ccm Is Nothing Then
                    If ccm.CLOSEDATE.HasValue Then
                        Dim closeDate = ccm.CLOSEDATE.Value
                        ' Example: with CriticalDateDays at its default of 3, a closing date D
                        ' gives a need-by date of D minus 3 days.
                        uxNeedBy.Value = closeDate.AddDays(-defaultCriticalDateDays)
                        uxClosingDate.Value = closeDate
                    Else
                        ' Without a closing date, both pickers get today plus the after-order-date
                        ' days, which is 5 days by default.
                        uxNeedBy.Value = Now.AddDays(defaultCriticalDateDaysAfterOrderDate)
                        uxClosingDate.Value = Now.AddDays(defaultCriticalDateDaysAfterOrderDate)
                    End If

                    If ccm.REFINANCE.HasValue Then
                        uxisRefinance.Checked = ccm.REFINANCE.Value
                    End If
                Else
                    ' With no master record, only the need-by date is set and the closing date
                    ' keeps its designer value.
                    uxNeedBy.Value = Now.AddDays(defaultCriticalDateDaysAfterOrderDate)
                End If

                Try
                    ' The four workers run concurrently. The waiting bar started here is stopped
                    ' by whichever of the lookup or order-list completions runs first.
                    _propertyThread.RunWorkerAsync()
                    uxFilesWaitingBar.StartWaiting()
                    uxFilesWaitingBar.Visible = True
                    _InitializeThread.RunWorkerAsync()
                    _lienSearchDocuments.RunWorkerAsync()
                    _savedDocumentsThread.RunWorkerAsync()

                    GetCcMaster()

                    '-------------------------Adding Default available to drop downs----------------------


                    uxSchedBFileName.Items.Add("-- Please Select --")
                    ' Index 0 is a placeholder. Submit treats index 0 as "no file chosen", and the
                    ' title-commitment check looks for its "Please Select" text.
                    uxTitleCommitFileName.Items.Add("-- Please Select --")
                    uxTableAfilename.Items.Add("-- Please Select --")
                    uxSchedBFileName.SelectedIndex = 0
                    uxTitleCommitFileName.SelectedIndex = 0
                    uxTableAfilename.SelectedIndex = 0


                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try


            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End Using
    End Sub
    Private Sub uxUploadDocumentsButton_Click(sender As Object, e As EventArgs) Handles uxUploadDocumentsButton.Click
        ' args(2) is joined directly to the folder name with no separator added, so it is expected
        ' to end with one.
        DocumentsBrowse(OpenFileDialog1, args(2) & "Archive Documents\" & ValidFileName(args(1)).Trim)
    End Sub
    Private Sub OpenFileDialog1_FileOk(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles OpenFileDialog1.FileOk
        _docs = DocumentsSelected(OpenFileDialog1, _docs)
        uxAttachDocumentsGridView.TableElement.BeginUpdate()
        uxAttachDocumentsGridView.SortDescriptors.Clear()
        uxAttachDocumentsGridView.SortDescriptors.Add(New SortDescriptor("DocName", System.ComponentModel.ListSortDirection.Ascending))
        uxAttachDocumentsGridView.EnableSorting = True
        ' Clearing the source first makes the grid rebind even when DocumentsSelected returns the
        ' same list object.
        uxAttachDocumentsGridView.DataSource = Nothing
        uxAttachDocumentsGridView.DataSource = _docs
        If (_docs.Count > 0) Then
            ' ChildRows(0) exists only when the list is non-empty, hence the count check.
            uxAttachDocumentsGridView.ChildRows(0).IsCurrent = True
        End If
        uxAttachDocumentsGridView.TableElement.EndUpdate()
        ResizeGridColumns(uxAttachDocumentsGridView)
    End Sub
    Private Sub uxAttachDocumentsGridView_CommandCellClick(sender As Object, e As GridViewCellEventArgs) Handles uxAttachDocumentsGridView.CommandCellClick
        ' Clicking any command cell in the attachments grid deletes its row.
        uxAttachDocumentsGridView.Rows(e.RowIndex).Delete()
    End Sub
    ''' <summary>
    ''' Shows the upload dialog modally, then looks up the new document's ID by its bare file name
    ''' under this client and file. Returns 0 when the lookup or dialog throws, and callers treat 0
    ''' as a failed upload.
    ''' </summary>
    Private Function UploadDocument(ByVal docName As String) As Int64
        Dim documentId As Int64 = 0
        Try

            Using dialog As RadForm1 = New RadForm1()
                dialog.creds = creds
                dialog.uploadDocumentFullName = docName
                dialog.ccMasterId = ccMasterId
                dialog.clientId = clientId
                dialog.ShowDialog()
            End Using

            documentId = GetDocumentIdByName(args(0), args(1).Trim, Path.GetFileName(docName), creds.userName, creds.userPassword)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        Return documentId
    End Function
    Private Sub _InitializeThread_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles _InitializeThread.DoWork
        ' Runs off the UI thread. An exception here reaches the completion handler as e.Error
        ' rather than being shown directly.
        e.Result = JsonConvert.DeserializeObject(Of PropLogixSurveyReq)(CallBrariZaAPI(WebMethods.GETMethod, "/User/Survey/PropLogix/GetSurveyData?email=" + Uri.EscapeDataString(creds.userName) + "&ClientID=" & clientId, ""))
    End Sub
    Private Sub _InitializeThread_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles _InitializeThread.RunWorkerCompleted
        ' If DoWork threw, its error is shown; reading e.Result would raise it again.
        If e.Error IsNot Nothing Then
            MsgBox(e.Error.Message, MsgBoxStyle.Critical, Me.Text)
        ElseIf Not e.Result Is Nothing Then
            Dim data = CType(e.Result, PropLogixSurveyReq)
            If data.success Then
                ' Each drop-down shows the dictionary key and stores its value, so
                ' SelectedItem.Value at submit is the code rather than the text.
                uxSurveyType.DisplayMember = "Key"
                uxSurveyType.ValueMember = "Value"
                uxSurveyType.DataSource = data.surveyType

                uxSurveyPurpose.DisplayMember = "Key"
                uxSurveyPurpose.ValueMember = "Value"
                uxSurveyPurpose.DataSource = data.surveyPurpose

                uxElevCert.DisplayMember = "Key"
                uxElevCert.ValueMember = "Value"
                uxElevCert.DataSource = data.elevationCert

                mortgageTypes = data.mortgageType

                ' Column 0 of the certifications grid is the party-type combo. Its dictionary is
                ' also kept in certparty to turn a chosen code back into its name.
                Dim col As GridViewComboBoxColumn = uxCertifications.Columns.Item(0)
                col.DisplayMember = "Key"
                col.ValueMember = "Value"
                col.DataSource = data.certifiedparty
                certparty = data.certifiedparty

            Else
                MsgBox(data.ErrorMessage, MsgBoxStyle.Critical, Me.Text)
            End If

        End If
        ' Runs whether the call failed, returned nothing or succeeded, so the bar never stays
        ' spinning on an error.
        uxFilesWaitingBar.StopWaiting()
        uxFilesWaitingBar.Visible = False
    End Sub

    Private Sub _lienSearchDocuments_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles _lienSearchDocuments.DoWork
        Dim orders As Object
        Dim wRequest As WebRequest = Nothing
        Try
            wRequest = WebRequest.Create(MakeRequestPath("User/Survey/GetSurveyDocumentsByPartner"))

            ' Seeded with an empty list so a failure after this point still binds an empty grid. A
            ' failure before it leaves Nothing.
            orders = New List(Of welteTix.ccLink.tblSurvey)

            wRequest.Method = "POST"
            ' Timeout of 60000 ms, or 60 seconds, for the request and the response.
            wRequest.Timeout = 60000
            wRequest.ContentType = "application/json"


            'Create the model before
            Dim req = New SurveyGetDocumentsRequest With
            {
                .ClientNo = args(0),
                .FileNo = args(1).Trim,
                .SurveyPartner = partner,
            .EmailID = creds.userName
            }
            ' This one partner value is replaced before sending, so that partner's form lists the
            ' same survey partner's orders.
            If partner = "ProLienSearch" Then
                req.SurveyPartner = "PropLogix"
            End If



            ' MaxJsonLength lifts the serializer's size cap, which matters for large order lists
            ' deserialized below with the same instance.
            Dim javaScript As New JavaScriptSerializer With {.MaxJsonLength = Integer.MaxValue}
            Dim jsonData1 As String = javaScript.Serialize(req)

            Dim postBytes As Byte() = System.Text.Encoding.UTF8.GetBytes(jsonData1)
            ' The length is in UTF-8 bytes, not characters: a name with one accented letter adds
            ' one extra byte.
            wRequest.ContentLength = postBytes.Length

            Using requestStream As IO.Stream = wRequest.GetRequestStream()
                requestStream.Write(postBytes, 0, postBytes.Length)
            End Using
            Using responseReader As IO.StreamReader = New IO.StreamReader(wRequest.GetResponse().GetResponseStream())
                Dim responseData As String = responseReader.ReadToEnd()
                orders = javaScript.Deserialize(Of List(Of welteTix.ccLink.tblLienSearch))(responseData)
            End Using
        Catch ex As Exception
            ' Errors go only to the console, and the grid simply shows the seeded empty list.
            Console.WriteLine(ex.Message)
        End Try
        e.Result = orders
    End Sub
    Private Sub _lienSearchDocuments_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles _lienSearchDocuments.RunWorkerCompleted
        uxLienSearchDocumentsGridView.Columns("PartnerOrderId").IsVisible = True
        uxLienSearchDocumentsGridView.Columns("Hold").IsVisible = False
        uxLienSearchDocumentsGridView.TableElement.BeginUpdate()
        ' With auto-generation off, only the columns defined on the grid appear, whatever
        ' properties the orders carry.
        uxLienSearchDocumentsGridView.AutoGenerateColumns = False
        uxLienSearchDocumentsGridView.DataSource = e.Result
        Dim ex = New ExpressionFormattingObject("MyCondition", "Documentname = string.empty", False)
        ex.Enabled = False

        ex.CellBackColor = Color.SkyBlue
        uxLienSearchDocumentsGridView.Columns("View").ConditionalFormattingObjectList.Add(ex)
        ' e.Result is late-bound, and AndAlso keeps Count from being read on Nothing.
        If Not e.Result Is Nothing AndAlso e.Result.Count > 0 Then
            uxLienSearchDocumentsGridView.ChildRows(0).IsCurrent = True
        End If
        uxLienSearchDocumentsGridView.TableElement.EndUpdate()
        ResizeGridColumns(uxLienSearchDocumentsGridView)
        uxFilesWaitingBar.StopWaiting()
        uxFilesWaitingBar.Visible = False
    End Sub

    Private Sub _savedDocumentsThread_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles _savedDocumentsThread.DoWork
        ' The list is assigned here on the worker thread and bound only in the completion handler
        ' on the UI thread.
        _docs = HelperFunctions.GetSavedDocuments(clientId, ccMasterId, args(2), args(1).Trim, docsInCloud, Nothing)

    End Sub

    Private Sub _savedDocumentsThread_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles _savedDocumentsThread.RunWorkerCompleted
        uxAttachDocumentsGridView.TableElement.BeginUpdate()
        uxAttachDocumentsGridView.SortDescriptors.Clear()
        uxAttachDocumentsGridView.SortDescriptors.Add(New SortDescriptor("DocName", System.ComponentModel.ListSortDirection.Ascending))
        uxAttachDocumentsGridView.EnableSorting = True
        uxAttachDocumentsGridView.DataSource = _docs
        If (_docs.Count > 0) Then
            uxAttachDocumentsGridView.ChildRows(0).IsCurrent = True
        End If
        uxAttachDocumentsGridView.TableElement.EndUpdate()
        ResizeGridColumns(uxAttachDocumentsGridView)
    End Sub

    Private Sub _propertyThread_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles _propertyThread.DoWork
        Dim dal = New PropertyDAL(args(2), dbEngine)
        ' Asks the property DAL for record 1 of the trimmed file number.
        Dim prop = dal.GetRecord(args(1).Trim, 1)
        e.Result = prop
    End Sub

    Private Sub _propertyThread_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles _propertyThread.RunWorkerCompleted
        Try
            ' Members are late-bound on e.Result. A missing record or a worker error throws here,
            ' and the empty Catch leaves the address boxes unchanged.
            uxStreetTextBox.Text = e.Result.PROPSTREET
            uxCityTextBox.Text = e.Result.PROPCITY
            uxStateTextBox.Text = e.Result.PROPSTATE
            uxZipTextBox.Text = e.Result.PROPZIP
            uxCountyTextBox.Text = e.Result.PROPCOUNTY
            uxParcelIdTextBox.Text = e.Result.PARCELID
        Catch ex As Exception

        End Try
    End Sub
    Private Sub UxCertifications_CellValueChanged(sender As Object, e As GridViewCellEventArgs) Handles uxCertifications.CellValueChanged

        ' Only a change of party type (column 0) prefills the name column.
        If e.Column.Index = 0 Then
            ' Reverse lookup by code. With no match, the default pair has a Nothing key, which If
            ' turns into "", so Case Else clears the name.
            Dim keyvaluepair = certparty.Where(Function(i) i.Value = e.Row.Cells(0).Value).FirstOrDefault
            ' Keys are compared in lower case, so "Buyer" and "buyer" both match.
            Select Case If(keyvaluepair.Key, String.Empty).ToLower
                Case "buyer"
                    e.Row.Cells(1).Value = ccm.BNAMES
                Case "lender"
                    e.Row.Cells(1).Value = ccm.LENDNAME
                Case "underwriter"
                    Dim UwCodesDir As String = String.Empty
                    ' Underwriter codes are read from an UNDERWRITERS folder found with the same
                    ' six-character trim used for Options.xml.
                    UwCodesDir = args(2).ToUpper.Substring(0, args(2).Length - 6) & "\UNDERWRITERS\"
                    Dim uwDal = New UwCodesDAL(UwCodesDir, dbEngine)
                    e.Row.Cells(1).Value = uwDal.GetUwName(ccm.UWCODE)

                Case "closingorescrowagent"
                    e.Row.Cells(1).Value = ccm.SETLAGENT
                Case Else
                    e.Row.Cells(1).Value = String.Empty
            End Select

        End If

    End Sub

    ''' <summary>
    ''' Loads the record once. Later calls keep the first record, and the key here is args(1)
    ''' untrimmed.
    ''' </summary>
    Private Sub GetCcMaster()
        If ccm Is Nothing Then
            Dim ccmasterdal = New CcMasterDAL(args(2), dbEngine)
            ccm = ccmasterdal.GetRecord(args(1))
        End If
    End Sub
    ''' <summary>
    ''' The steps run in this order: title-commitment check, certified-party check, file-name
    ''' capture, document upload, then the request. Any validation failure exits before anything is
    ''' uploaded.
    ''' </summary>
    Private Sub UxGetSurvey_Click(sender As Object, e As EventArgs) Handles uxGetSurvey.Click
        Dim req As New SurveySearchOrderRequest
        Dim certifiations As New List(Of IntegrationSurveyCertification)

        If uxTitleComitReview.Value Then
            If uxTitleCommitFileName.Text.Contains("Please Select") Then
                MsgBox("Please select a document for Title Commitment", MsgBoxStyle.Critical, Me.Text)
                Exit Sub
            End If

        End If

        For Each row In uxCertifications.Rows
            Dim cert = New IntegrationSurveyCertification
            ' Rows without a party type are skipped. A type without a name stops the whole submit
            ' and names the party by its display key.
            If row.Cells(0).Value <> String.Empty Then
                If row.Cells(1).Value = String.Empty Then
                    MsgBox("Please enter Name for Certified Party - " & certparty.FirstOrDefault(Function(i) i.Value = row.Cells(0).Value).Key)
                    Exit Sub
                End If
                cert.CertifiedPartyType = row.Cells(0).Value
                cert.CertifiedParty = row.Cells(1).Value
                certifiations.Add(cert)
            End If
        Next

        ' The file names are read before the upload loop: unticking a document there takes its
        ' name out of these lists.
        Dim titleCommitFile As String = If(uxTitleCommitFileName.SelectedIndex <> 0, uxTitleCommitFileName.Text, Nothing)
        Dim schedBFile As String = If(uxSchedBFileName.SelectedIndex <> 0, uxSchedBFileName.Text, Nothing)
        Dim tableAFile As String = If(uxTableAfilename.SelectedIndex <> 0, uxTableAfilename.Text, Nothing)
        Dim docuemntids = New List(Of Long)
        For Each documents In uxAttachDocumentsGridView.Rows
            ' Column 0 is the tick. Outside the cloud every ticked row is uploaded; in the cloud
            ' only rows without a DocumentId are uploaded, and the rest reuse their stored ID.
            If documents.Cells(0).Value <> 0 Then
                '1st the Documetn Id
                Dim docId As Long = 0
                If docsInCloud Then
                    If documents.Cells("DocumentId").Value = 0 Then
                        docId = UploadDocument(documents.Cells("Path").Value)
                        ' A failed upload skips the row and leaves it ticked. Example: three
                        ' ticked rows where the second fails send two IDs.
                        If docId = 0 Then Continue For
                        docuemntids.Add(docId)
                        documents.Cells("DocumentId").Value = docId
                        documents.Cells(0).Value = 0
                    Else
                        docId = documents.Cells("DocumentId").Value
                        docuemntids.Add(docId)
                        documents.Cells(0).Value = 0
                    End If

                Else
                    docId = UploadDocument(documents.Cells("Path").Value)
                    If docId = 0 Then Continue For
                    docuemntids.Add(docId)
                    documents.Cells("DocumentId").Value = docId
                    documents.Cells(0).Value = 0
                End If
            End If
        Next
        With req
            .EmailID = creds.userName

            .mortgageType = mortgageTypes
            .FileNo = args(1)
            .ClientNo = args(0)
            .NEedBy = uxNeedBy.Value
            ' The survey type is sent as a fixed code, while the chosen type's text goes in
            ' OrderTypeDescription.
            .surveyType = 16
            .otherSurveyType = txtOtherSurveyType.Text
            ' Both purpose and elevation certificate need a selected item, because
            ' SelectedItem.Value is read directly.
            .surveyPurpose = uxSurveyPurpose.SelectedItem.Value
            .RequestsElevationCertificate = uxElevCert.SelectedItem.Value
            .SurveyCertifications = certifiations
            .AccessInformation = txtSurveyNotes.Text
            .Notes = uxOtherComments.Text
            .TitleCommitmentReview = uxTitleComitReview.Value
            .isRushBorder = uxRushCheckBox.Checked
            .isRefinance = uxisRefinance.Checked
            If titleCommitFile IsNot Nothing Then
                .TitleCommitmentFileName = titleCommitFile
            End If
            If schedBFile IsNot Nothing Then
                .ScheduleBExceptionsFileName = schedBFile
            End If
            If tableAFile IsNot Nothing Then
                .TableAFIleName = tableAFile
            End If
            .documentIds = docuemntids
            .OrderTypeDescription = uxSurveyType.Text

        End With
        Dim res = JsonConvert.DeserializeObject(Of LienSearchOrderResponse)(CallBrariZaAPI(WebMethods.POSTMethod, "/User/Survey/PropLogix/SendSurveyOrderRequest", JsonConvert.SerializeObject(req)))
        ' A non-zero Result means failure and sets errorDesc. The order list is reloaded
        ' afterwards in either case.
        If res.Result <> 0 Then
            errorDesc = "**ERROR**"
            MessageBox.Show("Could not submit order." & vbCrLf & res.ErrorDescription)
        End If
        ' IsBusy is checked because RunWorkerAsync on a running worker throws.
        If Not _lienSearchDocuments.IsBusy Then
            uxFilesWaitingBar.StartWaiting()
            uxFilesWaitingBar.Visible = True
            _lienSearchDocuments.RunWorkerAsync()
        End If

    End Sub

    Private Sub UxSurveyType_SelectedIndexChanged(sender As Object, e As Telerik.WinControls.UI.Data.PositionChangedEventArgs) Handles uxSurveyType.SelectedIndexChanged
        ' Free text for the survey type is enabled only when the chosen type reads "other", in any
        ' letter case.
        If uxSurveyType.Text.ToLower = "other" Then
            txtOtherSurveyType.Enabled = True
        Else
            txtOtherSurveyType.Enabled = False
        End If

    End Sub

    Private Sub UxAttachDocumentsGridView_CellValueChanged(sender As Object, e As GridViewCellEventArgs) Handles uxAttachDocumentsGridView.CellValueChanged
        ' Ticking adds the document name (column 1) to all three file-name drop-downs, and
        ' unticking removes the first matching entry from each. Ticking the same name twice adds
        ' it twice.
        If e.ColumnIndex = 0 Then
            If e.Row.Cells(0).Value <> 0 Then
                uxTitleCommitFileName.Items.Add(e.Row.Cells(1).Value)
                uxSchedBFileName.Items.Add(e.Row.Cells(1).Value)
                uxTableAfilename.Items.Add(e.Row.Cells(1).Value)
            Else
                For Each item In uxTitleCommitFileName.Items
                    If item.Text = e.Row.Cells(1).Value Then
                        uxTitleCommitFileName.Items.Remove(item)
                        ' Leaving the loop right after Remove avoids continuing to enumerate a
                        ' collection that was just changed.
                        Exit For
                    End If
                Next
                For Each item In uxSchedBFileName.Items
                    If item.Text = e.Row.Cells(1).Value Then
                        uxSchedBFileName.Items.Remove(item)
                        Exit For
                    End If
                Next
                For Each item In uxTableAfilename.Items
                    If item.Text = e.Row.Cells(1).Value Then
                        uxTableAfilename.Items.Remove(item)
                        Exit For
                    End If
                Next
            End If

        End If

    End Sub

    Private Sub btnCredentials_Click(sender As Object, e As EventArgs) Handles btnCredentials.Click
        ' The dialog returns the updated credentials, and the lookup lists are then reloaded with
        ' them unless a reload is already running.
        credsCollab = ChangeCollaborationCredentials(clientId, creds, credsCollab, partner)
        uxPartnerLogin.Text = credsCollab.Credential.CollabUserName

        If Not _InitializeThread.IsBusy Then
            uxFilesWaitingBar.StartWaiting()
            uxFilesWaitingBar.Visible = True
            _InitializeThread.RunWorkerAsync()
        End If
    End Sub

    Private Sub uxLienSearchDocumentsGridView_CellFormatting(sender As Object, e As CellFormattingEventArgs) Handles uxLienSearchDocumentsGridView.CellFormatting
        Dim header = e.CellElement.ColumnInfo.Name
        Select Case header
            Case "Cancel"
                Dim row = e.Row
                ' The Cancel button is disabled for orders already canceled (either spelling) or
                ' held.
                If row.Cells("OrderStatus").Value = "Canceled" OrElse
                    row.Cells("OrderStatus").Value = "Cancelled" OrElse
                    row.Cells("OrderStatus").Value = "Held" OrElse
                    row.Cells("OrderStatus").Value = "Canceled" Then
                    e.CellElement.Enabled = False
                Else
                    e.CellElement.Enabled = True
                End If
        End Select
        ' The exact type test matches only command cells. Where the first child button has an
        ' image, its fill and border are hidden so only the image shows.
        If e.CellElement.GetType Is GetType(GridCommandCellElement) Then
            Dim img As GridCommandCellElement = TryCast(e.CellElement, GridCommandCellElement)
            If Not (img Is Nothing) Then
                If CType(e.CellElement.Children.Item(0), Telerik.WinControls.UI.RadButtonElement).Image IsNot Nothing Then
                    img.CommandButton.ButtonFillElement.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
                    img.CommandButton.BorderElement.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
                End If
            End If

        End If

    End Sub

    Private Sub uxLienSearchDocumentsGridView_CommandCellClick(sender As Object, e As GridViewCellEventArgs) Handles uxLienSearchDocumentsGridView.CommandCellClick
        Try
            Select Case e.Column.Name
                Case "Cancel"
                    ' Sends the order ID, ccMasterId, escaped email and client ID, then reloads
                    ' the order list to show the new status.
                    Dim res = JsonConvert.DeserializeObject(Of Boolean)(CallBrariZaAPI(WebMethods.GETMethod, $"user/Survey/PropLogix/CancelPropLogixOrder?OrderId={e.Row.Cells("OrderId").Value}&ccMasterID={ccMasterId}&email={Uri.EscapeDataString(creds.userName)}&ClientID={clientId.ToString}", ""))
                    If Not _lienSearchDocuments.IsBusy Then
                        uxFilesWaitingBar.StartWaiting()
                        uxFilesWaitingBar.Visible = True
                        _lienSearchDocuments.RunWorkerAsync()
                    End If
            End Select
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    Private Sub uxTitleComitReview_ValueChanged(sender As Object, e As EventArgs) Handles uxTitleComitReview.ValueChanged
        If uxTitleComitReview.Value Then
            ' The red asterisk marks the file name as required, matching the check made at submit
            ' while review is on.
            lblTitleComitFilename.Text = "<html>Title Commitment FileName<color=Red>*</html>"

        Else
            lblTitleComitFilename.Text = "<html>Title Commitment FileName</html>"
        End If
    End Sub
End Class
