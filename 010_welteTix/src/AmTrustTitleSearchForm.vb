' Orders a title search from a single underwriter partner for one file and shows the orders
' already placed for it. Load reads the file number and data path from args, loads company options
' and local records to prefill the due date and comments, then fills the drop-down lists with
' synchronous web GET calls. Two BackgroundWorkers fetch the saved documents and the existing
' orders off the UI thread, and their completion handlers bind the grids. Submitting checks the
' selected rows, base64-encodes the chosen documents, POSTs one JSON order and then restarts the
' order worker. errorDesc is shared status text: each step resets it to "**SUCCESS**" and changes
' it on failure, and the form refuses to close while either worker runs.
Imports System.ComponentModel
Imports System.Web.Script.Serialization
Imports System.IO
Imports System.Xml
Imports welteTix.Models.Credentials
Imports Telerik.WinControls
Imports Telerik.WinControls.UI
Imports Telerik.WinControls.Data

Public Class AmTrustTitleSearchForm

    ''' <summary>
    ''' Index 0 is sent as the client number, index 1 is the file number (usually trimmed), and
    ''' index 2 is the data path. Paths are built by appending folder names straight onto index 2,
    ''' so it is expected to end with a separator.
    ''' </summary>
    Public args() As String
    ''' <summary>
    ''' Holds the outcome of the most recent step that set it. Loads write "**Error**" and
    ''' submission writes "**ERROR**", so callers that compare this value see two different casings.
    ''' </summary>
    Public errorDesc As String = "**SUCCESS**"
    Public logo As Image = Nothing
    ''' <summary>
    ''' Sent as TitleSearchPartner when orders are loaded, passed to the child dialogs, and used to
    ''' choose the branch in the Refresh cell formatting. The default value falls to that Select's
    ''' Case Else.
    ''' </summary>
    Public partner As String = "Amtrust"
    ''' <summary>
    ''' Load, every list request and the order submission read userName without a null check, so
    ''' this must be set before the form is shown. userName is sent as the emailAddress parameter.
    ''' </summary>
    Public creds As LinkCredentials = Nothing
    ''' <summary>
    ''' When this is Nothing, Load hides the credentials button and the partner-login fields on the
    ''' command bar.
    ''' </summary>
    Public credsCollab As StoredCredentialResponse = Nothing
    ''' <summary>
    ''' True reads document bytes through the API and False reads them from the file's local archive
    ''' folder. It is also passed to the saved-documents loader and to the notes dialog.
    ''' </summary>
    Public docsInCloud As Boolean = False
    ''' <summary>
    ''' Replaced in two places: by the saved-documents worker on a background thread, and by FileOk
    ''' when the user adds files. Each time, the grid is rebound to the new list.
    ''' </summary>
    Private _docs As List(Of AttachDocuments) = New List(Of AttachDocuments)
    Private _widestOrderTypes As Integer = 0
    Public ccMasterId As Long = 0
    Public clientId As Integer = 0
    Public dbEngine As DbRoutines = Nothing

    ''' <summary>
    ''' Filled once in Load and never refreshed. Its Count appears in the text of the Refresh
    ''' command column, and the cell formatting reads that Count, so this field must be set before
    ''' the order grid formats any Refresh cell.
    ''' </summary>
    Private refreshResponses() As ccLink.tblTitlePartnerResponse = Nothing
    Private _clientFeatures As ClientFeaturesAndUpdatesOnLaunch = Nothing
    ''' <summary>
    ''' Loaded in Load before the list requests. Its PROPSTATE, converted to state initials, is the
    ''' stateCode for the product, property-type and transaction-type queries.
    ''' </summary>
    Private entProperty As ccLink.PROPERTY
    Private entCcMaster As ccLink.CCMASTER

    ''' <summary>
    ''' A BackgroundWorker throws if RunWorkerAsync is called while it is still busy, so every caller
    ''' that starts these workers checks IsBusy first.
    ''' </summary>
    Private WithEvents _savedDocumentsThread As New BackgroundWorker()
    ''' <summary>
    ''' Loads the list of placed orders. The list is handed from DoWork to the UI thread through
    ''' e.Result.
    ''' </summary>
    Private WithEvents _titleSearchDocsThread As New BackgroundWorker()

    ''' <summary>
    ''' Set only when the file record has a CLOSEDATE. Otherwise it keeps the Date default.
    ''' </summary>
    Private _closingDate As Date

    ''' <summary>
    ''' Runs the setup in a fixed order: feature check, credential display, partner responses,
    ''' options file, local records, due date, comments, then the partner screen and the four list
    ''' loads. Any exception shows a message and sets errorDesc, but the form stays open with
    ''' whatever was filled before the failure.
    ''' </summary>
    Private Sub AmTrustTitleSearchForm_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        Using New WaitCursor
            Try
                PictureBox1.SizeMode = PictureBoxSizeMode.Normal
                PictureBox1.Image = My.Resources.amtrust_logo_250

                Me.Text = "Services Gateway - Title Search (" & partner & ") - " & args(1).Trim()
                errorDesc = "**SUCCESS**"

                _clientFeatures = APIFunctions.GetClientFeaturesAndUpdatesOnLaunch(clientId, True)
                ' A missing feature response closes the form. The rest of the setup is skipped.
                If _clientFeatures Is Nothing Then
                    Me.Close()
                    Exit Sub
                End If

                btnCredentials.Visible = If(credsCollab Is Nothing, False, True)
                ToolTip1.SetToolTip(btnCredentials, "View/Update Credentials")

                uxUser.Text = creds.userName
                uxUserLabel.Text = "Closers' Link User:"

                uxDocsInCloud.Text = docsInCloud.ToString()
                uxDocsInCloudLabel.Visibility = ElementVisibility.Collapsed
                CommandBarSeparator1.Visibility = ElementVisibility.Collapsed
                uxDocsInCloud.Visibility = ElementVisibility.Collapsed

                If credsCollab Is Nothing Then
                    uxPartnerLoginSep.Visibility = ElementVisibility.Collapsed
                    uxPartnerLoginLabel.Visibility = ElementVisibility.Collapsed
                    uxPartnerLogin.Visibility = ElementVisibility.Collapsed
                Else
                    uxPartnerLogin.Text = credsCollab.Credential.CollabUserName
                End If

                ' Fetched before any grid data is bound. The Reset update makes the order grid
                ' format its cells again, so the Refresh text picks up the new count.
                Using closers = New ccLink.TelteNexClient
                    refreshResponses = closers.GetTitlePartnerResponseByCCMasterID(ccMasterId, clientId)
                    uxTitleSearchDocumentsGridView.TableElement.Update(Telerik.WinControls.UI.GridUINotifyAction.Reset)
                End Using

                Dim criticalDateDays As Integer = 3
                Dim criticalDateAfterOrderDays As Integer = 5
                Dim node As XmlNode
                Dim options As New XmlDocument
                ' Upper-cases the data path, drops its last six characters and appends a backslash
                ' and Options.xml. For example, a 16-character path keeps its first 10 characters.
                ' Substring uses the original length, and a path shorter than six characters
                ' throws, which lands in the Catch below.
                options.Load(args(2).ToUpper().Substring(0, args(2).Length - 6) & "\" & "Options.xml")

                ' A missing node, empty text or "0" keeps the default of 3 days. Non-numeric text
                ' makes CInt throw, and Load's handler catches it.
                node = options.DocumentElement.SelectSingleNode("/CompanyOptions/CriticalDateDays")
                If Not node Is Nothing Then
                    If node.InnerText <> "0" AndAlso node.InnerText <> String.Empty Then
                        criticalDateDays = CInt(node.InnerText)
                    End If
                End If

                node = Nothing
                ' Follows the same rule as CriticalDateDays, with a default of 5 days.
                node = options.DocumentElement.SelectSingleNode("/CompanyOptions/CriticalDateDaysAfterOrderDate")
                If Not node Is Nothing Then
                    If node.InnerText <> "0" AndAlso node.InnerText <> String.Empty Then
                        criticalDateAfterOrderDays = CInt(node.InnerText)
                    End If
                End If

                Dim pDAL As New PropertyDAL(args(2), dbEngine)
                entProperty = pDAL.GetRecord(args(1).Trim, 1)
                Dim ccDAL As New CcMasterDAL(args(2), dbEngine)
                entCcMaster = ccDAL.GetRecord(args(1).Trim)

                ' The due date comes from the first source found. First is ORDBACKDAT's date. Next
                ' is CLOSEDATE minus criticalDateDays, so a close on day 20 with 3 days gives day
                ' 17. Last is the current time plus criticalDateAfterOrderDays. The last two keep
                ' their time of day.
                If Not entCcMaster Is Nothing Then
                    If Not entCcMaster.CLOSEDATE Is Nothing Then
                        _closingDate = entCcMaster.CLOSEDATE.Value
                    End If

                    If Not entCcMaster.ORDBACKDAT Is Nothing Then
                        ' Only the date is kept and the time of day is dropped.
                        uxDueDateDatePicker.Value = entCcMaster.ORDBACKDAT.Value.Date
                    ElseIf Not entCcMaster.CLOSEDATE Is Nothing Then
                        uxDueDateDatePicker.Value = entCcMaster.CLOSEDATE.Value.AddDays(-criticalDateDays)
                    Else
                        uxDueDateDatePicker.Value = Now.AddDays(criticalDateAfterOrderDays)
                    End If
                Else
                    uxDueDateDatePicker.Value = Now.AddDays(criticalDateAfterOrderDays)
                End If

                Dim fileNotesDal As FileNotesDAL = New FileNotesDAL(args(2), dbEngine)
                ' Only the first returned note's text prefills the comments box. A null or empty
                ' result leaves the box as it is.
                Dim qApp As List(Of ccLink.FILENOTE) = fileNotesDal.GetRecord(args(1), "QAPP")

                If Not qApp Is Nothing AndAlso qApp.Count > 0 Then
                    uxCommentsTextBox.Text = qApp(0).TEXT
                End If

                ' SetupPartnerScreen starts the background loads first. The four list loads that
                ' follow run synchronously on the UI thread, each with its own error handling.
                SetupPartnerScreen()
                GetProducts()
                GetPropertyTypes()
                GetTransactionTypes()
                GetLoanTypes()
            Catch ex As Exception
                MessageBox.Show("Could not load the form." & vbNewLine & ex.Message)

                Me.errorDesc = "**Error**"
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' Fills the DocType combo column of the attach grid. The selected Value becomes the
    ''' DocumentTypeId of each submitted document. This method has no Try block, so a failed request
    ''' or parse throws to its caller.
    ''' </summary>
    Private Sub GetDocumentTypes()
        Dim docTypes As List(Of OptionItems) = New List(Of OptionItems)
        Dim request = System.Net.WebRequest.Create(APIFunctions.MakeRequestPath("Underwriter/Amtrust/TitleSearch/GetDocumentTypes?emailAddress=" & Uri.EscapeDataString(creds.userName) & "&ClientID=" & clientId.ToString()))

        request.Method = "GET"
        request.Timeout = 60000
        request.ContentType = "application/json"

        Dim serializer As New JavaScriptSerializer
        ' Raises the serializer's length limit so that long responses are not rejected during
        ' deserialization.
        serializer.MaxJsonLength = Int32.MaxValue
        Dim responseText As String
        Using reader = New StreamReader(request.GetResponse.GetResponseStream())
            responseText = reader.ReadToEnd()
            docTypes = serializer.Deserialize(Of List(Of OptionItems))(responseText)
        End Using

        Dim docTypeColumn = CType(uxAttachDocumentsGridView.Columns("DocType"), GridViewComboBoxColumn)
        docTypeColumn.DisplayMember = "Name"
        docTypeColumn.ValueMember = "Value"
        docTypeColumn.DataSource = docTypes
    End Sub

    ''' <summary>
    ''' Binds the loan-type list by Name and Value. On failure it shows a message, sets errorDesc
    ''' and leaves the list as it was. The selected Value is sent as LoanTypeId.
    ''' </summary>
    Private Sub GetLoanTypes()
        Dim request As System.Net.WebRequest = Nothing

        Me.errorDesc = "**SUCCESS**"

        Try
            request = System.Net.WebRequest.Create(APIFunctions.MakeRequestPath("Underwriter/Amtrust/TitleSearch/GetLoanTypes?emailAddress=" & Uri.EscapeDataString(Me.creds.userName) & "&ClientID=" & Me.clientId))
            request.Method = "Get"
            request.Timeout = 60000
            request.ContentType = "application/json"

            Dim serializer As New JavaScriptSerializer
            serializer.MaxJsonLength = Int32.MaxValue

            Dim myList As New List(Of NameValue)
            Dim responseText As String
            Using reader = New StreamReader(request.GetResponse.GetResponseStream())
                responseText = reader.ReadToEnd()
                myList = serializer.Deserialize(Of List(Of NameValue))(responseText)
            End Using

            Me.uxLoanTypeRadDropDownList.DisplayMember = "Name"
            Me.uxLoanTypeRadDropDownList.ValueMember = "Value"
            Me.uxLoanTypeRadDropDownList.DataSource = myList

        Catch ex As Exception
            MessageBox.Show("Could Not load Loan Types" & vbNewLine & ex.Message)


            Me.errorDesc = "**Error**"
        End Try
    End Sub

    ''' <summary>
    ''' The query is keyed by the property's state, so entProperty must already be loaded. If it is
    ''' Nothing, the resulting exception is caught here and reported as a load failure.
    ''' </summary>
    Private Sub GetTransactionTypes()
        Dim request As System.Net.WebRequest = Nothing

        Me.errorDesc = "**SUCCESS**"
        Try
            request = System.Net.WebRequest.Create(APIFunctions.MakeRequestPath("Underwriter/Amtrust/TitleSearch/GetTransactionTypes?stateCode=" & StateRoutinesClass.StateNameToInitials(entProperty.PROPSTATE) & "&emailAddress=" & Uri.EscapeDataString(Me.creds.userName) & "&ClientID=" & Me.clientId))
            request.Method = "Get"
            request.Timeout = 60000
            request.ContentType = "application/json"

            Dim serializer As New JavaScriptSerializer
            serializer.MaxJsonLength = Int32.MaxValue

            Dim myList As New List(Of NameValue)
            Dim responseText As String
            Using reader = New StreamReader(request.GetResponse.GetResponseStream())
                responseText = reader.ReadToEnd()
                myList = serializer.Deserialize(Of List(Of NameValue))(responseText)
            End Using

            Me.uxTransactionTypeRadDropDownList.DisplayMember = "Name"
            Me.uxTransactionTypeRadDropDownList.ValueMember = "Value"
            Me.uxTransactionTypeRadDropDownList.DataSource = myList


        Catch ex As Exception
            MessageBox.Show("Could Not load Transaction Types" & vbNewLine & ex.Message)


            Me.errorDesc = "**Error**"
        End Try
    End Sub

    ''' <summary>
    ''' The same pattern as the transaction types, keyed by state. The selected Value is sent as
    ''' PropertyTypeId.
    ''' </summary>
    Private Sub GetPropertyTypes()
        Dim request As System.Net.WebRequest = Nothing

        Me.errorDesc = "**SUCCESS**"

        Try
            request = System.Net.WebRequest.Create(APIFunctions.MakeRequestPath("Underwriter/Amtrust/TitleSearch/GetPropertyTypes?stateCode=" & StateRoutinesClass.StateNameToInitials(entProperty.PROPSTATE) & "&emailAddress=" & Uri.EscapeDataString(Me.creds.userName) & "&ClientID=" & Me.clientId))
            request.Method = "Get"
            request.Timeout = 60000
            request.ContentType = "application/json"

            Dim serializer As New JavaScriptSerializer
            serializer.MaxJsonLength = Int32.MaxValue

            Dim myList As New List(Of NameValue)
            Dim responseText As String
            Using reader = New StreamReader(request.GetResponse.GetResponseStream())
                responseText = reader.ReadToEnd()
                myList = serializer.Deserialize(Of List(Of NameValue))(responseText)
            End Using

            Me.uxPropertyTypeRadDropDownList.DisplayMember = "Name"
            Me.uxPropertyTypeRadDropDownList.ValueMember = "Value"
            Me.uxPropertyTypeRadDropDownList.DataSource = myList

        Catch ex As Exception
            MessageBox.Show("Could Not load Property Types" & vbNewLine & ex.Message)


            Me.errorDesc = "**Error**"
        End Try
    End Sub

    ''' <summary>
    ''' Loads product groups for the property's state. Each group carries its own Products list,
    ''' which LoadProductList shows.
    ''' </summary>
    Private Sub GetProducts()
        Dim request As System.Net.WebRequest = Nothing

        Me.errorDesc = "**SUCCESS**"

        Try
            request = System.Net.WebRequest.Create(APIFunctions.MakeRequestPath("Underwriter/Amtrust/TitleSearch/GetProducts?stateCode=" & StateRoutinesClass.StateNameToInitials(entProperty.PROPSTATE) & "&emailAddress=" & Uri.EscapeDataString(Me.creds.userName) & "&ClientID=" & Me.clientId))
            request.Method = "Get"
            request.Timeout = 60000
            request.ContentType = "application/json"

            Dim serializer As New JavaScriptSerializer
            serializer.MaxJsonLength = Int32.MaxValue

            Dim myList As New List(Of ProductGroupModel)
            Dim responseText As String
            Using reader = New StreamReader(request.GetResponse.GetResponseStream())
                responseText = reader.ReadToEnd()
                myList = serializer.Deserialize(Of List(Of ProductGroupModel))(responseText)
            End Using

            Me.uxProductGroupsDropDown.DisplayMember = "Name"
            ' The group list uses Name as its value. LoadProductList finds the group by
            ' SelectedIndex into this same list rather than by value.
            Me.uxProductGroupsDropDown.ValueMember = "Name"
            Me.uxProductGroupsDropDown.DataSource = myList
            ' Fills the product grid for whichever group is selected once the list is bound.
            LoadProductList()

        Catch ex As Exception
            MessageBox.Show("Could Not load Products" & vbNewLine & ex.Message)


            Me.errorDesc = "**Error**"
        End Try
    End Sub

    ''' <summary>
    ''' Shows the products of the selected group. It reads the bound list back from the drop-down
    ''' and indexes it with SelectedIndex, so a selection index of -1 throws
    ''' ArgumentOutOfRangeException.
    ''' </summary>
    Private Sub LoadProductList()
        ' Product rows come only from the service, so the grid's new-row line is turned off.
        uxProductsRadGridView.MasterTemplate.AllowAddNewRow = False

        Dim products As List(Of ProductGroupModel) = CType(uxProductGroupsDropDown.DataSource, List(Of ProductGroupModel))

        uxProductsRadGridView.DataSource = products(uxProductGroupsDropDown.SelectedIndex).Products

        HelperFunctions.ResizeGridColumns(uxProductsRadGridView)
    End Sub

    ''' <summary>
    ''' Shows the waiting bar, which only the order worker's completion handler hides again.
    ''' </summary>
    Private Sub GetTitleSearchOrders()
        uxFilesWaitingBar.StartWaiting()
        uxFilesWaitingBar.Visible = True

        _titleSearchDocsThread.RunWorkerAsync()
    End Sub


    ''' <summary>
    ''' Asks before ordering again. If the grid already lists orders for this partner, the user
    ''' confirms. Otherwise the service is asked for title searches on this file from any
    ''' underwriter. The button is disabled during submission, which runs synchronously on the UI
    ''' thread, and enabled again afterwards.
    ''' </summary>
    Private Sub uxGetTitleSearchButton_Click(sender As Object, e As System.EventArgs) Handles uxGetTitleSearchButton.Click
        If (uxTitleSearchDocumentsGridView.Rows.Count > 0) Then
            Dim message As String = "There is already a title search ordered with this underwriter. Do you want To order another?"
            Dim boxTitle As String = "Already Ordered"
            Dim resp As DialogResult = MessageBox.Show(Me, message, boxTitle, MessageBoxButtons.YesNo, MessageBoxIcon.Question)

            If resp = Windows.Forms.DialogResult.No Then
                Exit Sub
            End If
        Else
            Using closers = New ccLink.TelteNexClient

                ' Counts orders from every underwriter on this file, not only the current partner.
                Dim orders = closers.GetTitleSearchesByCCMasterID(ccMasterId, clientId).ToList()
                If Not orders Is Nothing AndAlso orders.Count > 0 Then

                    Dim message As String = "There is already a title search ordered with this or another underwriter. Do you want To order another?"
                    Dim boxTitle As String = "Already Ordered"
                    Dim resp As DialogResult = MessageBox.Show(Me, message, boxTitle, MessageBoxButtons.YesNo, MessageBoxIcon.Question)

                    If resp = Windows.Forms.DialogResult.No Then
                        Exit Sub
                    End If
                End If
            End Using
        End If

        uxGetTitleSearchButton.Enabled = False

        SubmitAmTrustOrder()

        uxGetTitleSearchButton.Enabled = True
    End Sub

    ''' <summary>
    ''' Returns the document as base64 text for the JSON order, so the body grows by about a third:
    ''' every 3 bytes become 4 characters, and a 300 KB file adds about 400 KB. Local files are read
    ''' from the data path, then ARCHIVE DOCUMENTS, then the file-number folder, then the document
    ''' name.
    ''' </summary>
    Private Function GetDocBytes(ByVal docName As String) As String
        Dim content As String

        If Me.docsInCloud Then
            content = Convert.ToBase64String(APIFunctions.GetDocumentBytes(docName, Me.clientId, Me.ccMasterId))
        Else
            content = Convert.ToBase64String(File.ReadAllBytes(Me.args(2) & "ARCHIVE DOCUMENTS\" & HelperFunctions.ValidFileName(Me.args(1)) & "\" & docName))
        End If
        Return content
    End Function

    ''' <summary>
    ''' Builds one document entry for each checked row of the attach grid. When the fourth cell's
    ''' value is zero or less, UploadDocument is called with the third cell's value before the bytes
    ''' are read. This can open a modal dialog for each such row.
    ''' </summary>
    Private Function GetSelectedDocuments() As List(Of AmtrustDocument)
        Dim docs = New List(Of AmtrustDocument)

        For Each row As GridViewRowInfo In uxAttachDocumentsGridView.Rows
            If row.Cells("Selected").Value <> 0 Then
                Dim doc = New AmtrustDocument()

                If row.Cells(3).Value <= 0 Then
                    UploadDocument(row.Cells(2).Value)
                End If

                doc.Content = GetDocBytes(row.Cells("DocName").Value)
                ' Any extension starting with .TIF, such as .tif or .tiff, is sent as image/tiff.
                ' Every other extension is labelled application/pdf.
                doc.ContentType = If(Path.GetExtension(CStr(row.Cells("DocName").Value)).ToUpper().StartsWith(".TIF"), "image/tiff", "application/pdf")
                doc.DocumentTypeId = row.Cells("DocType").Value
                doc.FileId = String.Empty
                doc.Name = row.Cells("DocName").Value
                docs.Add(doc)
            End If
        Next

        Return docs
    End Function

    ''' <summary>
    ''' Checks every selected document for a type before anything is sent. A missing type shows a
    ''' message and returns before the request, the comment clearing and the reload. After a
    ''' response or a failure, the code below clears the comments and restarts the order worker.
    ''' </summary>
    Private Sub SubmitAmTrustOrder()
        Dim request As System.Net.WebRequest = Nothing
        Dim ccMasterIds As New List(Of Long)
        Dim bolHaveSuccess As Boolean = False
        Me.errorDesc = "**SUCCESS**"

        Using New WaitCursor
            Try
                request = System.Net.WebRequest.Create(APIFunctions.MakeRequestPath("Underwriter/Amtrust/TitleSearch/SubmitOrder"))
                request.Method = "POST"
                request.Timeout = 60000
                request.ContentType = "application/json"

                For Each rowFiles As GridViewRowInfo In uxAttachDocumentsGridView.Rows
                    ' The flag is reset for each checked row, so each row is judged on its own
                    ' DocType value. Unchecked rows are skipped.
                    If (rowFiles.Cells(0).Value <> 0) Then
                        bolHaveSuccess = False
                        If (Not rowFiles.Cells("DocType").Value Is Nothing AndAlso
                                            Not rowFiles.Cells("DocType").Value.ToString = String.Empty) Then
                            bolHaveSuccess = True
                        End If

                        If bolHaveSuccess = False Then
                            MessageBox.Show("Selected document(s) must each have a document type assigned...")
                            Exit Sub
                        End If
                    End If
                Next

                Dim products As List(Of String) = New List(Of String)

                ' Only rows of the product group currently shown are read, so only checked
                ' products in that group are ordered.
                For Each row As GridViewRowInfo In uxProductsRadGridView.Rows
                    If (row.Cells(0).Value <> 0) Then
                        products.Add(row.Cells("ProductId").Value.ToString)
                    End If
                Next

                Dim titleSearchRequest As AmTrustSubmitOrderRequest = New AmTrustSubmitOrderRequest()

                titleSearchRequest.CCMasterID = Me.ccMasterId
                titleSearchRequest.ClientID = Me.clientId
                titleSearchRequest.Comments = Me.uxCommentsTextBox.Text.Trim()
                titleSearchRequest.emailAddress = Me.creds.userName
                titleSearchRequest.LoanTypeId = uxLoanTypeRadDropDownList.SelectedValue
                ' Sent as a culture-dependent short date string, without the time of day.
                titleSearchRequest.NeedByDate = Me.uxDueDateDatePicker.Value.ToShortDateString()
                titleSearchRequest.PropertyTypeId = uxPropertyTypeRadDropDownList.SelectedValue
                titleSearchRequest.TransactionTypeId = uxTransactionTypeRadDropDownList.SelectedValue
                titleSearchRequest.productIDList = products
                ' Runs after validation, so a row without a type stops the order before any upload
                ' dialog or file read.
                titleSearchRequest.amtrustDocList = Me.GetSelectedDocuments()

                Dim serializer As New JavaScriptSerializer
                serializer.MaxJsonLength = Int32.MaxValue
                Dim orderRequest As String = serializer.Serialize(titleSearchRequest)
                Dim byteArray() As Byte = System.Text.Encoding.UTF8.GetBytes(orderRequest)
                ' ContentLength is the UTF-8 byte count, not the character count. For example, "é"
                ' is one character but two bytes.
                request.ContentLength = byteArray.Length
                'Write JSon request data
                Using dataStream As IO.Stream = request.GetRequestStream()
                    dataStream.Write(byteArray, 0, byteArray.Length)
                End Using
                Dim responseText As String = String.Empty
                Dim myInfo As AmTrustSubmitOrderResponse = New AmTrustSubmitOrderResponse
                Using reader As StreamReader = New StreamReader(request.GetResponse.GetResponseStream)
                    responseText = reader.ReadToEnd()
                    myInfo = serializer.Deserialize(Of AmTrustSubmitOrderResponse)(responseText)
                End Using
                ' A reply with success False means the service answered but refused the order. Its
                ' errorMessage is shown, and control falls through to the reload below.
                If myInfo.success = False Then
                    Me.errorDesc = "**ERROR**"
                    MessageBox.Show("Could not submit order. " & vbNewLine & myInfo.errorMessage)
                End If

            Catch ex As Exception
                MessageBox.Show("Could not submit order." & vbNewLine & ex.Message)

                Me.errorDesc = "**ERROR**"
            End Try

            ' After a sent or failed order the comments are cleared and the order list is
            ' reloaded. The reload starts only when the worker is not already running.
            uxCommentsTextBox.Text = String.Empty

            If Not _titleSearchDocsThread.IsBusy Then
                uxFilesWaitingBar.StartWaiting()
                uxFilesWaitingBar.Visible = True

                _titleSearchDocsThread.RunWorkerAsync()
            End If
        End Using
    End Sub

    ''' <summary>
    ''' Runs whenever the order grid paints a cell, so each enabled state is set again on every pass
    ''' for the column being drawn.
    ''' </summary>
    Private Sub uxTitleSearchDocumentsGridView_CellFormatting(sender As Object, e As CellFormattingEventArgs) Handles uxTitleSearchDocumentsGridView.CellFormatting
        If e.CellElement.ColumnInfo.Name = "View" Then

            ' View is enabled only for rows that have a document name.
            If e.Row.Cells("Documentname").Value = "" Then
                e.CellElement.Enabled = False
            Else
                e.CellElement.Enabled = True
            End If

        ElseIf e.CellElement.ColumnInfo.Name = "NotesDocs" Then

            e.CellElement.Enabled = True

        ElseIf e.CellElement.ColumnInfo.Name = "Refresh" Then

            Dim row As GridViewRowInfo = e.Row

            Dim cmdCol As GridViewCommandColumn = TryCast(e.CellElement.ColumnInfo, GridViewCommandColumn)

            cmdCol.UseDefaultText = True
            ' Shows the number of responses fetched at load, for example "Refresh (2)". The column
            ' is changed and the grid reset only when the text differs, because the reset triggers
            ' formatting again and an unconditional reset would repeat on every pass.
            Dim refreshText As String = "Refresh (" & CStr(refreshResponses.Count()) & ")"

            If cmdCol.DefaultText <> refreshText Then
                cmdCol.DefaultText = refreshText
                uxTitleSearchDocumentsGridView.TableElement.Update(Telerik.WinControls.UI.GridUINotifyAction.Reset)
            End If

            ' The partner value chooses how the Refresh button is enabled. In Case Else, it needs
            ' a document name just like View.
            Select Case partner
                Case "WestcorTitleSearch", "TheFund"
                    e.CellElement.Enabled = True
                Case "OldRepublicTitleSearch", "IndependenceTitleSearch", "TitleWrite", "FirstNationalTitleSearch"
                    If row.Cells("OrderStatus").Value = "Completed" Then
                        e.CellElement.Enabled = True
                    Else
                        e.CellElement.Enabled = True
                    End If
                Case Else
                    If row.Cells("Documentname").Value = "" Then
                        e.CellElement.Enabled = False
                    Else
                        e.CellElement.Enabled = True
                    End If
            End Select

        ElseIf e.CellElement.ColumnInfo.Name = "NotesHistory" Then
            e.CellElement.Enabled = False
        ElseIf e.CellElement.ColumnInfo.Name = "Cancel" Then
            ' Only rows bound to a plant-request item are touched. Those rows allow Cancel only
            ' while their status is "In Progress".
            If TypeOf e.Row.DataBoundItem Is tblTitlePlantReq Then
                Dim plantRow As tblTitlePlantReq = CType(e.Row.DataBoundItem, tblTitlePlantReq)

                e.CellElement.Enabled = (plantRow.OrderStatus = "In Progress")
            End If
        ElseIf e.CellElement.ColumnInfo.Name = "Bringdown" Then
            e.CellElement.Enabled = False

            ' Bringdown is always disabled. When the cell is exactly a command cell whose button
            ' has an image, the button's fill and border are hidden so only the image shows.
            If e.CellElement.GetType Is GetType(GridCommandCellElement) Then
                Dim bringdownCmdElement As GridCommandCellElement = CType(e.CellElement, GridCommandCellElement)

                If Not bringdownCmdElement Is Nothing AndAlso CType(e.CellElement.Children(0), RadButtonElement).Image IsNot Nothing Then
                    bringdownCmdElement.CommandButton.ButtonFillElement.Visibility = ElementVisibility.Collapsed
                    bringdownCmdElement.CommandButton.BorderElement.Visibility = ElementVisibility.Collapsed
                End If
            End If

        ElseIf e.CellElement.ColumnInfo.Name = "RequestResponse" Then

            ' RequestResponse is always enabled and gets the same image-only styling as Bringdown.
            e.CellElement.Enabled = True

            If e.CellElement.GetType Is GetType(GridCommandCellElement) Then
                Dim reqRespCmdElement As GridCommandCellElement = CType(e.CellElement, GridCommandCellElement)

                If Not reqRespCmdElement Is Nothing AndAlso CType(e.CellElement.Children(0), RadButtonElement).Image IsNot Nothing Then
                    reqRespCmdElement.CommandButton.ButtonFillElement.Visibility = ElementVisibility.Collapsed
                    reqRespCmdElement.CommandButton.BorderElement.Visibility = ElementVisibility.Collapsed
                End If
            End If
        End If
    End Sub

    Private Sub uxUploadDocumentsButton_Click(sender As Object, e As EventArgs) Handles uxUploadDocumentsButton.Click
        ' Opens the file dialog in the file's archive folder. The selection is handled in
        ' OpenFileDialog1_FileOk.
        HelperFunctions.DocumentsBrowse(OpenFileDialog1, Me.args(2) & "Archive Documents\" & HelperFunctions.ValidFileName(args(1).Trim()))
    End Sub

    Private Sub OpenFileDialog1_FileOk(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles OpenFileDialog1.FileOk
        ' Merges the chosen files into the current list. Setting DataSource to Nothing before
        ' assigning the list makes the grid rebind even when the list object is the same one.
        _docs = HelperFunctions.DocumentsSelected(OpenFileDialog1, _docs)

        uxAttachDocumentsGridView.AutoGenerateColumns = False
        uxAttachDocumentsGridView.DataSource = Nothing
        uxAttachDocumentsGridView.DataSource = _docs

        If Me._docs.Count > 0 Then
            uxAttachDocumentsGridView.ChildRows(0).IsCurrent = True
        End If

        HelperFunctions.ResizeGridColumns(uxAttachDocumentsGridView)
    End Sub

    Private Sub uxAttachDocumentsGridView_CommandCellClick(sender As Object, ByVal e As GridViewCellEventArgs) Handles uxAttachDocumentsGridView.CommandCellClick
        ' Any command cell in this grid deletes its row, whichever column was clicked.
        uxAttachDocumentsGridView.Rows(e.RowIndex).Delete()
    End Sub

    ''' <summary>
    ''' Shows a modal upload dialog for the given file, then looks up the stored document's id by
    ''' its bare file name. Any error is shown in a message box and 0 is returned.
    ''' </summary>
    Private Function UploadDocument(ByVal docName As String) As Long
        Dim docid As Long = 0

        Try
            Using frmBrowse As RadForm1 = New RadForm1() With {
                    .creds = creds,
                    .uploadDocumentFullName = docName,
                    .clientId = Me.clientId,
                    .ccMasterId = Me.ccMasterId
                    }

                frmBrowse.ShowDialog()
            End Using

            docid = APIFunctions.GetDocumentIdByName(args(0), args(1).Trim(), Path.GetFileName(docName), creds.userName, creds.userPassword)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

        Return docid
    End Function


    Private Sub uxTitleSearchDocumentsGridView_CommandCellClick(sender As Object, ByVal e As GridViewCellEventArgs) Handles uxTitleSearchDocumentsGridView.CommandCellClick

        ' The notes column is best-fitted on every command click, before the click is dispatched
        ' by column name.
        uxTitleSearchDocumentsGridView.Columns("NotesDocs").BestFit()

        Select Case e.Column.Name
            Case "View"
                ' Opens the documents dialog for the clicked order, passing it this form's context
                ' and the row's OrderId.
                Using frmDocs As New JalsaLorDocuments()
                    frmDocs.args = Me.args
                    frmDocs.credsCollab = Me.credsCollab
                    frmDocs.partnerName = Me.partner
                    frmDocs.isXChangeClient = False
                    frmDocs.creds = Me.creds
                    frmDocs.orderId = e.Row.Cells("OrderId").Value
                    frmDocs.clientId = Me.clientId
                    frmDocs.ccMasterId = Me.ccMasterId
                    frmDocs.dbEngine = Me.dbEngine
                    frmDocs.ShowDialog()
                End Using
            Case "Refresh"

            Case "NotesDocs"
                ' Opens the add-documents dialog for the clicked order. The order's OrderId is
                ' passed as OrderGuid.
                Using frmNotes As New AddDocumentsAmTrust

                    frmNotes.credsCollab = Me.credsCollab
                    frmNotes.creds = Me.creds
                    frmNotes.FileNo = Me.args(1).Trim()
                    frmNotes.DataPath = Me.args(2)
                    frmNotes.ClientNo = Me.args(0)
                    frmNotes.clientId = Me.clientId
                    frmNotes.ccMasterId = Me.ccMasterId
                    frmNotes.DocsInCloud = Me.docsInCloud
                    frmNotes.OrderGuid = e.Row.Cells("OrderId").Value
                    frmNotes.clientId = Me.clientId
                    frmNotes.ccMasterId = Me.ccMasterId
                    frmNotes.ShowDialog()
                End Using
            Case "NotesHistory"


            Case "Cancel"


            Case "Bringdown"


            Case "RequestResponse"
                Using reqRespView As frmViewReqResponse = New frmViewReqResponse()
                    ' Order rows are bound from the worker's list of TitleSearch items, so the
                    ' cast gives the row's order.
                    Dim title As ccLink.TitleSearch = CType(e.Row.DataBoundItem, ccLink.TitleSearch)

                    reqRespView.ccMasterID = Me.ccMasterId
                    reqRespView.clientID = Me.clientId
                    reqRespView.rType = RequestType.Title
                    reqRespView.args = Me.args
                    reqRespView.Partner = partner
                    reqRespView.orderId = title.OrderID

                    reqRespView.ShowDialog()
                End Using
        End Select
    End Sub

    ''' <summary>
    ''' Puts a file-type icon before each document name. Icons are cached in ImageList1 keyed by
    ''' extension, and a name without an extension uses the key ".". Other columns clear these local
    ''' values, because grid cell elements are reused for different columns as the grid scrolls.
    ''' </summary>
    Private Sub uxAttachDocumentsGridView_CellFormatting(sender As Object, e As CellFormattingEventArgs) Handles uxAttachDocumentsGridView.CellFormatting
        If e.Column.Name = "DocName" Then
            Dim x As String = Path.GetExtension(e.CellElement.Text)
            If x.IndexOf(".") = -1 Then
                x = "." & x
            End If

            If Not ImageList1.Images.ContainsKey(x) Then
                ImageList1.Images.Add(x, IconClass.GetSmallIconFromExtension(x).ToBitmap)
            End If

            CType(e.CellElement, LightVisualElement).Image = ImageList1.Images(x)
            CType(e.CellElement, LightVisualElement).ImageAlignment = ContentAlignment.MiddleLeft
            CType(e.CellElement, LightVisualElement).TextImageRelation = TextImageRelation.ImageBeforeText
        Else
            e.CellElement.ResetValue(LightVisualElement.ImageProperty, ValueResetFlags.Local)
            e.CellElement.ResetValue(LightVisualElement.ImageAlignmentProperty, ValueResetFlags.Local)
            e.CellElement.ResetValue(LightVisualElement.TextImageRelationProperty, ValueResetFlags.Local)
        End If
    End Sub

    ''' <summary>
    ''' The button is only visible when partner credentials were present at load.
    ''' </summary>
    Private Sub btnCredentials_Click(sender As Object, e As EventArgs) Handles btnCredentials.Click
        ' The replacement credentials are shown, and the orders and saved documents are reloaded.
        ' A worker that is still busy is left to finish its current run.
        Me.credsCollab = HelperFunctions.ChangeCollaborationCredentials(Me.clientId, Me.creds, Me.credsCollab, Me.partner)
        uxPartnerLogin.Text = Me.credsCollab.Credential.CollabUserName
        SetupPartnerScreen()
    End Sub

    ''' <summary>
    ''' Loads document types synchronously, then starts whichever workers are idle. The upload
    ''' button stays disabled until saved documents arrive, because the worker replaces _docs and
    ''' would discard files added before it finishes. The waiting bar is hidden only by the order
    ''' worker's completion handler.
    ''' </summary>
    Private Sub SetupPartnerScreen()
        uxFilesWaitingBar.StartWaiting()
        uxFilesWaitingBar.Visible = True
        GetDocumentTypes()
        If Not _titleSearchDocsThread.IsBusy Then
            _titleSearchDocsThread.RunWorkerAsync()
        End If
        If Not _savedDocumentsThread.IsBusy Then
            uxUploadDocumentsButton.Enabled = False
            _savedDocumentsThread.RunWorkerAsync()
        End If

        ' Hides order columns that this partner's screen does not use. Formatting rules for these
        ' columns still run if they are shown again.
        uxTitleSearchDocumentsGridView.Columns("OrderNumber").IsVisible = False
        uxTitleSearchDocumentsGridView.Columns("Cancel").IsVisible = False
        uxTitleSearchDocumentsGridView.Columns("Bringdown").IsVisible = False
        uxOrderTypesLabel.Visible = True
        uxOrderTypesLabel.Text = "Trading Partners :"
        pnlDocs.Visible = True
    End Sub

    ''' <summary>
    ''' A refresh click while the order worker is busy is ignored instead of starting the worker
    ''' again.
    ''' </summary>
    Private Sub uxRefreshOrders_Click(sender As Object, e As EventArgs) Handles uxRefreshOrders.Click
        If _titleSearchDocsThread.IsBusy Then
            Exit Sub
        End If

        uxFilesWaitingBar.StartWaiting()
        uxFilesWaitingBar.Visible = True

        _titleSearchDocsThread.RunWorkerAsync()
    End Sub

    Private Sub _savedDocumentsThread_DoWork(sender As Object, e As DoWorkEventArgs) Handles _savedDocumentsThread.DoWork
        ' Runs on a background thread and touches no controls. The result stays in _docs until the
        ' completion handler binds it on the UI thread.
        _docs = HelperFunctions.GetSavedDocuments(Me.clientId, Me.ccMasterId, args(2), args(1).Trim(), docsInCloud, Nothing)
    End Sub

    ''' <summary>
    ''' Runs on the UI thread. BeginUpdate and EndUpdate batch the re-sort by name and the rebind
    ''' into one redraw, and the first row is made current when the list is not empty.
    ''' </summary>
    Private Sub _savedDocumentsThread_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles _savedDocumentsThread.RunWorkerCompleted
        uxUploadDocumentsButton.Enabled = True
        uxAttachDocumentsGridView.TableElement.BeginUpdate()
        uxAttachDocumentsGridView.SortDescriptors.Clear()
        uxAttachDocumentsGridView.SortDescriptors.Add(New Telerik.WinControls.Data.SortDescriptor("DocName", System.ComponentModel.ListSortDirection.Ascending))
        uxAttachDocumentsGridView.EnableSorting = True
        uxAttachDocumentsGridView.DataSource = Nothing
        uxAttachDocumentsGridView.DataSource = _docs

        If Me._docs.Count > 0 Then
            uxAttachDocumentsGridView.ChildRows(0).IsCurrent = True
        End If

        uxAttachDocumentsGridView.TableElement.EndUpdate()
        HelperFunctions.ResizeGridColumns(uxAttachDocumentsGridView)

    End Sub

    ''' <summary>
    ''' POSTs the client number, file number, partner and user to fetch this partner's orders for
    ''' the file. Any failure is only written to the console and yields an empty list, so the grid
    ''' shows no orders instead of an error.
    ''' </summary>
    Private Sub _titleSearchDocsThread_DoWork(sender As Object, e As DoWorkEventArgs) Handles _titleSearchDocsThread.DoWork
        Dim myInfos As List(Of ccLink.TitleSearch) = New List(Of ccLink.TitleSearch)

        Try

            Dim request = System.Net.WebRequest.Create(APIFunctions.MakeRequestPath("User/TitleSearch/GetTitleSearchDocumentsByPartner"))
            request.Method = "POST"
            request.Timeout = 60000
            request.ContentType = "application/json"

            Dim params As New TitleSearchGetDocumentsRequest()
            params.ClientNo = args(0)
            params.FileNo = args(1).Trim
            params.TitleSearchPartner = partner
            params.EmailID = creds.userName

            Dim serializer As New JavaScriptSerializer
            serializer.MaxJsonLength = Int32.MaxValue
            Dim postData = serializer.Serialize(params)
            Dim byteArray() As Byte = System.Text.Encoding.UTF8.GetBytes(postData)
            request.ContentLength = byteArray.Length

            'Write JSon request data
            Using dataStream As IO.Stream = request.GetRequestStream()
                dataStream.Write(byteArray, 0, byteArray.Length)
            End Using

            Using reader = New StreamReader(request.GetResponse.GetResponseStream())
                Dim responseText As String = reader.ReadToEnd()
                myInfos = serializer.Deserialize(Of List(Of ccLink.TitleSearch))(responseText)
            End Using

        Catch ex As Exception
            System.Console.WriteLine(ex.Message)
        End Try
        e.Result = myInfos
    End Sub

    Private Sub _titleSearchDocsThread_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs) Handles _titleSearchDocsThread.RunWorkerCompleted
        uxTitleSearchDocumentsGridView.TableElement.BeginUpdate()
        uxTitleSearchDocumentsGridView.SortDescriptors.Clear()
        uxTitleSearchDocumentsGridView.SortDescriptors.Add(New Telerik.WinControls.Data.SortDescriptor("CreateDateTime", System.ComponentModel.ListSortDirection.Descending))
        uxTitleSearchDocumentsGridView.EnableSorting = True
        ' e.Result is the list from DoWork. It can be Nothing if the service returned a JSON null.
        uxTitleSearchDocumentsGridView.DataSource = e.Result

        ' Sorting by CreateDateTime descending puts the newest order first, and that row becomes
        ' current.
        If (Not e.Result Is Nothing AndAlso e.Result.Count > 0) Then
            uxTitleSearchDocumentsGridView.ChildRows(0).IsCurrent = True
        End If

        uxTitleSearchDocumentsGridView.TableElement.EndUpdate()

        HelperFunctions.ResizeGridColumns(uxTitleSearchDocumentsGridView)

        ' This is the only place where the waiting bar is stopped and hidden.
        uxFilesWaitingBar.StopWaiting()
        uxFilesWaitingBar.Visible = False
    End Sub


    Private Sub uxExport_Click(sender As Object, e As System.EventArgs) Handles uxExport.Click

    End Sub

    Private Sub uxVideos_Click(sender As Object, e As EventArgs) Handles uxVideos.Click
        ' Opens the tutorial page with the system's default handler.
        System.Diagnostics.Process.Start("http://webinar.example/tutorial.html")
    End Sub

    Private Sub AmTrustTitleSearchForm_Closing(ByVal sender As Object, ByVal e As CancelEventArgs) Handles Me.Closing
        ' Closing is refused while either worker runs, because their completion handlers update
        ' this form's controls.
        If (_titleSearchDocsThread.IsBusy OrElse _savedDocumentsThread.IsBusy) Then
            e.Cancel = True
        End If
    End Sub

    Private Sub TitleSearch_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        ' FormClosing applies the same rule through isThreadRunning. The user has to close again
        ' after both workers finish.
        If isThreadRunning() Then
            e.Cancel = True
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Returns True when either background worker is busy.
    ''' </summary>
    Private Function isThreadRunning() As Boolean
        Dim boolRc As Boolean = False

        If _savedDocumentsThread.IsBusy OrElse _titleSearchDocsThread.IsBusy Then
            boolRc = True
        End If

        Return boolRc
    End Function

    Private Sub uxProductGroupsDropDown_SelectedValueChanged(sender As Object, e As EventArgs) Handles uxProductGroupsDropDown.SelectedValueChanged
        ' The product grid follows the selected group. Submission reads only the rows shown, so
        ' changing the group changes which checked products are sent.
        LoadProductList()
    End Sub
End Class
