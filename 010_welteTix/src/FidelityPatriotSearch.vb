' Lets a user pick an issuing agent, order a search for the file named by args(1), store each
' returned PDF, and list past orders and stored documents. On load it reads the file's master and
' property records, then starts up to three BackgroundWorkers: one gets a vendor token, a user
' token and the agent list; one gets past orders; one builds the document list from a web API or
' from PDFs in a local archive folder. Each DoWork fills a form field, and the matching
' RunWorkerCompleted binds that field to a grid or dropdown on the UI thread. Ordering a search
' uploads each returned party's file, then reruns the orders and documents workers.
Imports System.ComponentModel
Imports System.IO
Imports System.Net
Imports Newtonsoft.Json
Imports Telerik.WinControls.UI

Public Class FidelityPatriotSearch

    ''' <summary>
    ''' Indexed at 0, 1 and 2. args(1) is trimmed and used as the file number. args(2) feeds the
    ''' DALs and is joined directly with "ARCHIVE DOCUMENTS\", so it has to end in a path separator.
    ''' args(0) is passed only to DocumentViewer.
    ''' </summary>
    Public args() As String
    Public creds As Models.Credentials.LinkCredentials = Nothing
    Public logo As Image = Nothing
    Public dbEngine As DbRoutines = Nothing
    Public clientId As Integer = 0
    Public ccMasterId As Long = 0
    ''' <summary>
    ''' Chooses where documents come from: the web API when True, the local archive folder when
    ''' False. When True, viewing a document also downloads it first.
    ''' </summary>
    Public docsInCloud As Boolean = False
    ''' <summary>
    ''' The agent and order workers do real work only when this equals the literal checked in
    ''' SetupPartnerScreen. The documents worker runs whatever its value.
    ''' </summary>
    Public partner As String = String.Empty
    Public credsCollab As Models.Credentials.StoredCredentialResponse = Nothing
    Private entCcMaster As CCLink.CCMASTER = Nothing
    Private entProperty As CCLink.PROPERTY = Nothing
    ''' <summary>
    ''' jwtToken, userInfo and issuingAgents act as caches. The agents worker fetches each one only
    ''' while it is still empty or Nothing, so a rerun requests only what is missing.
    ''' </summary>
    Private jwtToken As String = String.Empty
    Private patriotOrders As List(Of tblPatriotSearch) = New List(Of tblPatriotSearch)
    Private userInfo As FidelityUserInfo = Nothing
    Private issuingAgents As GetJacketAgentsResponse = Nothing
    Public MRUBranch As String = String.Empty
    Private docs As List(Of CCLink.tblDocument) = New List(Of CCLink.tblDocument)
    ''' <summary>
    ''' A BackgroundWorker throws InvalidOperationException if RunWorkerAsync is called while it is
    ''' still busy. Each of these three must finish before it is started again.
    ''' </summary>
    Dim WithEvents _issuingAgentsThread As New BackgroundWorker()
    Dim WithEvents _patriotOrdersThread As New BackgroundWorker()
    Dim WithEvents _DocumentsThread As New BackgroundWorker()

    Private Sub FidelityPatriotSearch_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Using New WaitCursor

            Try

                PictureBox1.SizeMode = PictureBoxSizeMode.Normal
                PictureBox1.Image = logo
                Text = "Services Gateway - Patriot Search (" & partner & ") - " & args(1).Trim
                uxUserLabel.Text = "Closers' Link User:"
                uxUser.Text = creds.userName
                uxDocsInCloud.Text = docsInCloud.ToString
                uxDocsInCloudLabel.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
                CommandBarSeparator1.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
                uxDocsInCloud.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
                uxPartnerLoginSep.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
                uxPartnerLoginLabel.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
                uxPartnerLogin.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
                ' The records must be read before SetupPartnerScreen, because the agents worker
                ' reads entProperty.PROPSTATE. Property record 1 of the file is the one used.
                Dim _ccmasterDAL = New CcMasterDAL(args(2), dbEngine)
                entCcMaster = _ccmasterDAL.GetRecord(args(1).Trim)
                Dim _propDAL = New PropertyDAL(args(2), dbEngine)
                entProperty = _propDAL.GetRecord(args(1).Trim, 1)
                SetupPartnerScreen()
                uxDocumentsWaitingBar.Visible = True
                uxDocumentsWaitingBar.StartWaiting()
                ' The documents worker is started here and after each order. SetupPartnerScreen
                ' starts the other two.
                _DocumentsThread.RunWorkerAsync()
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try

        End Using
    End Sub


    Private Sub uxJacketAgent_PopupOpened(sender As Object, e As EventArgs) Handles uxJacketAgent.PopupOpened
        ResizeDropDownWindow(uxJacketAgent)
    End Sub


    ''' <summary>
    ''' Replaces credsCollab with the result of ChangeCollaborationCredentials and reruns
    ''' SetupPartnerScreen. Cached tokens and agents are kept, so the agents worker rebinds the
    ''' existing lists.
    ''' </summary>
    Private Sub btnCredentials_Click(sender As Object, e As EventArgs)
        credsCollab = ChangeCollaborationCredentials(clientId, creds, credsCollab, partner)
        uxPartnerLogin.Text = credsCollab.Credential.CollabUserName
        SetupPartnerScreen()
    End Sub

    ''' <summary>
    ''' Starts the agents and orders workers only for the one partner value. Any exception from
    ''' RunWorkerAsync, such as a worker that is still busy, is swallowed with no message.
    ''' </summary>
    Private Sub SetupPartnerScreen()
        Try

            If partner = "Fidelity" Then
                _issuingAgentsThread.RunWorkerAsync()
                _patriotOrdersThread.RunWorkerAsync()
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub FidelityPatriotSearch_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        PictureBox1.SizeMode = PictureBoxSizeMode.Normal
        PictureBox1.Image = logo

    End Sub

    ''' <summary>
    ''' Telerik reuses cell elements as rows scroll, so both branches set Enabled explicitly.
    ''' Otherwise a disabled state could carry over to another row.
    ''' </summary>
    Private Sub uxOrdersGridView_CellFormatting(sender As Object, e As CellFormattingEventArgs) Handles uxOrdersGridView.CellFormatting

        Select Case e.CellElement.ColumnInfo.Name
            Case "View"
                If e.Row.Cells("Documentname").Value = String.Empty Then
                    e.CellElement.Enabled = False
                Else
                    e.CellElement.Enabled = True

                End If
            Case "Cancel"
                With e.Row
                    ' Both spellings of the cancelled status, plus "Held", disable the Cancel
                    ' button. Any other status leaves it enabled.
                    If .Cells("OrderStatus").Value = "Cancelled" OrElse .Cells("OrderStatus").Value = "Held" OrElse .Cells("OrderStatus").Value = "Canceled" Then
                        e.CellElement.Enabled = False
                    Else
                        e.CellElement.Enabled = True
                    End If
                End With
        End Select

        ' The type check is exact, so subclasses of GridCommandCellElement are skipped. For
        ' command buttons that show an image, the fill and border are hidden so only the image
        ' shows.
        If e.CellElement.[GetType]() Is GetType(GridCommandCellElement) Then
            Dim cell As GridCommandCellElement = TryCast(e.CellElement, GridCommandCellElement)

            If cell IsNot Nothing Then
                If DirectCast(e.CellElement.Children(0), RadButtonElement).Image IsNot Nothing Then
                    cell.CommandButton.ButtonFillElement.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
                    cell.CommandButton.BorderElement.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Runs off the UI thread in three dependent steps: vendor token, then user token, then agents.
    ''' An unsuccessful userInfo is still cached, so later runs don't request it again.
    ''' </summary>
    Private Sub _cplJacketInitialize_DoWork(sender As Object, e As DoWorkEventArgs) Handles _issuingAgentsThread.DoWork
        If partner = "Fidelity" Then
            If String.IsNullOrEmpty(jwtToken) = True Then
                jwtToken = JsonConvert.DeserializeObject(Of String)(APIFunctions.CallBrariZaAPI(WebMethods.GETMethod, "Fidelity/GetVendorToken", String.Empty))
            End If

            If userInfo Is Nothing Then
                ' The anonymous object serializes to JSON with the property names jwtToken and
                ' emailAddress as written here.
                Dim _uiRequest = New With {.jwtToken = jwtToken, .emailAddress = creds.userName}
                userInfo = JsonConvert.DeserializeObject(Of FidelityUserInfo)(APIFunctions.CallBrariZaAPI(WebMethods.POSTMethod, "Fidelity/CPLJacket/GetToken", JsonConvert.SerializeObject(_uiRequest)))
            End If

            If userInfo.success = True AndAlso issuingAgents Is Nothing Then
                ' The agent list depends on the property's state, so a different property state
                ' can give a different set of agents.
                Dim _jaRequest = New With {.userToken = userInfo.user_token, .PropertyState = entProperty.PROPSTATE, .emailAddress = creds.userName}
                issuingAgents = JsonConvert.DeserializeObject(Of GetJacketAgentsResponse)(APIFunctions.CallBrariZaAPI(WebMethods.POSTMethod, "Fidelity/CPLJacket/GetJacketAgents", JsonConvert.SerializeObject(_jaRequest)))
            End If
        End If
    End Sub
    ''' <summary>
    ''' Runs on the UI thread. A worker error or a user token failure is reported and stops before
    ''' the agents are checked.
    ''' </summary>
    Private Sub _cplJacketInitialize_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs) Handles _issuingAgentsThread.RunWorkerCompleted
        If partner = "Fidelity" Then
            If e.Error IsNot Nothing Then
                MsgBox(e.Error.Message, MsgBoxStyle.Critical, Text)
                Exit Sub
            End If
            If userInfo.success = False Then
                MsgBox("Error Getting User Token :" & userInfo.ErrorMessage, MsgBoxStyle.Critical, Text)
                Exit Sub
            End If

            If issuingAgents.success = False Then
                MsgBox(issuingAgents.ErrorMessage, MsgBoxStyle.Critical, Text)
                Exit Sub
            Else
                ' The dropdown shows each agent's Display text. Its SelectedValue is the
                ' agentNumber, which the order request later places in the query string.
                uxJacketAgent.DisplayMember = "Display"
                uxJacketAgent.ValueMember = "agentNumber"
                uxJacketAgent.DataSource = issuingAgents.agents
            End If
        End If
    End Sub

    Private Sub uxJacketAgent_VisualListItemFormatting(sender As Object, args As VisualItemFormattingEventArgs) Handles uxJacketAgent.VisualListItemFormatting
        args.VisualItem.Font = uxJacketAgent.Font
    End Sub


    ''' <summary>
    ''' The check looks for the placeholder text in the dropdown. Any selected agent whose text
    ''' lacks "Please Select" passes.
    ''' </summary>
    Private Sub uxGetLienSearchButton_Click(sender As Object, e As EventArgs) Handles uxGetLienSearchButton.Click
        If uxJacketAgent.Text.Contains("Please Select") Then
            MsgBox("Please enter an Issuing Agent before ordering search.", MsgBoxStyle.Critical, Text)
            Exit Sub
        End If

        Try
            ' Only the email is URI-escaped. For example, ccMasterId 42 and clientId 7 give
            ' "...&CCMasterID=42&clientID=7&agentNumber=" followed by the selected agent number.
            Dim request As WebRequest = WebRequest.Create(APIFunctions.MakeRequestPath("Fidelity/CPLJacket/GetPatriotSearch?emailAddress=" & Uri.EscapeDataString(creds.userName) & "&CCMasterID=" & ccMasterId & "&clientID=" & clientId.ToString & "&agentNumber=" & uxJacketAgent.SelectedValue))
            request.Method = "GET"
            ' 60000 ms is 60 seconds. GetResponse throws a WebException on a timeout or an HTTP
            ' error status, and the Catch below shows its message.
            request.Timeout = 60000
            request.ContentType = "application/json"
            ' File content comes back inside the JSON, so the length limit is raised to
            ' Integer.MaxValue. With the default limit, a large response would throw during
            ' Deserialize.
            Dim js As System.Web.Script.Serialization.JavaScriptSerializer = New System.Web.Script.Serialization.JavaScriptSerializer() With {.MaxJsonLength = Integer.MaxValue}
            Dim psResponse As Jackets.FidelityDocuments.CreatePatriotSearchResponse = Nothing
            Using reader As StreamReader = New StreamReader(request.GetResponse().GetResponseStream())
                Dim responseString As String = reader.ReadToEnd()
                psResponse = js.Deserialize(Of Jackets.FidelityDocuments.CreatePatriotSearchResponse)(responseString)
            End Using
            ' A null response gets only the generic text. An unsuccessful one also gets the
            ' server's ErrorMessage after a blank line.
            If psResponse Is Nothing OrElse psResponse.success = False Then
                Dim viewErrorMessage = "An error occurred retrieving Patriot Search."
                If psResponse IsNot Nothing Then
                    viewErrorMessage &= vbCrLf & vbCrLf & psResponse.ErrorMessage
                End If
                MessageBox.Show(viewErrorMessage, "Error Occurred", MessageBoxButtons.OK)
                Exit Sub
            End If
            ' Up to four parties can return a file, and each non-null one is uploaded separately.
            ' The file name comes from the Value of the first FileDetails entry. First throws if
            ' that collection is empty, which ends up in the Catch.
            If psResponse.robj.EntityBuyer IsNot Nothing Then
                UploadDocumentToCloud(args, clientId, ccMasterId, creds, psResponse.robj.EntityBuyer.FileDetails.First.Value, "Patriot Search", psResponse.robj.EntityBuyer.FileContent, docsInCloud)
            End If
            If psResponse.robj.EntitySeller IsNot Nothing Then

                UploadDocumentToCloud(args, clientId, ccMasterId, creds, psResponse.robj.EntitySeller.FileDetails.First.Value, "Patriot Search", psResponse.robj.EntitySeller.FileContent, docsInCloud)
            End If
            If psResponse.robj.IndividualBuyer IsNot Nothing Then

                UploadDocumentToCloud(args, clientId, ccMasterId, creds, psResponse.robj.IndividualBuyer.FileDetails.First.Value, "Patriot Search", psResponse.robj.IndividualBuyer.FileContent, docsInCloud)
            End If
            If psResponse.robj.IndividualSeller IsNot Nothing Then

                UploadDocumentToCloud(args, clientId, ccMasterId, creds, psResponse.robj.IndividualSeller.FileDetails.First.Value, "Patriot Search", psResponse.robj.IndividualSeller.FileContent, docsInCloud)
            End If
            ' After the uploads, both lists are refreshed. If either worker is still busy from an
            ' earlier run, RunWorkerAsync throws and the Catch reports it.
            _patriotOrdersThread.RunWorkerAsync()
            uxDocumentsWaitingBar.Visible = True
            uxDocumentsWaitingBar.StartWaiting()
            _DocumentsThread.RunWorkerAsync()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Replaces patriotOrders as a whole. The grid binds to the new list only in
    ''' RunWorkerCompleted, on the UI thread.
    ''' </summary>
    Private Sub _patriotOrdersThread_DoWork(sender As Object, e As DoWorkEventArgs) Handles _patriotOrdersThread.DoWork
        If partner = "Fidelity" Then
            patriotOrders = JsonConvert.DeserializeObject(Of List(Of tblPatriotSearch))(APIFunctions.CallBrariZaAPI(WebMethods.GETMethod, "User/PatriotSearch/GetPatriotSearchOrdersByPartner?CCMasterID=" & ccMasterId & "&clientID=" & clientId.ToString & "&Partner=" & partner, String.Empty))
        End If
    End Sub

    ''' <summary>
    ''' e.Error is not checked here. If DoWork threw, patriotOrders still holds the previous list
    ''' and the grid is rebound to it.
    ''' </summary>
    Private Sub _patriotOrdersThread_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs) Handles _patriotOrdersThread.RunWorkerCompleted
        If partner = "Fidelity" Then
            uxOrdersGridView.DataSource = patriotOrders
        End If
    End Sub

    Private Sub _DocumentsThread_DoWork(sender As Object, e As DoWorkEventArgs) Handles _DocumentsThread.DoWork
        ' The list is reset at the start of every run, so entries from an earlier run never carry
        ' over.
        docs = New List(Of CCLink.tblDocument)
        If docsInCloud = True Then
            docs = JsonConvert.DeserializeObject(Of List(Of CCLink.tblDocument))(APIFunctions.CallBrariZaAPI(WebMethods.GETMethod, "PatriotSearch/GetPatriotDocuments?CCMasterID=" & ccMasterId & "&clientID=" & clientId.ToString & "&Partner=" & partner, String.Empty))
        Else
            ' For example, args(2) "C:\Data\" gives "C:\Data\ARCHIVE DOCUMENTS\" followed by
            ' ValidFileName of the trimmed file number. A missing folder leaves docs empty.
            Dim folder As String = args(2) & "ARCHIVE DOCUMENTS\" & ValidFileName(args(1).Trim)
            If Directory.Exists(folder) = True Then
                Dim dir As DirectoryInfo = New DirectoryInfo(folder)
                Dim fileList() As IO.FileInfo = dir.GetFiles("*.pdf")
                If fileList.Count <> 0 Then
                    For Each fInfo In fileList
                        ' The match is against FullName, so the folder path counts too. The first
                        ' matching prefix wins, and PDFs that match no prefix are left out.
                        ' DocumentID 0 marks a document that was found locally.
                        If fInfo.FullName.Contains("EntitySeller_") Then
                            Dim doc As New CCLink.tblDocument
                            doc.Active = True
                            doc.CreatedDateTime = fInfo.LastWriteTime
                            doc.DocType = "Patriot Search"
                            doc.DocumentID = 0
                            doc.DocumentName = fInfo.Name
                            doc.FileSize = fInfo.Length
                            docs.Add(doc)
                        ElseIf fInfo.FullName.Contains("EntityBuyer_") Then
                            Dim doc As New CCLink.tblDocument
                            doc.Active = True
                            doc.CreatedDateTime = fInfo.LastWriteTime
                            doc.DocType = "Patriot Search"
                            doc.DocumentID = 0
                            doc.DocumentName = fInfo.Name
                            doc.FileSize = fInfo.Length
                            docs.Add(doc)
                        ElseIf fInfo.FullName.Contains("IndBuyer_") Then
                            Dim doc As New CCLink.tblDocument
                            doc.Active = True
                            doc.CreatedDateTime = fInfo.LastWriteTime
                            doc.DocType = "Patriot Search"
                            doc.DocumentID = 0
                            doc.DocumentName = fInfo.Name
                            doc.FileSize = fInfo.Length
                            docs.Add(doc)
                        ElseIf fInfo.FullName.Contains("IndSeller_") Then
                            Dim doc As New CCLink.tblDocument
                            doc.Active = True
                            doc.CreatedDateTime = fInfo.LastWriteTime
                            doc.DocType = "Patriot Search"
                            doc.DocumentID = 0
                            doc.DocumentName = fInfo.Name
                            doc.FileSize = fInfo.Length
                            docs.Add(doc)
                        End If
                    Next
                End If
            End If
        End If
        Try
            ' Puts the newest documents first. The grid's sort descriptor applies the same order
            ' again after binding.
            docs = docs.OrderByDescending(Function(d) d.CreatedDateTime).ToList
        Catch ex As Exception
            MessageBox.Show("An error has occurred loading Documents." & vbCrLf & vbCrLf & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' On a worker error, the wait bar is stopped and the grid keeps its previous data source.
    ''' </summary>
    Private Sub _DocumentsThread_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs) Handles _DocumentsThread.RunWorkerCompleted
        If e.Error IsNot Nothing Then
            uxDocumentsWaitingBar.Visible = False
            uxDocumentsWaitingBar.StopWaiting()
            MessageBox.Show("An error has occurred loading Documents." & vbCrLf & vbCrLf & e.Error.Message)
            Exit Sub
        End If
        ' BeginUpdate/EndUpdate batch the sort reset, the rebinding and the current-row change
        ' into one refresh. Columns are resized only after EndUpdate.
        uxDocumentsGridView.TableElement.BeginUpdate()
        uxDocumentsGridView.SortDescriptors.Clear()
        uxDocumentsGridView.SortDescriptors.Add(New Telerik.WinControls.Data.SortDescriptor("CreatedDateTime", ListSortDirection.Descending))
        uxDocumentsGridView.EnableSorting = True
        uxDocumentsGridView.DataSource = docs
        ' Makes the first row current only when there is at least one document. With an empty
        ' list, ChildRows(0) would not exist.
        If docs.Count > 0 Then
            uxDocumentsGridView.ChildRows(0).IsCurrent = True
        End If
        uxDocumentsGridView.TableElement.EndUpdate()
        ResizeGridColumns(uxDocumentsGridView)

        uxDocumentsWaitingBar.Visible = False
        uxDocumentsWaitingBar.StopWaiting()

    End Sub

    Private Sub uxDocumentsGridView_CommandCellClick(sender As Object, e As GridViewCellEventArgs) Handles uxDocumentsGridView.CommandCellClick
        Try
            Select Case e.Column.Name
                Case "View"

                    ' Builds the viewer's Documents record from the bound row. FileSize.Value
                    ' throws if the row has no size, and the Catch below shows that message.
                    Dim thisdoc As CCLink.tblDocument = e.Row.DataBoundItem
                    Dim docInfo As String
                    Dim goodDoc As New Documents
                    goodDoc.createDate = thisdoc.CreatedDateTime
                    goodDoc.displayText = thisdoc.DocumentName
                    goodDoc.fileSize = thisdoc.FileSize.Value
                    goodDoc.id = thisdoc.DocumentID
                    goodDoc.name = thisdoc.DocumentName
                    ' Cloud documents are expected in a Downloads subfolder of the archive folder.
                    ' Local ones are read from the archive folder itself, the same folder the
                    ' documents worker scans.
                    If docsInCloud Then
                        docInfo = args(2) & "ARCHIVE DOCUMENTS\" & ValidFileName(args(1).Trim) & "\Downloads"
                    Else
                        docInfo = args(2) & "ARCHIVE DOCUMENTS\" & ValidFileName(args(1).Trim)
                    End If
                    goodDoc.fullName = docInfo & "\" & thisdoc.DocumentName
                    If docsInCloud Then
                        DownloadDocumentFromCloud(args, clientId, ccMasterId, creds, thisdoc.DocumentID)
                    End If
                    ' The viewer is modal and is disposed as soon as its dialog closes. Passing
                    ' MRUBranch carries the form's branch value into the viewer.
                    Using view = New DocumentViewer(args(1).Trim, docsInCloud, args(0), args(2), goodDoc, MRUBranch, Nothing)
                        view.ShowDialog()
                    End Using
            End Select
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub


End Class
