' Drives a form that runs SDN searches for one file and shows the resulting search orders and
' documents. On load it builds a selectable party list from the buyer and seller records and the
' lender, fills the office and underwriter dropdowns from a web API, and starts two background
' workers. One worker fetches search orders; the other gathers documents, either from the web API
' or from PDFs in the file's local archive folder. Each worker stores its result in a form field
' during DoWork and binds it to its grid in RunWorkerCompleted on the UI thread. The search button
' posts the selected parties and then reruns both workers to refresh the grids, and the add-name
' button appends free-text parties of type Other.
Imports System.ComponentModel
Imports welteTix.ccLink
Imports welteTix.Models.Partners.RennoMex
Imports Newtonsoft.Json
Imports welteTix.Models.SDNSearch
Public Class RennoMexPatriotSearch
    ''' <summary>
    ''' Load reads indexes 1 and 2, so at least three entries are needed. Index 1 is used as the
    ''' file number, in the title, the request and folder names. Index 2 is both the data-access
    ''' argument and the prefix of the archive folder path. Index 0 is only passed on to the
    ''' document viewer.
    ''' </summary>
    Public args() As String
    Public creds As Models.Credentials.LinkCredentials = Nothing
    Public logo As Image = Nothing
    Public dbEngine As DbRoutines = Nothing
    ''' <summary>
    ''' Assigning Nothing leaves the default 0. The value is sent on every API call and is narrowed
    ''' to Short for the search request.
    ''' </summary>
    Public clientId As Integer = Nothing
    Public ccMasterId As Long = Nothing
    ''' <summary>
    ''' Chooses the documents source in both the documents worker and the View command: the web API
    ''' when True, the local archive folder when False.
    ''' </summary>
    Public docsInCloud As Boolean = Nothing
    ''' <summary>
    ''' Used only in the documents query; the orders query always sends a fixed partner value.
    ''' </summary>
    Public partner As String = String.Empty
    Public credsCollab As Models.Credentials.StoredCredentialResponse = Nothing
    ''' <summary>
    ''' Shared by Load, the add-name button and the search button. Every entry starts selected, and
    ''' Type is the label later sent to the search API.
    ''' </summary>
    Dim partyList As New List(Of Parties)
    Public MRUBranch As String = String.Empty
    'threads
    Dim patriotOrders As New List(Of tblPatriotSearch)
    Dim docs As New List(Of ccLink.tblDocument)

    Private WithEvents _patriotOrdersThread As New BackgroundWorker
    Private WithEvents _DocumentsThread As New BackgroundWorker

    ''' <summary>
    ''' The workers are started before the parties and dropdowns are built, so both grids load while
    ''' this handler is still making its synchronous database and API calls.
    ''' </summary>
    Private Sub RennoMexPatriotSearch_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        PictureBox1.SizeMode = PictureBoxSizeMode.Normal
        Me.Text = "Services Gateway - SDN Search ( JalsaLor ) - " & args(1).Trim

        Me.uxUserLabel.Text = "Closers' Link User:"
        Me.uxUser.Text = creds.userName
        Me.uxDocsInCloud.Text = docsInCloud.ToString
        'turn off some unneeded elements
        Me.uxDocsInCloudLabel.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        Me.CommandBarSeparator1.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        Me.uxDocsInCloud.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        Me.uxPartnerLoginSep.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        Me.uxPartnerLoginLabel.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        Me.uxPartnerLogin.Visibility = Telerik.WinControls.ElementVisibility.Collapsed

        ' Start the background workers.
        Me.uxOrdersWaitingBar.StartWaiting()
        Me.uxOrdersWaitingBar.Visible = True
        Me._patriotOrdersThread.RunWorkerAsync()

        Me.uxDocumentsWaitingBar.StartWaiting()
        Me.uxDocumentsWaitingBar.Visible = True
        Me._DocumentsThread.RunWorkerAsync()
        Dim cc As ccLink.CCMASTER, b As List(Of ccLink.BSINFO)
        cc = New CcMasterDAL(args(2), dbEngine).GetRecord(args(1))
        ' Sorting by BSFLAG then BSORDER groups buyers and sellers and keeps each group in its
        ' numbered order in the grid.
        b = New BsInfoDAL(args(2), dbEngine).GetRecord(args(1)).OrderBy(Function(i) i.BSFLAG).ThenBy(Function(i) i.BSORDER).ToList
        For Each g As ccLink.BSINFO In b
            Dim x As New Parties
            ' Rows with BSTYPE "C" keep only the full name; all other rows also carry the split
            ' name parts.
            If g.BSTYPE = "C" Then
                x.FullName = g.BSNAME
            Else
                x.FirstName = g.BSFIRST
                x.LastName = g.BSLASTNAME
                x.MiddleName = g.BSMIDDLE
                x.FullName = g.BSNAME
            End If
            ' Any flag other than "B" is labelled Seller. For example, BSFLAG "S" with BSORDER 1
            ' gives "Seller 1".
            If g.BSFLAG = "B" Then
                x.Type = "Buyer " & g.BSORDER.ToString
            Else
                x.Type = "Seller " & g.BSORDER.ToString
            End If
            x.Selected = True
            partyList.Add(x)
        Next
        ' A lender entry is added only when the master record names one.
        If Not String.IsNullOrEmpty(cc.LENDNAME) Then
            Dim lender As New Parties
            lender.FullName = cc.LENDNAME
            lender.Type = "Lender"
            lender.Selected = True
            partyList.Add(lender)
        End If
        Me.uxParties.DataSource = partyList
        'get office and underwriter for the dropdowns
        Dim prop As ccLink.PROPERTY = New PropertyDAL(args(2), dbEngine).GetRecord(args(1), 1)
        ' The user name is escaped so characters such as "+" and "@" survive in the query string;
        ' for example, "a+b@x" is sent as "a%2Bb%40x". The property state is sent as initials.
        Dim officesResp As JALROVIOOfficesresponse = JsonConvert.DeserializeObject(Of JALROVIOOfficesresponse)(APIFunctions.CallBrariZaAPI(WebMethods.GETMethod, String.Format("JALROVIO/CPLJacket/JALROVIOGetOffices?emailAddress={0}&ClientID={1}&CCMasterID={2}&PropState={3}&includeCPL=false", Uri.EscapeDataString(creds.userName), clientId, ccMasterId, HelperFunctions.StateNameToInitials(prop.PROPSTATE)), String.Empty))
        ' On failure only the error is shown, and both dropdowns stay unbound, so their
        ' SelectedValue is empty when a search is sent.
        If officesResp.success Then
            Me.uxOffice.DisplayMember = "Value"
            Me.uxOffice.ValueMember = "Key"
            Me.uxOffice.DataSource = officesResp.offices
            Me.uxOffice.SelectedValue = officesResp.OfficeID
            Me.uxUnderwriter.DisplayMember = "Value"
            Me.uxUnderwriter.ValueMember = "Key"
            Me.uxUnderwriter.DataSource = officesResp.underWriters
            Me.uxUnderwriter.SelectedValue = officesResp.UnderwriterCode
        Else
            MsgBox(officesResp.ErrorMessage, MsgBoxStyle.Critical, Me.Text)
        End If

    End Sub

    Private Sub btnGetSearch_Click(sender As Object, e As EventArgs) Handles btnGetSearch.Click
        ' Only the parties still ticked in the grid are searched. An empty selection stops with a
        ' message before any request is built.
        Dim f As List(Of Parties) = Me.partyList.Where(Function(i) i.Selected).ToList
        If f.Count > 0 Then
            Dim req As SDNSearchRequest = New SDNSearchRequest
            req.ccMasterID = ccMasterId
            ' CShort throws an OverflowException for a clientId outside -32768 to 32767.
            req.ClientID = CShort(clientId)
            req.emailAddress = creds.userName
            req.fileNo = args(1)
            req.officeID = Me.uxOffice.SelectedValue
            req.underwriterCode = Me.uxUnderwriter.SelectedValue
            req.includeParties = New List(Of String)
            req.otherNames = New List(Of String)
            For Each p As Parties In f
                ' Free-text parties are sent by name, while file parties are sent by their Type
                ' label, such as "Buyer 1", for the API to resolve.
                If p.Type = "Other" Then
                    req.otherNames.Add(p.FullName)
                Else
                    req.includeParties.Add(p.Type)
                End If
            Next

            ' The POST response is not read. The grids are refreshed afterwards so that any new
            ' order or document appears.
            APIFunctions.CallBrariZaAPI(WebMethods.POSTMethod, "JALROVIO/SDNSearch/JALROVIOGetSDNSearch", JsonConvert.SerializeObject(req))
            'refresh grids
            Me.uxOrdersWaitingBar.StartWaiting()
            Me.uxOrdersWaitingBar.Visible = True
            ' A worker that is still running is not restarted. Its current run stops the waiting
            ' bar when it completes and binds the data it fetched.
            If Not Me._patriotOrdersThread.IsBusy Then
                Me._patriotOrdersThread.RunWorkerAsync()
            End If

            Me.uxDocumentsWaitingBar.StartWaiting()
            Me.uxDocumentsWaitingBar.Visible = True
            If Not Me._DocumentsThread.IsBusy Then
                Me._DocumentsThread.RunWorkerAsync()
            End If
        Else
            MsgBox("Please select atleast 1 party to search", MsgBoxStyle.Critical, "SDN Search")
        End If
    End Sub

    Private Sub btnAddAddtlName_Click(sender As Object, e As EventArgs) Handles btnAddAddtlName.Click
        If Not String.IsNullOrEmpty(Me.txtPartyName.Text) Then
            ' The duplicate check compares full names case-insensitively, so "ACME LLC" matches
            ' "Acme LLC". A match whose FullName is empty still allows the add.
            Dim existing = Me.partyList.Where(Function(i) i.FullName.ToLower = Me.txtPartyName.Text.ToLower).FirstOrDefault
            If existing Is Nothing OrElse String.IsNullOrEmpty(existing.FullName) Then
                Dim x As New Parties
                x.FullName = Me.txtPartyName.Text
                x.Type = "Other"
                x.Selected = True
                partyList.Add(x)
                Me.txtPartyName.Text = String.Empty
                ' The list raises no change notifications, so the grid is cleared and rebound to
                ' make the new row appear.
                Me.uxParties.DataSource = Nothing
                Me.uxParties.DataSource = partyList
            Else
                MsgBox("This party already exists", MsgBoxStyle.Information, "SDN Searcn")
            End If
        End If
    End Sub
    ''' <summary>
    ''' Runs on a worker thread, so it only fills the field. Any exception from the call or from
    ''' deserializing reaches RunWorkerCompleted as e.Error.
    ''' </summary>
    Private Sub _patriotOrdersThread_DoWork(sender As Object, e As DoWorkEventArgs) Handles _patriotOrdersThread.DoWork
        ' Orders are always requested for the JALROVIO partner, while the documents request uses the
        ' partner field.
        patriotOrders = JsonConvert.DeserializeObject(Of List(Of tblPatriotSearch))(APIFunctions.CallBrariZaAPI(WebMethods.GETMethod, "User/PatriotSearch/GetPatriotSearchOrdersByPartner?CCMasterID=" & ccMasterId & "&clientID=" & clientId.ToString & "&Partner=JALROVIO", ""))
    End Sub

    Private Sub _patriotOrdersThread_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs) Handles _patriotOrdersThread.RunWorkerCompleted
        ' Remove the waiting bar.
        Me.uxOrdersWaitingBar.StopWaiting()
        Me.uxOrdersWaitingBar.Visible = False

        If e.Error IsNot Nothing Then
            MsgBox(e.Error.Message, MsgBoxStyle.Critical, Me.Text)
        Else
            Me.uxOrdersGridView.DataSource = patriotOrders
        End If
    End Sub

    Private Sub _DocumentsThread_DoWork(sender As Object, e As DoWorkEventArgs) Handles _DocumentsThread.DoWork
        ' A new list is built on every run, so a refresh does not leave duplicate rows and the list
        ' the grid shows is not changed under it.
        docs = New List(Of ccLink.tblDocument)
        ' In cloud mode, a null deserialization result is replaced with an empty list, so the
        ' completion handler can always read Count.
        If docsInCloud Then
            docs = If(JsonConvert.DeserializeObject(Of List(Of ccLink.tblDocument))(APIFunctions.CallBrariZaAPI(WebMethods.GETMethod, "PatriotSearch/GetPatriotDocuments?CCMasterID=" & ccMasterId & "&clientID=" & clientId.ToString & "&Partner=" & partner, "")), New List(Of ccLink.tblDocument))
        Else
            ' The folder is the base path from args(2), then "ARCHIVE DOCUMENTS\", then the file
            ' number made valid as a folder name.
            Dim archiveDocsPath As String = args(2) & "ARCHIVE DOCUMENTS\" & HelperFunctions.ValidFileName(args(1).Trim), files() As System.IO.FileInfo
            If System.IO.Directory.Exists(archiveDocsPath) Then
                Dim dirInfo As New System.IO.DirectoryInfo(archiveDocsPath)
                'get the pdf files from the archive folder
                files = dirInfo.GetFiles("*.pdf")
                If files.Count <> 0 Then
                    For Each fi As System.IO.FileInfo In files
                        ' Only PDFs whose path contains one of four markers are listed, and each
                        ' branch builds the same record. Local documents get DocumentID 0 and take
                        ' their date from LastWriteTime.
                        If fi.FullName.Contains("EntitySeller_") Then
                            Dim x As New tblDocument With {
                                .Active = True,
                                .CreatedDateTime = fi.LastWriteTime,
                                .DocType = "Patriot Search",
                                .DocumentID = 0,
                                .DocumentName = fi.Name,
                                .FileSize = fi.Length
                            }
                            docs.Add(x)
                        ElseIf fi.FullName.Contains("EntityBuyer_") Then
                            Dim x As New tblDocument With {
                                .Active = True,
                                .CreatedDateTime = fi.LastWriteTime,
                                .DocType = "Patriot Search",
                                .DocumentID = 0,
                                .DocumentName = fi.Name,
                                .FileSize = fi.Length
                            }
                            docs.Add(x)
                        ElseIf fi.FullName.Contains("IndBuyer_") Then
                            Dim x As New tblDocument With {
                                .Active = True,
                                .CreatedDateTime = fi.LastWriteTime,
                                .DocType = "Patriot Search",
                                .DocumentID = 0,
                                .DocumentName = fi.Name,
                                .FileSize = fi.Length
                            }
                            docs.Add(x)
                        ElseIf fi.FullName.Contains("IndSeller_") Then
                            Dim x As New tblDocument With {
                                .Active = True,
                                .CreatedDateTime = fi.LastWriteTime,
                                .DocType = "Patriot Search",
                                .DocumentID = 0,
                                .DocumentName = fi.Name,
                                .FileSize = fi.Length
                            }
                            docs.Add(x)
                        End If
                    Next
                End If
            End If
        End If
        ' The list is sorted newest first here as well as by the grid's sort descriptor. An
        ' exception raised while sorting is shown in a message box, and the unsorted list stays in
        ' docs.
        Try
            docs = docs.OrderByDescending(Function(d) d.CreatedDateTime).ToList
        Catch ex As Exception
            MessageBox.Show("An error has occurred loading Documents." & vbCrLf & vbCrLf & ex.Message.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Binds whatever docs holds when the worker finishes. Because docs is replaced rather than
    ''' cleared at the start of each run, repeated refreshes do not pile up rows.
    ''' </summary>
    Private Sub _DocumentsThread_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs) Handles _DocumentsThread.RunWorkerCompleted
        ' BeginUpdate and EndUpdate batch the sort and binding changes into a single redraw.
        Me.uxDocumentsGridView.TableElement.BeginUpdate()
        Me.uxDocumentsGridView.SortDescriptors.Clear()
        'update the documents for this record
        Me.uxDocumentsGridView.SortDescriptors.Add(New Telerik.WinControls.Data.SortDescriptor("CreatedDateTime", System.ComponentModel.ListSortDirection.Descending))
        Me.uxDocumentsGridView.EnableSorting = True

        Me.uxDocumentsGridView.DataSource = docs
        ' The first row is made current only when there is data, because ChildRows(0) does not
        ' exist on an empty grid.
        If docs.Count > 0 Then
            Me.uxDocumentsGridView.ChildRows(0).IsCurrent = True
        End If
        Me.uxDocumentsGridView.TableElement.EndUpdate()
        ' Columns are resized after EndUpdate so that the widths fit the newly bound rows.
        HelperFunctions.ResizeGridColumns(Me.uxDocumentsGridView)
        ' Remove the waiting bar.
        Me.uxDocumentsWaitingBar.Visible = False
        Me.uxDocumentsWaitingBar.StopWaiting()
    End Sub

    Private Sub uxDocumentsGridView_CommandCellClick(sender As Object, e As Telerik.WinControls.UI.GridViewCellEventArgs) Handles uxDocumentsGridView.CommandCellClick
        Dim doc As ccLink.tblDocument, docPath As String
        Try
            Select Case e.Column.Name
                Case "View"
                    ' The bound row item is the tblDocument that one of the documents worker paths
                    ' produced.
                    doc = e.Row.DataBoundItem
                    'c.ARCHIVE DOCUMENTS/{fileNumber}/Downloads/{fileName}
                    Dim d As New Documents
                    d.createDate = doc.CreatedDateTime
                    d.displayText = doc.DocumentName
                    ' FileSize is read through Value, so a document without a size throws, and the
                    ' catch below shows the error.
                    d.fileSize = doc.FileSize.Value
                    d.id = doc.DocumentID
                    d.name = doc.DocumentName
                    ' Cloud documents are read from the Downloads subfolder of the archive folder,
                    ' and local ones from the archive folder itself, which matches where the
                    ' documents worker looked for them.
                    If docsInCloud Then
                        'this will be coming down from the cloud to the Download folder under Arhivce\filenumber
                        docPath = args(2) & "ARCHIVE DOCUMENTS\" & HelperFunctions.ValidFileName(args(1).Trim) & "\Downloads"
                    Else
                        docPath = args(2) & "ARCHIVE DOCUMENTS\" & HelperFunctions.ValidFileName(args(1).Trim)
                    End If
                    d.fullName = docPath & "\" & doc.DocumentName
                    ' The download call runs before the viewer opens. Local documents are opened
                    ' straight from disk.
                    If docsInCloud Then
                        'download the selected document
                        HelperFunctions.DownloadDocumentFromCloud(args, clientId, ccMasterId, creds, doc.DocumentID)
                    End If
                    ' The viewer is shown modally and disposed when it closes.
                    Using x As New DocumentViewer(args(1).Trim, docsInCloud, args(0), args(2), d, MRUBranch, Nothing)
                        x.ShowDialog()
                    End Using


                Case "Save"
            End Select
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
End Class
