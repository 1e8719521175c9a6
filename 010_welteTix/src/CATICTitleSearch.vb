' Runs the screen for ordering CATIC title searches on one file. Load reads the file's closing
' date and property record, then checks through the web API whether the user has accepted the
' EULA, and calls SetupPartnerScreen only after that check passes. SetupPartnerScreen starts three
' BackgroundWorkers: one fills the existing-orders grid, one fills the town, property, municipal
' and transaction lists, and one loads the saved documents. Each completion handler binds its
' result on the UI thread. Once a property type and a transaction type are both chosen, the
' request types load and Submit is enabled. Submit uploads the marked documents and posts the
' search, and command cells in the orders grid open the view, cancel, refresh and XML actions.
Imports System.ComponentModel
Imports System.Linq
Imports System.Threading
Imports Telerik.WinControls
Imports Telerik.WinControls.UI

Public Class CATICTitleSearch

    ''' <summary>
    ''' Positional inputs read by index. Index 0 is passed on as the client number, 1 is the file
    ''' number (trimmed at most uses), and 2 is the base folder that archive paths and Options.xml
    ''' are built from. ViewDocument writes the chosen document's name and id into indexes 6 and 7,
    ''' so the array needs at least eight entries. The same array object is handed to the XML and
    ''' differences dialogs.
    ''' </summary>
    Public args() As String
    Public errorDesc As String = "**SUCCESS**"
    Public logo As Image = Nothing
    Public partner As String = String.Empty
    Public creds As Models.Credentials.LinkCredentials = Nothing
    Public credsCollab As Models.Credentials.StoredCredentialResponse = Nothing
    Public docsInCloud As Boolean = False
    Public ccMasterId As Int64 = 0
    Public clientId As Integer = 0
    Public dbEngine As DbRoutines = Nothing
    Private bEmail As String = String.Empty
    Private sEmail As String = String.Empty
    ''' <summary>
    ''' Attachment rows bound to uxAttachDocumentsGridView. The saved-documents worker and each
    ''' file-dialog selection replace the whole list, and the grid is rebound after each
    ''' replacement.
    ''' </summary>
    Private _docs As New List(Of AttachDocuments)
    ''' <summary>
    ''' Partner responses for the whole master record. The grid uses only its length, as the count
    ''' shown on every Refresh button. It is reloaded in Load and after each refresh.
    ''' </summary>
    Private refreshResponses() As ccLink.tblTitlePartnerResponse = Nothing
    ''' <summary>
    ''' Property record loaded in Load. The initialize worker reads its state, and the completion
    ''' handler matches its city and type against the drop-down lists.
    ''' </summary>
    Private prop As ccLink.PROPERTY = Nothing
    Private entCcMaster As ccLink.CCMASTER = Nothing
    ''' <summary>
    ''' State id returned by GetProductTypes. It is later sent to GetRequestType and with the submit
    ''' request, and it stays 0 until the initialize worker succeeds.
    ''' </summary>
    Private CATICStateID As Integer = 0


    ''' <summary>
    ''' Three workers: this one loads the drop-down data, the next loads existing title-search
    ''' orders into the orders grid, and the last loads saved attachments. Each is started only when
    ''' it is not busy, and the Closing handler refuses to close while any of them runs.
    ''' </summary>
    Private WithEvents _InitializeThread As New ComponentModel.BackgroundWorker
    Private WithEvents _lienSearchDocuments As New System.ComponentModel.BackgroundWorker
    Private WithEvents _savedDocumentsThread As New System.ComponentModel.BackgroundWorker


    ''' <summary>
    ''' Any exception in this handler is shown in a message, and the rest of setup is
    ''' skipped, including SetupPartnerScreen.
    ''' </summary>
    Private Sub CATICTitleSearch_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Using New WaitCursor
            Try
                PictureBox1.SizeMode = PictureBoxSizeMode.Normal
                PictureBox1.Image = My.Resources.catic_logo_150

                ' The caption shows the partner and the file number. creds must already be set,
                ' because its user name is read below; if it is not, the exception lands in the
                ' Catch and the rest of setup stops.
                Text = "Services Gateway - Title Search (" & partner & ") - " & args(1).Trim
                btnCredentials.Visible = (credsCollab IsNot Nothing)
                ToolTip1.SetToolTip(btnCredentials, "View/Update Credentials")
                uxUserLabel.Text = "Closers' Link User:"
                uxUser.Text = creds.userName
                uxDocsInCloud.Text = docsInCloud.ToString
                uxDocsInCloudLabel.Visibility = ElementVisibility.Collapsed
                CommandBarSeparator1.Visibility = ElementVisibility.Collapsed
                uxDocsInCloud.Visibility = ElementVisibility.Collapsed

                ' The partner login controls depend on whether collaboration credentials exist,
                ' which is the same condition that shows btnCredentials.
                If Not btnCredentials.Visible Then
                    uxPartnerLoginSep.Visibility = ElementVisibility.Collapsed
                    uxPartnerLoginLabel.Visibility = ElementVisibility.Collapsed
                    uxPartnerLogin.Visibility = ElementVisibility.Collapsed
                Else
                    uxPartnerLogin.Text = credsCollab.Credential.CollabUserName
                End If

                Using closers As ccLink.TelteNexClient = New ccLink.TelteNexClient
                    ' Loaded here so the Refresh buttons can show a count. Updating the table
                    ' element makes the grid run CellFormatting again with the new count.
                    refreshResponses = closers.GetTitlePartnerResponseByCCMasterID(ccMasterId, clientId)
                    uxTitleSearchDocumentsGridView.TableElement.Update(GridUINotifyAction.DataChanged)
                End Using

                'CATIC Setup
                Dim daysBefore As Integer = 3
                ' Defaults used when Options.xml lacks a node or holds 0 or an empty value: 3 days
                ' before the closing date, or 5 days after today when there is no closing date.
                Dim daysAfter As Integer = 5
                Dim doc As New Xml.XmlDocument
                ' Options.xml is looked up in the folder given by args(2), upper-cased and with
                ' its last six characters removed. For example, D:\Files123456 gives
                ' D:\FILES\Options.xml. A missing file throws and ends setup through the Catch.
                doc.Load(args(2).ToUpper.Substring(0, args(2).Length - 6) & "\Options.xml")
                Dim node As Xml.XmlNode = doc.DocumentElement.SelectSingleNode("/CompanyOptions/CriticalDateDays")
                If node IsNot Nothing Then
                    If node.InnerText <> "0" AndAlso node.InnerText <> String.Empty Then
                        ' InnerText is converted implicitly to Integer. Text that is not numeric
                        ' throws, and the Catch shows the message.
                        daysBefore = node.InnerText
                    End If
                End If

                node = Nothing
                node = doc.DocumentElement.SelectSingleNode("/CompanyOptions/CriticalDateDaysAfterOrderDate")
                If node IsNot Nothing Then
                    If node.InnerText <> "0" AndAlso node.InnerText <> String.Empty Then
                        daysAfter = node.InnerText
                    End If
                End If

                Dim ccEntity As New CcMasterDAL(args(2), dbEngine)
                entCcMaster = ccEntity.GetRecord(args(1).Trim)

                ' With a closing date, the need-by date is that date minus daysBefore; a closing
                ' on the 20th with the default of 3 gives the 17th. Without a closing date, the
                ' need-by date is today plus daysAfter.
                If entCcMaster IsNot Nothing AndAlso entCcMaster.CLOSEDATE.HasValue Then
                    Dim closeDate As Date = entCcMaster.CLOSEDATE.Value
                    'Setup Closing date, and needed by date
                    uxClosingDate.Value = closeDate
                    uxNeedByDatePicker.Value = closeDate.AddDays(-daysBefore)
                Else
                    'Setup needed by date if no closing date
                    uxNeedByDatePicker.Value = Now.AddDays(daysAfter)
                End If

                Dim propertyDal As New PropertyDAL(args(2), dbEngine)
                ' The initialize worker reads this record's state, so it has to be loaded before
                ' SetupPartnerScreen starts the workers.
                prop = propertyDal.GetRecord(args(1), 1)

                ' EULA gate. If the API reports no acceptance, the terms are shown and Load
                ' returns before SetupPartnerScreen, so no worker starts until btnAcceptEULA runs
                ' setup. If the lookup itself fails, the form closes.
                Dim acceptedEULA As EULAResponse = Newtonsoft.Json.JsonConvert.DeserializeObject(Of EULAResponse)(APIFunctions.CallBrariZaAPI(WebMethods.GETMethod, "Title/CATIC/HasAcceptedEULA" & "?userName=" & Uri.EscapeDataString(creds.userName) & "&ClientID=" & clientId, ""))
                If acceptedEULA.success Then
                    If Not acceptedEULA.EULAAccepted Then
                        eulaMessage.Visible = True
                        eulaMessage.Size = New System.Drawing.Size(800, 500)
                        ' Navigating to about:blank first gives the browser a Document, so the
                        ' terms HTML can be written into it. Under Mono the browser has no
                        ' Document, and nothing is written.
                        WebBrowser1.Navigate("about:blank")
                        WebBrowser1.Document?.OpenNew(False)
                        WebBrowser1.Document?.Write(acceptedEULA.EULAText)
                        WebBrowser1.Refresh()
                        Exit Sub
                    Else
                        eulaMessage.Visible = False
                    End If
                Else
                    MsgBox("Error getting EULA acceptance Info. Please try again. ")
                    Me.Close()
                    Exit Sub
                End If

                ' Reached only when the EULA was already accepted.
                SetupPartnerScreen()

            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try

        End Using
    End Sub

    Private Sub uxUploadDocumentsButton_Click(sender As Object, e As EventArgs) Handles uxUploadDocumentsButton.Click
        ' The dialog opens in the file's archive folder, which is args(2) plus Archive Documents
        ' plus the trimmed file number passed through ValidFileName.
        HelperFunctions.DocumentsBrowse(OpenFileDialog1, args(2) & "Archive Documents\" & HelperFunctions.ValidFileName(args(1).Trim))
    End Sub

    Private Sub OpenFileDialog1_FileOk(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles OpenFileDialog1.FileOk
        ' DataSource is set to Nothing first so the grid rebinds even when the helper returns the
        ' same list instance. The first row is then made current.
        _docs = HelperFunctions.DocumentsSelected(OpenFileDialog1, _docs)
        uxAttachDocumentsGridView.DataSource = Nothing
        uxAttachDocumentsGridView.DataSource = _docs
        If _docs.Count > 0 Then
            uxAttachDocumentsGridView.ChildRows(0).IsCurrent = True
        End If
    End Sub


    Private Sub uxAttachDocumentsGridView_CommandCellClick(sender As Object, e As Telerik.WinControls.UI.GridViewCellEventArgs) Handles uxAttachDocumentsGridView.CommandCellClick
        uxAttachDocumentsGridView.Rows(e.RowIndex).Delete()
    End Sub

    Private Sub uxTitleSearchDocumentsGridView_CommandCellClick(sender As Object, e As GridViewCellEventArgs) Handles uxTitleSearchDocumentsGridView.CommandCellClick
        ' Dispatch is by the clicked column's name. Any exception from the actions below,
        ' including a failed service call, is shown as a message.
        Try
            Select Case e.Column.Name
                Case "View"
                    ViewDocument(e)
                Case "Cancel"
                    CancelOrder(e)
                Case "Refresh"
                    RefreshOrder(e)
                Case "XML"
                    Using frmViewXML As New frmViewReqResponse
                        ' This grid is bound to tblTitleSearch rows, so the row's OrderID decides
                        ' which request and response the dialog shows.
                        Dim row As ccLink.tblTitleSearch = CType(e.Row.DataBoundItem, ccLink.tblTitleSearch)

                        frmViewXML.ccMasterID = ccMasterId
                        frmViewXML.clientID = clientId
                        frmViewXML.rType = RequestType.Title
                        frmViewXML.args = args
                        frmViewXML.Partner = partner
                        frmViewXML.orderId = row.OrderID
                        frmViewXML.ShowDialog()
                    End Using
            End Select
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The comparison runs on the first partner response returned for the clicked row's order,
    ''' and only when such a response exists.
    ''' </summary>
    Private Sub RefreshOrder(e As GridViewCellEventArgs)
        '' check if there is a newer version of the response
        Dim currentResponses() As ccLink.tblTitlePartnerResponse = Nothing
        Using closers As ccLink.TelteNexClient = New ccLink.TelteNexClient
            ' A fresh list is fetched so the comparison uses the newest response rather than the
            ' cached refreshResponses.
            currentResponses = closers.GetTitlePartnerResponseByCCMasterID(ccMasterId, clientId)

        End Using
        '' Response has changed, need to compare it with changes
        Dim clickedOrderId As String = Convert.ToString(e.Row.Cells("OrderId").Value)
        ' Order ids are compared as strings, so the cell value and the response field match
        ' whatever their underlying types are. A Nothing list throws here, and the caller shows
        ' the message.
        Dim current As ccLink.tblTitlePartnerResponse = currentResponses.FirstOrDefault(Function(r) Convert.ToString(r.OrderId) = clickedOrderId)
        If current IsNot Nothing Then
            Dim cdal As New CritItemsDAL(args(2), dbEngine)
            ' Stamps the current time as the received date for this order on the file before the
            ' user reviews the differences.
            cdal.UpdateRecordReceivedDate(current.OrderId, Now, args(1).Trim)

            ' CcDifferences receives the partner XML and the ids it needs to compare the response
            ' with the file. ShowDialog blocks until the user closes it.
            Using diffForm As New CcDifferences
                diffForm.args = args
                diffForm.DbEngine = dbEngine
                diffForm.Response = current.TitleAgentXML
                diffForm.OrderId = current.OrderId
                diffForm.PartnerName = partner
                diffForm.responseId = current.id
                diffForm.CcMasterId = ccMasterId
                diffForm.ClientId = clientId
                diffForm.Creds = creds

                diffForm.ShowDialog()
            End Using
        End If

        Using closers As ccLink.TelteNexClient = New ccLink.TelteNexClient
            ' Reloaded after the dialog so the Refresh count reflects the responses that exist
            ' now.
            refreshResponses = closers.GetTitlePartnerResponseByCCMasterID(ccMasterId, clientId)
            uxTitleSearchDocumentsGridView.TableElement.Update(GridUINotifyAction.DataChanged)
        End Using
    End Sub

    Private Sub _savedDocumentsThread_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles _savedDocumentsThread.DoWork
        ' Runs on a worker thread and only replaces _docs. The grid is bound in the completion
        ' handler, which runs on the UI thread.
        _docs = HelperFunctions.GetSavedDocuments(clientId, ccMasterId, args(2), args(1).Trim, docsInCloud, Nothing)
    End Sub

    Private Sub _savedDocumentsThread_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs) Handles _savedDocumentsThread.RunWorkerCompleted
        ' Binding between BeginUpdate and EndUpdate keeps the grid from redrawing after each
        ' change. Rows are sorted by DocName ascending.
        uxAttachDocumentsGridView.TableElement.BeginUpdate()
        uxAttachDocumentsGridView.SortDescriptors.Clear()
        uxAttachDocumentsGridView.SortDescriptors.Add(New Telerik.WinControls.Data.SortDescriptor("DocName", System.ComponentModel.ListSortDirection.Ascending))
        uxAttachDocumentsGridView.EnableSorting = True

        uxAttachDocumentsGridView.DataSource = Nothing
        uxAttachDocumentsGridView.DataSource = _docs
        If _docs.Count > 0 Then
            uxAttachDocumentsGridView.ChildRows(0).IsCurrent = True
        End If
        uxAttachDocumentsGridView.TableElement.EndUpdate()
    End Sub
    Private Sub CancelOrder(e As GridViewCellEventArgs)
        Try
            Using frm As New RejectForm
                frm.isCancelOrder = True
                frm.ShowDialog()
                ' RejectForm is reused as the cancel dialog; its cancel flag is set when the user
                ' backs out. A blank reason is sent as N/A.
                If Not frm.cancel Then
                    Dim reason As String = frm.reason.Trim()
                    If reason = String.Empty Then reason = "N/A"
                    ' The order type is passed as Lien, and the order id comes from the clicked
                    ' row.
                    APIFunctions.CancelOrder(partner, "Lien", creds.userName, args(1).Trim, ccMasterId, clientId, e.Row.Cells("OrderId").Value, reason)
                End If
            End Using

        Catch ex As Exception
            MessageBox.Show(ex.Message & vbNewLine & "at CancelOrder")
        End Try
        ' The order grid reloads after the dialog whether a cancel was sent, skipped or failed, so
        ' the statuses shown come from the server.
        uxFilesWaitingBar.StartWaiting()
        uxFilesWaitingBar.Visible = True
        If Not _lienSearchDocuments.IsBusy Then
            _lienSearchDocuments.RunWorkerAsync()
        End If

    End Sub

    Private Sub ViewDocument(e As GridViewCellEventArgs)
        Using New WaitCursor()
            Try
                ' The document name and id are stored in args(6) and args(7) of the shared array
                ' before the download.
                args(6) = uxTitleSearchDocumentsGridView.Rows(e.RowIndex).Cells("Documentname").Value
                args(7) = uxTitleSearchDocumentsGridView.Rows(e.RowIndex).Cells("DocumentId").Value

                ' The download dialog saves into the file's archive folder. The file is opened
                ' with its associated program only if it then exists there, so a failed download
                ' opens nothing.
                DownloadDocumentFromCloud(args(0), args(1).Trim, args(7), args(2) & "ARCHIVE DOCUMENTS\" & HelperFunctions.ValidFileName(args(1).Trim) & "\")

                Dim docName As String = args(2) & "ARCHIVE DOCUMENTS\" & HelperFunctions.ValidFileName(args(1).Trim) & "\" & args(6)

                If IO.File.Exists(docName) Then
                    Process.Start(docName)
                End If
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End Using
    End Sub
    ''' <summary>
    ''' The RadForm1 dialog uploads the file, and the new id is then looked up by file name alone.
    ''' Returns 0 when anything throws, and the submit handler treats 0 as not uploaded.
    ''' </summary>
    Private Function UploadDocument(docName As String) As Long

        Dim docId As Int64 = 0
        Try
            Using frm = New RadForm1
                frm.creds = creds
                frm.uploadDocumentFullName = docName
                frm.clientId = clientId
                frm.ccMasterId = ccMasterId
                frm.ShowDialog()
            End Using

            docId = APIFunctions.GetDocumentIdByName(args(0), args(1).Trim, IO.Path.GetFileName(docName), creds.userName, creds.userPassword)

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

        Return docId

    End Function
    Private Sub uxTitleSearchDocumentsGridView_CellFormatting(sender As Object, e As CellFormattingEventArgs) Handles uxTitleSearchDocumentsGridView.CellFormatting
        Select Case e.CellElement.ColumnInfo.Name
            Case "View"

            Case "Cancel"
                Dim row As Telerik.WinControls.UI.GridViewRowInfo = e.Row
                ' Cancelled, Canceled and Held all disable the Cancel button. The else branch sets
                ' Enabled back to True because cell elements are reused across rows.
                If (row.Cells("OrderStatus").Value = "Cancelled" OrElse row.Cells("OrderStatus").Value = "Held" OrElse row.Cells("OrderStatus").Value = "Canceled") Then
                    e.CellElement.Enabled = False
                Else
                    e.CellElement.Enabled = True
                End If

            Case "Refresh"
                ' Every row shows the total number of responses for the master record, not a count
                ' for that row.
                TryCast(e.CellElement.Children(0), Telerik.WinControls.UI.RadButtonElement).Text = "Refresh (" & refreshResponses.Count & ")"
                e.CellElement.Enabled = True
        End Select

        ' For command buttons that carry an image, the fill and border are collapsed so only the
        ' image shows. The exact type comparison limits this to plain command cells.
        If e.CellElement.GetType() Is GetType(Telerik.WinControls.UI.GridCommandCellElement) Then
            Dim buttonCell As GridCommandCellElement = TryCast(e.CellElement, GridCommandCellElement)
            If Not buttonCell Is Nothing Then
                Dim b As RadButtonItem = e.CellElement.Children(0)
                If Not b.Image Is Nothing Then
                    buttonCell.CommandButton.ButtonFillElement.Visibility = ElementVisibility.Collapsed
                    buttonCell.CommandButton.BorderElement.Visibility = ElementVisibility.Collapsed
                End If

            End If
        End If

    End Sub

    Private Sub LienSearch_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        PictureBox1.SizeMode = PictureBoxSizeMode.Normal
        ' Replaces the resource logo set in Load with the logo field; if logo is Nothing, the box
        ' ends up empty.
        PictureBox1.Image = logo
    End Sub

    ''' <summary>
    ''' RadForm1 does the download, given the document id and target folder. Errors are shown rather
    ''' than rethrown, so ViewDocument still goes on to check whether the file exists.
    ''' </summary>
    Private Sub DownloadDocumentFromCloud(clientNo As String, fileNo As String, docId As String, archivePath As String)
        Try
            Using frm = New RadForm1
                frm.creds = creds
                frm.docId = docId
                frm.archivePath = archivePath
                frm.ccMasterId = ccMasterId
                frm.clientId = clientId
                frm.ShowDialog()
            End Using
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub btnCredentials_Click(sender As Object, e As EventArgs) Handles btnCredentials.Click
        ' The helper returns the credentials to keep. The partner login label and the workers are
        ' then refreshed so they use those credentials.
        credsCollab = HelperFunctions.ChangeCollaborationCredentials(clientId, creds, credsCollab, partner)
        uxPartnerLogin.Text = credsCollab.Credential.CollabUserName
        SetupPartnerScreen()
    End Sub

    ''' <summary>
    ''' Each worker starts only if it is idle, so calls from Load, from a credential change or from
    ''' EULA acceptance raise no IsBusy error. Exceptions thrown here are caught and not reported.
    ''' </summary>
    Private Sub SetupPartnerScreen()

        Try

            '' Setup Grid
            If Not _lienSearchDocuments.IsBusy Then
                uxFilesWaitingBar.StartWaiting()
                uxFilesWaitingBar.Visible = True
                _lienSearchDocuments.RunWorkerAsync()
            End If

            If Not _InitializeThread.IsBusy Then
                uxInitializeWaitingBar.StartWaiting()
                uxInitializeWaitingBar.Visible = True
                _InitializeThread.RunWorkerAsync()
            End If

            If Not _savedDocumentsThread.IsBusy Then
                _savedDocumentsThread.RunWorkerAsync()
            End If

            If partner = "PDR" Then
                If Not _savedDocumentsThread.IsBusy Then
                    _savedDocumentsThread.RunWorkerAsync()
                End If
            End If
        Catch ex As Exception

        End Try


    End Sub

    Private Sub _InitializeThread_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles _InitializeThread.DoWork
        Try
            ' Product types depend on the property state, so prop must be loaded first. On failure
            ' a message appears and Result stays Nothing, which the completion handler skips.
            e.Result = Newtonsoft.Json.JsonConvert.DeserializeObject(Of CATICTitleIntialize)(APIFunctions.CallBrariZaAPI(WebMethods.GETMethod, "Title/CATIC/GetProductTypes" & "?emailAddress=" & Uri.EscapeDataString(creds.userName) & "&PropertyState=" & prop.PROPSTATE & "&ClientID=" & clientId, ""))
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub _InitializeThread_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs) Handles _InitializeThread.RunWorkerCompleted
        ' Runs on the UI thread. A Nothing result or an unsuccessful response leaves the drop-down
        ' lists unfilled.
        If e.Result IsNot Nothing Then
            Dim ctsresponse As CATICTitleIntialize = CType(e.Result, CATICTitleIntialize)
            If Not ctsresponse.success Then
                MsgBox(ctsresponse.ErrorMessage)
                Exit Sub
            End If
            Try
                ' Saved for the request-type query and the submit request.
                CATICStateID = ctsresponse.StateID

                Dim townDefault As CATICTown = New CATICTown
                townDefault.townKey = "-1"
                townDefault.townName = "-- Please Select --"
                ' A placeholder with key -1 is put first so the submit handler can tell when no
                ' town was chosen.
                ctsresponse.town.Insert(0, townDefault)
                uxTown.DisplayMember = "townName"
                uxTown.ValueMember = "townKey"
                uxTown.DataSource = ctsresponse.town
                ' Preselects the town whose name matches the property city, ignoring case and
                ' surrounding spaces. Without a match, the placeholder stays selected.
                For Each ditem As Telerik.WinControls.UI.RadListDataItem In uxTown.Items
                    If String.Equals(ditem.Text.Trim, prop.PROPCITY.Trim, StringComparison.OrdinalIgnoreCase) Then
                        ditem.Selected = True
                        Exit For
                    End If
                Next

                uxPropertyType.DisplayMember = "description"
                uxPropertyType.ValueMember = "id"
                uxPropertyType.DataSource = ctsresponse.propertyTypes
                For Each ditem As Telerik.WinControls.UI.RadListDataItem In uxPropertyType.Items
                    ' The property type is preselected the same way, from the property record's
                    ' type.
                    If String.Equals(ditem.Text.Trim, prop.PROPTYPE.Trim, StringComparison.OrdinalIgnoreCase) Then
                        ditem.Selected = True
                        Exit For
                    End If
                Next

                uxMunicipalType.DisplayMember = "description"
                uxMunicipalType.ValueMember = "id"
                uxMunicipalType.DataSource = ctsresponse.municipalTypes

                uxTransactionType.DisplayMember = "description"
                uxTransactionType.ValueMember = "id"
                uxTransactionType.DataSource = ctsresponse.TransactionTypes


                Dim transactionType As String
                ' The transaction type follows the master record's refinance flag. A list entry is
                ' preselected only if its text reads refinance or purchase.
                If entCcMaster.REFINANCE Then
                    transactionType = "refinance"
                Else
                    transactionType = "purchase"
                End If

                For Each ditem As Telerik.WinControls.UI.RadListDataItem In uxTransactionType.Items
                    If String.Equals(ditem.Text.Trim, transactionType, StringComparison.OrdinalIgnoreCase) Then
                        ditem.Selected = True
                        Exit For
                    End If
                Next

                If entCcMaster.CLOSEDATE.HasValue Then
                    ' The closing date is filled only when a real value exists; Date.MinValue
                    ' counts as no date.
                    If entCcMaster.CLOSEDATE <> Date.MinValue Then
                        uxClosingDate.Value = entCcMaster.CLOSEDATE.Value
                    End If
                End If

            Catch ex As Exception
                MsgBox("Error getting Catic Data - " & ex.Message)
            End Try
        End If
        uxInitializeWaitingBar.StopWaiting()
        uxInitializeWaitingBar.Visible = False

    End Sub

    Private Sub _lienSearchDocuments_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles _lienSearchDocuments.DoWork
        Dim tts As New List(Of ccLink.tblTitleSearch)
        Try
            Dim tsgd As New TitleSearchGetDocumentsRequest
            With tsgd
                .ClientNo = args(0)
                .FileNo = args(1).Trim
                .TitleSearchPartner = partner
                ' WestcorTitleSearch is sent as Westcor, and every other partner name is sent
                ' unchanged.
                If partner = "WestcorTitleSearch" Then
                    .TitleSearchPartner = "Westcor"
                End If

                .EmailID = creds.userName
            End With

            ' Posts the client number, file number, partner and user email, and deserializes the
            ' returned list of orders.
            tts = Newtonsoft.Json.JsonConvert.DeserializeObject(Of List(Of ccLink.tblTitleSearch))(APIFunctions.CallBrariZaAPI(WebMethods.POSTMethod, "User/TitleSearch/GetTitleSearchDocumentsByPartner", Newtonsoft.Json.JsonConvert.SerializeObject(tsgd)))

        Catch ex As Exception
            Console.WriteLine(ex.Message)
            ' Invoke shows the message on the UI thread, because this handler runs on a worker.
            ' The empty list created above is then returned as the result.
            Me.Invoke(New MethodInvoker(Sub() MsgBox(ex.Message)))
        End Try

        e.Result = tts

    End Sub

    Private Sub _lienSearchDocuments_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs) Handles _lienSearchDocuments.RunWorkerCompleted
        uxTitleSearchDocumentsGridView.TableElement.BeginUpdate()
        uxTitleSearchDocumentsGridView.SortDescriptors.Clear()
        ' Newest orders come first by CreateDateTime. A Nothing result binds an empty grid and
        ' skips selecting the first row.
        uxTitleSearchDocumentsGridView.SortDescriptors.Add(New Telerik.WinControls.Data.SortDescriptor("CreateDateTime", System.ComponentModel.ListSortDirection.Descending))
        uxTitleSearchDocumentsGridView.EnableSorting = True
        uxTitleSearchDocumentsGridView.DataSource = e.Result
        If e.Result IsNot Nothing AndAlso e.Result.Count > 0 Then
            uxTitleSearchDocumentsGridView.ChildRows(0).IsCurrent = True
        End If
        uxTitleSearchDocumentsGridView.TableElement.EndUpdate()
        ' Columns are resized after EndUpdate so their widths fit the loaded data.
        HelperFunctions.ResizeGridColumns(uxTitleSearchDocumentsGridView)
        uxFilesWaitingBar.StopWaiting()
        uxFilesWaitingBar.Visible = False

    End Sub

    Private Sub LienSearch_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' Closing is cancelled while any worker runs, because the completion handlers write to
        ' this form's controls.
        If _InitializeThread.IsBusy OrElse _lienSearchDocuments.IsBusy OrElse _savedDocumentsThread.IsBusy Then
            ' message for user
            e.Cancel = True
        End If

    End Sub

    Private Sub CATICTitleSearch_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If isThreadRunning() Then
            Do Until isThreadRunning()
                Thread.Sleep(20)
            Loop
        End If

    End Sub
    ''' <summary>
    ''' True when any of the three workers is busy.
    ''' </summary>
    Private Function isThreadRunning() As Boolean

        Dim b As Boolean = False

        If _InitializeThread.IsBusy OrElse _lienSearchDocuments.IsBusy OrElse _savedDocumentsThread.IsBusy Then
            ' message for user
            b = True
        End If

        Return b

    End Function

    Private Sub ucSubmitTitleSearch_Click(sender As Object, e As EventArgs) Handles ucSubmitTitleSearch.Click
        ' Submit requires a closing date and a real town; -1 is the placeholder inserted by the
        ' initialize completion handler.
        If uxClosingDate.Value = Nothing Then
            MsgBox("Please enter Closing date")
            Exit Sub
        End If

        If uxTown.SelectedValue = "-1" Then
            MsgBox("Please select the property town")
            Exit Sub
        End If

        Dim submitDocIds As New List(Of Int64)
        ' Column 0 marks the rows to send, column 2 holds the full path, and column 3 holds the
        ' document id, with 0 meaning none. A row whose upload returns 0 keeps its mark and is
        ' left out of the request.
        For Each row As GridViewRowInfo In uxAttachDocumentsGridView.Rows

            If row.Cells(0).Value <> 0 Then
                Dim docId As Int64 = 0

                '' check if need to upload doc
                If docsInCloud Then
                    If (row.Cells(3).Value = 0) Then
                        docId = UploadDocument(row.Cells(2).Value)
                        If docId <> 0 Then
                            submitDocIds.Add(docId)
                            row.Cells(3).Value = docId
                            ' Clearing the mark means a later submit does not send this document
                            ' again.
                            row.Cells(0).Value = 0
                        End If
                    Else
                        docId = row.Cells(3).Value
                        submitDocIds.Add(docId)
                        row.Cells(0).Value = 0

                    End If
                Else
                    docId = UploadDocument(row.Cells(2).Value)
                    If docId <> 0 Then
                        submitDocIds.Add(docId)
                        row.Cells(3).Value = docId
                        row.Cells(0).Value = 0
                    End If
                End If

                '' check if in cloud, submit docId

                '' if not in cloud, upload doc
                '' All documents idds need to be stored in the submitDocIds 
            End If

        Next
        ' Most values are the ids selected in the drop-down lists. townKey gets the whole bound
        ' town item rather than its key, and fileNo gets the untrimmed args(1).
        Dim sR As New SubmitRequest
        sR.ccMasterID = ccMasterId
        sR.ClientID = clientId
        sR.emailAddress = creds.userName
        sR.municipalTypes = uxMunicipalType.SelectedValue
        sR.NeedBy = uxNeedByDatePicker.Value
        sR.productType = uxRequestType.SelectedValue
        sR.propertyType = uxPropertyType.SelectedValue
        sR.transactionType = uxTransactionType.SelectedValue
        sR.townKey = uxTown.SelectedItem.DataBoundItem
        sR.stateID = CATICStateID
        sR.documentIds = submitDocIds
        sR.comments = uxInstructionsTextBox.Text
        sR.closingDate = uxClosingDate.Value
        sR.fileNo = args(1)

        Dim submitResponse As Response = Newtonsoft.Json.JsonConvert.DeserializeObject(Of Response)(APIFunctions.CallBrariZaAPI(WebMethods.POSTMethod, "Title/CATIC/SubmitSearch", Newtonsoft.Json.JsonConvert.SerializeObject(sR)))

        ' On success the order grid reloads. A non-empty ErrorMessage is still shown, as
        ' information, in place of the success text.
        If submitResponse.success Then
            uxFilesWaitingBar.Visible = True
            uxFilesWaitingBar.StartWaiting()
            If Not _lienSearchDocuments.IsBusy Then
                _lienSearchDocuments.RunWorkerAsync()
            End If
            If String.IsNullOrEmpty(submitResponse.ErrorMessage) Then
                MsgBox("Title Search Submitted successfully", vbInformation, Text)
            Else
                MsgBox(submitResponse.ErrorMessage, vbInformation, Text)
            End If
        Else
            MsgBox("Error submitting Title Search : " & submitResponse.ErrorMessage, vbCritical, Text)
        End If
    End Sub

    Private Sub btnAcceptEULA_Click(sender As Object, e As EventArgs) Handles btnAcceptEULA.Click
        ' The reply is parsed but not checked; the EULA panel is hidden and setup runs either way.
        Newtonsoft.Json.JsonConvert.DeserializeObject(Of Response)(APIFunctions.CallBrariZaAPI(WebMethods.GETMethod, "Title/CATIC/UpateEULAAccepted" & "?userName=" & Uri.EscapeDataString(creds.userName) & "&ClientID=" & clientId, ""))
        eulaMessage.Visible = False
        SetupPartnerScreen()
    End Sub

    Private Sub uxPropertyType_SelectedIndexChanged(sender As Object, e As Telerik.WinControls.UI.Data.PositionChangedEventArgs) Handles uxPropertyType.SelectedIndexChanged
        ' Request types depend on both the property type and the transaction type, so each handler
        ' waits until both lists have a selection.
        If uxPropertyType.SelectedIndex <> -1 Then
            If uxTransactionType.SelectedIndex <> -1 Then
                LoadRequestType()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sends the selected property type id, the stored state id and the selected transaction type
    ''' id. On success it fills uxRequestType and enables Submit; on failure it shows the message
    ''' and disables Submit.
    ''' </summary>
    Private Sub LoadRequestType()

        Dim requestString As String = "userName=" & Uri.EscapeDataString(creds.userName) & "&PropertyTypeID=" & uxPropertyType.SelectedValue & "&StateID=" & CATICStateID & "&TransactionType=" & uxTransactionType.SelectedValue & "&ClientID=" & clientId
        Dim ctsResponse As CATICTitleIntialize = Newtonsoft.Json.JsonConvert.DeserializeObject(Of CATICTitleIntialize)(APIFunctions.CallBrariZaAPI(WebMethods.GETMethod, "Title/CATIC/GetRequestType" & "?" & requestString, ""))
        If ctsResponse.success Then
            ucSubmitTitleSearch.Enabled = True
            uxRequestType.DisplayMember = "description"
            uxRequestType.ValueMember = "id"
            uxRequestType.DataSource = ctsResponse.productTypes
        Else
            MsgBox(ctsResponse.ErrorMessage, vbCritical, Text)
            ucSubmitTitleSearch.Enabled = False

        End If
    End Sub

    Private Sub uxTransactionType_SelectedIndexChanged(sender As Object, e As Telerik.WinControls.UI.Data.PositionChangedEventArgs) Handles uxTransactionType.SelectedIndexChanged
        ' Same guard as the property-type handler, so whichever list gets its selection last
        ' triggers the load.
        If uxPropertyType.SelectedIndex <> -1 Then
            If uxTransactionType.SelectedIndex <> -1 Then
                LoadRequestType()
            End If
        End If
    End Sub


    Private Sub uxTitleSearchDocumentsGridView_Click(sender As Object, e As EventArgs) Handles uxTitleSearchDocumentsGridView.Click

    End Sub
End Class
