' Lists, issues, updates and voids CPL letters and policy jackets for one file, with a documents
' grid and an orders grid that are each filled by their own BackgroundWorker. Loading fills the
' toolbar labels, reads the master record, starts a third worker that fetches the agent and
' template lists, and switches to CPL mode, whose toggle handler refreshes both grids when the
' state changes. Picking an agent fills the dependent template and default lists, and picking a
' short-form jacket template fetches extra field details into shared state used when the jacket is
' issued. Issuing, updating or voiding calls the web API, stores any returned document, records
' the row through the service client, then clicks Refresh so both workers reload. The args array
' is read by every path: args(1) names the file and args(2) is the base path for the local archive
' folders.
Imports System.ComponentModel
Imports System.IO
Imports System.Net
Imports Telerik.WinControls
Imports Telerik.WinControls.UI

''' <summary>
''' The public fields below must be set before the form is shown, because Load and the workers read
''' them directly without checking them.
''' </summary>
Public Class CplJacketsTRGC
    ''' <summary>
    ''' Must hold at least three entries before Load runs. args(1) is trimmed and used for the
    ''' window title, the archive folder name and the DAL record key. args(2) is joined directly to
    ''' "ARCHIVE DOCUMENTS\", so it has to end with a path separator.
    ''' </summary>
    Public args() As String
    ''' <summary>
    ''' Sent with every order query and insert, and compared with "PRIBETOR" to decide whether the
    ''' Get button is enabled.
    ''' </summary>
    Public partner As String = String.Empty
    ''' <summary>
    ''' userName is sent as the emailAddress of every API request and shown as the user label, so
    ''' this must not be Nothing once the form loads.
    ''' </summary>
    Public creds As Models.Credentials.LinkCredentials = Nothing
    ''' <summary>
    ''' When Nothing, Load hides the credentials button and the partner login items.
    ''' </summary>
    Public credsCollab As Models.Credentials.StoredCredentialResponse = Nothing
    ''' <summary>
    ''' Chooses where documents come from. When True the service list is used and viewing reads from
    ''' the Downloads subfolder; when False the archive folder is scanned for PDFs.
    ''' </summary>
    Public docsInCloud As Boolean = False
    Public MRUBranch As String = String.Empty

    'for TelteNex
    Public ccMasterId As Long = 0
    ''' <summary>
    ''' Together with ccMasterId, identifies the file in every service call and API call.
    ''' </summary>
    Public clientId As Integer = 0
    ''' <summary>
    ''' Passed to each DAL that this form creates.
    ''' </summary>
    Public dbEngine As DbRoutines = Nothing

    ''' <summary>
    ''' Set only by the credentials button, which then closes the form, so it stays True for whoever
    ''' reads it after the dialog returns.
    ''' </summary>
    Public credsChanged As Boolean = False

    Public logo As System.Drawing.Image = Nothing
    Dim prop As ccLink.PROPERTY = Nothing

    ''' <summary>
    ''' Replaced by the initial-values worker. If that request fails, this default instance is the
    ''' one the completed handler reads.
    ''' </summary>
    Dim initialValues As New InitialTRGCResponse
    ''' <summary>
    ''' Rebuilt on every documents-worker run and bound to the documents grid when the run
    ''' completes.
    ''' </summary>
    Dim docs As New List(Of ccLink.tblDocument)
    Dim pendingOrders As List(Of ccLink.tblGarbeTixOrderLog) = Nothing
    Dim completedOrders As List(Of ccLink.tblGarbeTixOrderLog) = Nothing
    ''' <summary>
    ''' Written by the orders worker for the current mode. It is Nothing until the first run
    ''' finishes.
    ''' </summary>
    Dim orders As List(Of ccLink.tblCPLJacket) = Nothing
    Dim entTiOwner As ccLink.TIOWNER = Nothing
    Dim entTiLender As ccLink.TILENDER = Nothing
    ''' <summary>
    ''' Stays Nothing when the master-record load in Load fails; the address handler checks for that
    ''' case.
    ''' </summary>
    Dim entccMaster As ccLink.CCMASTER = Nothing

    Dim entBuyers As List(Of ccLink.BSINFO)
    Dim entSellers As List(Of ccLink.BSINFO)

    ''' <summary>
    ''' Non-Nothing only after a short-form jacket template was selected and its details were
    ''' fetched. It decides whether the short-form dialog appears before a jacket is issued.
    ''' </summary>
    Dim policyDetails As TRGCPolicyDetailsResponse = Nothing

    ''' <summary>
    ''' Every start is guarded by IsBusy, because RunWorkerAsync throws when the worker is already
    ''' running.
    ''' </summary>
    Private WithEvents _cplJacketsOrdersThread As New BackgroundWorker
    Private WithEvents _cplJacketDocumentsThread As New BackgroundWorker

    ''' <summary>
    ''' Sets up the toolbar, loads the master record, starts fetching the agent lists and forces CPL
    ''' mode. Everything inside the Try shares one empty Catch, so a failing step silently skips the
    ''' steps after it.
    ''' </summary>
    Private Sub CplJackets_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Using New WaitCursor()
            Try
                'hide by default 
                uxCplPanel.PanelElement.PanelBorder.Visibility = ElementVisibility.Collapsed
                uxJacketPanel.PanelElement.PanelBorder.Visibility = ElementVisibility.Collapsed

                PictureBox1.SizeMode = PictureBoxSizeMode.Normal
                PictureBox1.Image = Me.logo
                PictureBox1.Image = My.Resources.title_resources_250

                ' If args has fewer than two entries, this throws and the label, credential and
                ' master-record steps below are skipped.
                Me.Text = "Services Gateway - CPLs & Jackets - " & _
                  args(1).Trim

                btnCredentials.Visible = Not credsCollab Is Nothing
                ToolTip1.SetToolTip(btnCredentials, "View/Update Credentials")

                uxUser.Text = creds.userName
                uxUserLabel.Text = "Closers' Link User:"

                ' The value is still written even though the next lines collapse this item
                ' together with s and the separator.
                uxDocsInCloud.Text = docsInCloud.ToString
                s.Visibility = ElementVisibility.Collapsed
                CommandBarSeparator1.Visibility = ElementVisibility.Collapsed
                uxDocsInCloud.Visibility = ElementVisibility.Collapsed

                If btnCredentials.Visible = False Then
                    uxPartnerLoginSep.Visibility = ElementVisibility.Collapsed
                    uxPartnerLoginLabel.Visibility = ElementVisibility.Collapsed
                    uxPartnerLogin.Visibility = ElementVisibility.Collapsed
                Else
                    uxPartnerLogin.Text = credsCollab.Credential.CollabUserName
                End If

                ' Any failure in this block is swallowed, so the form still opens. The address
                ' handler then leaves the address blank when no master record was loaded.
                entccMaster = New CcMasterDAL(args(2), dbEngine).GetRecord(args(1))
            Catch ex As Exception
            End Try

            ' The waiting bar started here is stopped and hidden in
            ' _initialValues_RunWorkerCompleted.
            If Not _initialValues.IsBusy Then
                RadWaitingBar1.Visible = True
                RadWaitingBar1.StartWaiting()
                _initialValues.RunWorkerAsync()
            End If

            ' The toggle handler runs only if this actually changes the state. When it does, it
            ' shows the CPL panel and refreshes both grids.
            uxCplRadioButton.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On
            ' Called directly so the address label matches the checkbox state as soon as the form
            ' opens.
            uxInvestorUseCPL_CheckStateChanged(uxInvestorUseCPL, New EventArgs)
        End Using

    End Sub

    ''' <summary>
    ''' Replaces the collaboration credentials and closes the form, but only while neither grid
    ''' worker is running; otherwise the click does nothing.
    ''' </summary>
    Private Sub btnCredentials_Click(sender As Object, e As EventArgs) Handles btnCredentials.Click
        If Not _cplJacketDocumentsThread.IsBusy AndAlso Not _cplJacketsOrdersThread.IsBusy Then
            ' The helper's return value replaces credsCollab, so the new credentials are on the
            ' form when the caller inspects it after closing.
            credsCollab = HelperFunctions.ChangeCollaborationCredentials(Me.clientId, Me.creds, Me.credsCollab, Me.partner)
            credsChanged = True
            Me.Close()
        End If

    End Sub

    ''' <summary>
    ''' Starts both grid reloads. A worker that is already busy is skipped rather than queued, so
    ''' clicking during a load does not reload that grid again.
    ''' </summary>
    Private Sub uxRefreshOrders_Click(sender As Object, e As EventArgs) Handles uxRefreshOrders.Click
        If Not _cplJacketDocumentsThread.IsBusy Then
            _cplJacketDocumentsThread.RunWorkerAsync()
        End If

        If Not _cplJacketsOrdersThread.IsBusy Then
            _cplJacketsOrdersThread.RunWorkerAsync()
        End If
    End Sub

    ''' <summary>
    ''' Builds the document list on the worker thread, either from the service or from the PDFs in
    ''' the local archive folder, newest first.
    ''' </summary>
    Private Sub _cplJacketDocumentsThread_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles _cplJacketDocumentsThread.DoWork
        ' Starts from an empty list, so a missing folder or a folder with no PDFs leaves the grid
        ' empty.
        docs = New List(Of ccLink.tblDocument)

        Dim folder As String

        If Me.docsInCloud Then
            Using client As New ccLink.TelteNexClient
                docs = client.GetCPLJacketDocumentsByCCMasterID(Me.ccMasterId, Me.clientId).ToList
            End Using

        Else
            ' For example, args(2) "D:\Data\" with file key "ABC 1" gives "D:\Data\ARCHIVE
            ' DOCUMENTS\" followed by the ValidFileName form of "ABC 1".
            folder = args(2) & "ARCHIVE DOCUMENTS\" & ValidFileName(args(1).Trim)

            If Directory.Exists(folder) Then
                Dim files = New DirectoryInfo(folder).GetFiles("*.pdf")

                If files.Count <> 0 Then

                    ' Each PDF is classified by the first substring it contains, checked in the
                    ' order CPL_, CSL_, Jacket_, Commitment_. For example, "Jacket_CPL_1.pdf"
                    ' becomes a CPL because CPL_ is tested first. A file matching none of them is
                    ' left out.
                    For Each file As FileInfo In files

                        'only add on CPL prefix documents
                        If file.FullName.Contains("CPL_") Then
                            'create a new tblDocument object
                            Dim doc As New ccLink.tblDocument
                            'populate tblDocument

                            doc.Active = True
                            ' The last-write time stands in for the creation date and is the key
                            ' used to sort the list and the grid.
                            doc.CreatedDateTime = file.LastWriteTime
                            doc.DocType = "CPL"
                            doc.DocumentID = 0 'not needed in this case
                            doc.DocumentName = file.Name
                            ' Length in bytes; the size column shows a zero as blank.
                            doc.FileSize = file.Length
                            'add to collection
                            docs.Add(doc)

                        ElseIf file.FullName.Contains("CSL_") Then

                            Dim doc As New ccLink.tblDocument
                            'populate tblDocument

                            doc.Active = True
                            doc.CreatedDateTime = file.LastWriteTime
                            doc.DocType = "CSL"
                            doc.DocumentID = 0 'not needed in this case
                            doc.DocumentName = file.Name
                            doc.FileSize = file.Length
                            'add to collection
                            docs.Add(doc)
                        ElseIf file.FullName.Contains("Jacket_") Then

                            Dim doc As New ccLink.tblDocument
                            'populate tblDocument

                            doc.Active = True
                            doc.CreatedDateTime = file.LastWriteTime
                            doc.DocType = "PolicyJacket"
                            doc.DocumentID = 0 'not needed in this case
                            doc.DocumentName = file.Name
                            doc.FileSize = file.Length
                            'add to collection
                            docs.Add(doc)

                        ElseIf file.FullName.Contains("Commitment_") Then

                            Dim doc As New ccLink.tblDocument
                            'populate tblDocument

                            doc.Active = True
                            doc.CreatedDateTime = file.LastWriteTime
                            doc.DocType = "Commitment"
                            doc.DocumentID = 0 'not needed in this case
                            doc.DocumentName = file.Name
                            doc.FileSize = file.Length
                            'add to collection
                            docs.Add(doc)

                        End If

                    Next
                End If

            End If

        End If

        ' Sorts newest first so that the first row selected later is the most recent document.
        Me.docs = docs.OrderByDescending(Function(d) d.CreatedDateTime).ToList

    End Sub

    ''' <summary>
    ''' Binds the new document list on the UI thread. The update is wrapped in BeginUpdate and
    ''' EndUpdate so the sort and the rebind redraw only once.
    ''' </summary>
    Private Sub _cplJacketDocumentsThread_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles _cplJacketDocumentsThread.RunWorkerCompleted
        Me.uxDocumentsGridView.TableElement.BeginUpdate()

        Me.uxDocumentsGridView.SortDescriptors.Clear()
        Me.uxDocumentsGridView.SortDescriptors.Add(New Telerik.WinControls.Data.SortDescriptor("CreatedDateTime", System.ComponentModel.ListSortDirection.Descending))
        Me.uxDocumentsGridView.EnableSorting = True

        Me.uxDocumentsGridView.DataSource = docs

        ' ChildRows(0) exists only when there are rows, so an empty list leaves no row selected.
        If docs.Count > 0 Then
            Me.uxDocumentsGridView.ChildRows(0).IsCurrent = True
        End If

        Me.uxDocumentsGridView.TableElement.EndUpdate()
        ' Runs after EndUpdate so the column widths are measured against the new rows.
        HelperFunctions.ResizeGridColumns(Me.uxDocumentsGridView)


    End Sub

    ''' <summary>
    ''' Switches the form into CPL mode: it shows the CPL panel and the Update column, bolds this
    ''' button and reloads. Both radio buttons raise the event on every switch, and only the one
    ''' being turned On acts.
    ''' </summary>
    Private Sub uxCplRadioButton_ToggleStateChanged(sender As Object, args As Telerik.WinControls.UI.StateChangedEventArgs) Handles uxCplRadioButton.ToggleStateChanged
        If args.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On Then
            uxCplPanel.Visible = True
            uxJacketPanel.Visible = False
            ' The orders grid must have columns named "Void" and "Update"; the command-click
            ' handler keys on the same names.
            Me.uxOrdersGridView.Columns("Void").IsVisible = False
            Me.uxOrdersGridView.Columns("Update").IsVisible = True
            Me.uxJacketsRadioButton.ButtonElement.Font = New System.Drawing.Font("Segoe UI", 14.25!)
            Me.uxCplRadioButton.ButtonElement.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold)
            Me.uxGetCplJacket.Text = "Get CPL"
            ' Goes through the Refresh button so its IsBusy guards apply. If the orders worker is
            ' busy, its completed handler notices the mode change and runs again.
            Me.uxRefreshOrders.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' The jacket-mode counterpart: it shows the jacket panel and the Void column, bolds this
    ''' button and reloads.
    ''' </summary>
    Private Sub uxJacketRadioButton_ToggleStateChanged(sender As Object, args As Telerik.WinControls.UI.StateChangedEventArgs) Handles uxJacketsRadioButton.ToggleStateChanged
        If args.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On Then
            uxCplPanel.Visible = False
            uxJacketPanel.Visible = True
            Me.uxOrdersGridView.Columns("Void").IsVisible = True
            Me.uxOrdersGridView.Columns("Update").IsVisible = False
            Me.uxJacketsRadioButton.ButtonElement.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold)
            Me.uxCplRadioButton.ButtonElement.Font = New System.Drawing.Font("Segoe UI", 14.25!)
            Me.uxGetCplJacket.Text = "Get Policy Jacket"
            Me.uxRefreshOrders.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' Handles the "View" command only. It copies the bound row into a Documents object, downloads
    ''' the file first for cloud documents, and opens it in a modal viewer. Any exception is shown
    ''' as a message.
    ''' </summary>
    Private Sub uxDocumentsGridView_CommandCellClick(sender As Object, e As GridViewCellEventArgs) Handles uxDocumentsGridView.CommandCellClick
        Dim folder As String
        Try
            Select Case e.Column.Name
                Case "View"
                    ' Valid because the grid is bound to the docs list of tblDocument rows.
                    Dim row As ccLink.tblDocument = e.Row.DataBoundItem

                    'populate a Documents object from the row parameter
                    Dim doc As New Documents

                    doc.createDate = row.CreatedDateTime
                    doc.displayText = row.DocumentName
                    doc.fileSize = row.FileSize
                    doc.id = row.DocumentID
                    doc.name = row.DocumentName

                    'build the file path
                    If docsInCloud Then
                        folder = args(2) & "ARCHIVE DOCUMENTS\" & ValidFileName(args(1).Trim) & "\Downloads"
                    Else
                        folder = args(2) & "ARCHIVE DOCUMENTS\" & ValidFileName(args(1).Trim)
                    End If

                    doc.fullName = folder & "\" & row.DocumentName

                    'don't re-download the file
                    If row.FileNo Is Nothing OrElse row.FileNo <> "ATOM" Then
                        If docsInCloud Then
                            DownloadDocumentFromCloud(args, clientId, ccMasterId, creds, row.DocumentID)
                        End If
                    End If

                    'Let user view the document
                    Using viewer As New DocumentViewer(args(1).Trim, docsInCloud, args(0), args(2), doc, MRUBranch)
                        viewer.ShowDialog()
                    End Using

            End Select

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Formats the size and name columns of the documents grid. The grid reuses cell elements while
    ''' scrolling, so any other column resets the image settings that a reused name cell may still
    ''' carry.
    ''' </summary>
    Private Sub uxDocumentsGridView_CellFormatting(sender As Object, e As CellFormattingEventArgs) Handles uxDocumentsGridView.CellFormatting
        Dim extension As String
        Dim sz As Long

        Select Case e.Column.Name.ToLower
            Case "size"
                If Not TypeOf e.CellElement Is GridHeaderCellElement Then
                    ' For example, 1234567 shows as "1,234,567" in a culture that uses a comma as
                    ' group separator, and 0 shows as blank.
                    sz = e.CellElement.Value

                    If sz = 0 Then
                        e.CellElement.Text = String.Empty
                    Else
                        e.CellElement.Text = sz.ToString("N0")
                    End If

                End If

            ' Puts an icon for the file's extension before the document name and caches it in
            ' ImageList1 under the extension key.
            Case "documentname"
                'Add icon
                extension = Path.GetExtension(e.CellElement.Text)

                ' Path.GetExtension returns "" for a name without an extension, which becomes the
                ' key "."; ".pdf" is left unchanged.
                If extension.IndexOf(".") = -1 Then
                    extension = "." & extension
                End If

                ' Each extension's icon is fetched once and then reused from the image list.
                If Not ImageList1.Images.ContainsKey(extension) Then
                    ImageList1.Images.Add(extension, IconClass.GetSmallIconFromExtension(extension).ToBitmap)
                End If

                DirectCast(e.CellElement, LightVisualElement).Image = ImageList1.Images(extension)
                DirectCast(e.CellElement, LightVisualElement).ImageAlignment = ContentAlignment.MiddleLeft
                DirectCast(e.CellElement, LightVisualElement).TextImageRelation = TextImageRelation.ImageBeforeText

            Case Else
                ' Clears only local values, so the theme's defaults apply again to the reused
                ' cell.
                e.CellElement.ResetValue(LightVisualElement.ImageProperty, ValueResetFlags.Local)
                e.CellElement.ResetValue(LightVisualElement.ImageAlignmentProperty, ValueResetFlags.Local)
                e.CellElement.ResetValue(LightVisualElement.TextImageRelationProperty, ValueResetFlags.Local)
                e.CellElement.ResetValue(RadElement.EnabledProperty, ValueResetFlags.Local)


        End Select

        ' For command cells whose button has an image, the fill and border are hidden so only the
        ' image shows. The first child is assumed to be a RadButtonItem.
        If e.CellElement.GetType() = GetType(Telerik.WinControls.UI.GridCommandCellElement) Then
            Dim commandCell As Telerik.WinControls.UI.GridCommandCellElement = TryCast(e.CellElement, Telerik.WinControls.UI.GridCommandCellElement)
            If commandCell IsNot Nothing Then
                If DirectCast(e.CellElement.Children(0), RadButtonItem).Image IsNot Nothing Then
                    commandCell.CommandButton.ButtonFillElement.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
                    commandCell.CommandButton.BorderElement.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
                End If
            End If
        End If

    End Sub
    ''' <summary>
    ''' Loads either the CPL orders or the jacket orders for this file, depending on the radio
    ''' button at the moment the worker starts.
    ''' </summary>
    Private Sub _cplJacketsOrdersThread_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles _cplJacketsOrdersThread.DoWork
        Dim isCpl As Boolean = uxCplRadioButton.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On
        ' Records which mode this run queried so the completed handler can detect a switch made
        ' during the call.
        e.Result = isCpl
        Using client As New ccLink.TelteNexClient
            'Normal letters are being used
            If isCpl Then
                orders = client.GetCPLsByUnderwriterAndCCMasterID(Me.ccMasterId, Me.clientId, Me.partner).ToList
            Else
                orders = client.GetJacketsByUnderwriterAndCCMasterID(Me.ccMasterId, Me.clientId, Me.partner).ToList
            End If

        End Using

    End Sub

    ''' <summary>
    ''' Binds the orders on the UI thread. On an error it shows the message and leaves the previous
    ''' grid contents in place.
    ''' </summary>
    Private Sub _cplJacketsOrdersThread_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles _cplJacketsOrdersThread.RunWorkerCompleted
        If e.Error IsNot Nothing Then
            MessageBox.Show(e.Error.Message)
            Exit Sub
        End If

        ' Discards a stale result. For example, toggling to Jackets while a CPL fetch is running
        ' skips the refresh because the worker is busy; then True does not equal False here, so
        ' the worker is started again for jackets. The worker is no longer busy inside this
        ' handler, so the restart is allowed.
        If CBool(e.Result) <> (uxCplRadioButton.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On) Then
            _cplJacketsOrdersThread.RunWorkerAsync()
            Exit Sub
        End If

        Me.uxOrdersGridView.TableElement.BeginUpdate()

        Me.uxOrdersGridView.SortDescriptors.Clear()
        Me.uxOrdersGridView.SortDescriptors.Add(New Telerik.WinControls.Data.SortDescriptor("CreatedDateTime", System.ComponentModel.ListSortDirection.Descending))
        Me.uxOrdersGridView.EnableSorting = True

        ' For "PRIBETOR" the Get button is enabled, except in CPL mode when at least one CPL
        ' already exists. For example, one existing CPL disables it, while jacket mode always
        ' enables it. For other partners this handler leaves the button's state unchanged.
        If Me.partner = "PRIBETOR" Then
            uxGetCplJacket.Enabled = True
            If uxCplRadioButton.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On Then
                If orders.Count = 0 Then
                    uxGetCplJacket.Enabled = True
                Else
                    uxGetCplJacket.Enabled = False
                End If
            End If
        End If

        Me.uxOrdersGridView.DataSource = orders

        ' As with the documents grid, the first row is selected only when there is one.
        If orders.Count > 0 Then
            Me.uxOrdersGridView.ChildRows(0).IsCurrent = True
        End If

        Me.uxOrdersGridView.TableElement.EndUpdate()
        HelperFunctions.ResizeGridColumns(Me.uxOrdersGridView)

    End Sub

    ''' <summary>
    ''' In jacket mode, handles the "Void" command; in CPL mode, handles the "Update" command. Each
    ''' calls the API, and after a success writes the result through the service client and reloads
    ''' both grids.
    ''' </summary>
    Private Sub uxOrdersGridView_CommandCellClick(sender As Object, e As GridViewCellEventArgs) Handles uxOrdersGridView.CommandCellClick

        Dim row As ccLink.tblCPLJacket = e.Row.DataBoundItem

        If uxJacketsRadioButton.IsChecked Then

            If e.Column.Name = "Void" Then
                ' Only the user name is URL-escaped; the IDs and the policy number are appended as
                ' they are.
                Dim jsonContract As String =
                    CallBrariZaAPI(WebMethods.GETMethod, "TRGC/PolicyJacket/TRGCVoidPolicyRequest?emailAddress=" & Uri.EscapeDataString(Me.creds.userName) &
                          "&ClientID=" & Me.clientId.ToString &
                          "&ccMasterID=" & Me.ccMasterId.ToString &
                          "&policyNumber=" & row.PolicyNumber, "")

                Dim ncp As TRGCVoidPolicyResponse = Nothing
                ncp = Newtonsoft.Json.JsonConvert.DeserializeObject(Of TRGCVoidPolicyResponse)(jsonContract)


                ' Nothing is changed in the database when the service reports an error or
                ' gives no reply.
                If ncp Is Nothing OrElse ncp.hasErrors Then
                    MessageBox.Show(If(ncp IsNot Nothing, ncp.ErrorDesc, "Failed to Void"))
                Else

                    ' After a successful void, the jacket row's status is set to "Void" and its
                    ' document is marked inactive, in that order.
                    Using client As New ccLink.TelteNexClient
                        client.UpdateTblCPLJacketByCCMasterIDAndCPLJacketID(Me.ccMasterId, Me.clientId, row.Id, "Void")
                        client.UpdateTblDocumentMakeDocumentActiveOrInactive(row.DocumentId, Me.clientId, False)
                    End Using
                    uxRefreshOrders.PerformClick()
                End If

            End If

        ElseIf uxCplRadioButton.IsChecked Then

            If e.Column.Name = "Update" Then
                ' The row's PolicyNumber value is sent as the cplLetterID.
                Dim jsonContract As String =
                    CallBrariZaAPI(WebMethods.GETMethod,
                        "TRGC/CPL/TRGCUpdateCPLRequest?emailAddress=" & Uri.EscapeDataString(Me.creds.userName) &
                              "&ClientID=" & Me.clientId.ToString &
                              "&ccMasterID=" & Me.ccMasterId.ToString &
                              "&cplLetterID=" & row.PolicyNumber, "")

                Dim ncp As TRGCCPLResponse = Nothing
                ncp = Newtonsoft.Json.JsonConvert.DeserializeObject(Of TRGCCPLResponse)(jsonContract)


                If ncp Is Nothing OrElse ncp.hasErrors Then
                    MsgBox(If(ncp IsNot Nothing, ncp.errorDescription, "Failed to Update"))
                Else

                    ' A new CPL row is inserted only when the response carries document bytes. Its
                    ' use-CPL-address flag comes from the response, not from the checkbox, and its
                    ' template comes from the current template selection.
                    If Not String.IsNullOrEmpty(ncp.bytesReturned) Then
                        Dim docID As Long = HelperFunctions.UploadDocumentToCloud(args, Me.clientId, Me.ccMasterId, Me.creds, "CPL_" & ncp.DocumentName & "." & ncp.FileExtension, "CPL", ncp.bytesReturned, docsInCloud)

                        Using client As New ccLink.TelteNexClient
                            client.InsertIntoTblCPLJacketWithUseCPLAddress("CPL", Me.ccMasterId, Me.clientId, docID, Me.partner, Me.creds.userName, ncp.LetterID, Me.uxCplTemplates.SelectedValue, 0, ncp.useCPLAddress)
                        End Using
                        'displaying the downloaded documents as cloud docs is a more complex task and would require
                        '   quite a bit of code - defer that to a future release
                    End If

                    ' Reloads even when no document came back, so the grid shows the service's
                    ' current state.
                    uxRefreshOrders.PerformClick()
                End If

            End If
        End If

    End Sub


    ''' <summary>
    ''' Looks up the row's document by ID and deletes the matching file from the local archive
    ''' folder. A DocumentId of 0, or no record found, leaves everything as it is.
    ''' </summary>
    Private Sub DeleteDocument(row As ccLink.tblCPLJacket)
        Dim doc As ccLink.tblDocument = Nothing
        Dim docPath As String
        Dim folder As String = args(2) & "ARCHIVE DOCUMENTS\" & ValidFileName(args(1).Trim)

        If row.DocumentId <> 0 Then
            Using client As New ccLink.TelteNexClient
                doc = client.GetDocumentByDocID(row.DocumentId, clientId)
            End Using

            If Not doc Is Nothing Then
                'delete doc from file system
                docPath = folder & "\" & doc.DocumentName
                'the file may exist if we're in development and haven't closed and re-opened the file
                If File.Exists(docPath) Then
                    File.Delete(docPath)
                End If
                'the file may be in the cloud, but we'll leave that as it could
                '   potentially be useful later via a OneDrive / Dropbox app

            End If
        End If

    End Sub

    ''' <summary>
    ''' Applies the same image-only styling to command buttons as the documents grid, and in CPL
    ''' mode also collapses any cell element whose Name is "Update".
    ''' </summary>
    Private Sub uxOrdersGridView_CellFormatting(sender As Object, e As Telerik.WinControls.UI.CellFormattingEventArgs) Handles uxOrdersGridView.CellFormatting
        If e.CellElement.GetType() = GetType(Telerik.WinControls.UI.GridCommandCellElement) Then
            Dim commandCell As Telerik.WinControls.UI.GridCommandCellElement = TryCast(e.CellElement, Telerik.WinControls.UI.GridCommandCellElement)
            If commandCell IsNot Nothing Then
                If DirectCast(e.CellElement.Children(0), RadButtonItem).Image IsNot Nothing Then
                    commandCell.CommandButton.ButtonFillElement.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
                    commandCell.CommandButton.BorderElement.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
                End If
            End If
        End If

        If uxCplRadioButton.IsChecked Then
            If e.CellElement.Name = "Update" Then
                e.CellElement.Visibility = ElementVisibility.Collapsed
            End If
        End If
    End Sub
    ''' <summary>
    ''' Keeps the form open while either grid worker is still running; the user has to close it
    ''' again once they finish. The initial-values worker is not checked here.
    ''' </summary>
    Private Sub CplJacketsTRGC_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        If _cplJacketsOrdersThread.IsBusy OrElse _cplJacketDocumentsThread.IsBusy Then
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' Started once by Load. Its completed handler fills the two agent lists.
    ''' </summary>
    Private WithEvents _initialValues As New BackgroundWorker

    ''' <summary>
    ''' Fetches the agent and template lists with a synchronous GET on the worker thread. Any
    ''' exception is shown and swallowed, so the completed handler still runs with the default
    ''' initialValues.
    ''' </summary>
    Private Sub _initialValues_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles _initialValues.DoWork
        Try
            Dim stringResponse As String

            Dim wr As System.Net.WebRequest

            wr = WebRequest.Create(APIFunctions.MakeRequestPath("TRGC/GetTRGCInitialValues?emailAddress=" & Uri.EscapeDataString(creds.userName) &
                        "&ClientID=" & clientId.ToString &
                         "&ccMasterID=" & ccMasterId.ToString))

            wr.Method = "GET"
            ' 60000 ms, so the request gives up after 60 seconds.
            wr.Timeout = 60000
            wr.ContentType = "application/json"

            Dim jss As New System.Web.Script.Serialization.JavaScriptSerializer
            ' Raises the serializer's default length limit so a large response can still be
            ' deserialized.
            jss.MaxJsonLength = Int32.MaxValue
            Using sr As New IO.StreamReader(wr.GetResponse().GetResponseStream())

                stringResponse = sr.ReadToEnd()

                initialValues = jss.Deserialize(Of InitialTRGCResponse)(stringResponse)
            End Using
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Stops the waiting bar and, unless the response reports errors, binds the jacket and CPL
    ''' agent lists. Their selection handlers then fill the template and default lists that depend
    ''' on them.
    ''' </summary>
    Private Sub _initialValues_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles _initialValues.RunWorkerCompleted
        RadWaitingBar1.StopWaiting()
        RadWaitingBar1.Visible = False

        If initialValues.hasErrors Then
            MsgBox(initialValues.errorDescription)
        Else

            uxIssuingAgent.DisplayMember = "AgentName"
            uxIssuingAgent.ValueMember = "AgentNo"
            uxIssuingAgent.DataSource = initialValues.JacketAgent


            uxCPLAgent.DisplayMember = "AgentName"
            uxCPLAgent.ValueMember = "AgentNo"
            uxCPLAgent.DataSource = initialValues.CPLAgent


        End If

    End Sub


    ''' <summary>
    ''' Issues a CPL or a policy jacket, depending on the mode. The returned document is uploaded, a
    ''' CPL/jacket row is recorded, and the grids reload. Errors are shown as messages and nothing
    ''' is saved.
    ''' </summary>
    Private Sub uxGetCplJacket_Click(sender As Object, e As EventArgs) Handles uxGetCplJacket.Click

        If uxCplRadioButton.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On Then
            Dim ncp As TRGCCPLResponse = Nothing
            Try
                ' If no default is selected, SelectedItem is Nothing; the resulting exception is
                ' caught below and shown.
                Dim selectedDefault As TRGCCPLDefaultsClassDetails = TryCast(uxCplDefaults.SelectedItem.DataBoundItem, TRGCCPLDefaultsClassDetails)
                Dim stringResponse As String

                Dim wr As System.Net.WebRequest

                ' SelectedValue items are appended unescaped. The Boolean checkbox value is
                ' written as "True" or "False".
                wr = WebRequest.Create(APIFunctions.MakeRequestPath("TRGC/CPL/TRGCCPLRequest?emailAddress=" & Uri.EscapeDataString(Me.creds.userName) &
                        "&ClientID=" & Me.clientId.ToString &
                         "&ccMasterID=" & Me.ccMasterId.ToString &
                         "&CPLDefaultID=" & uxCplDefaults.SelectedValue &
                         "&CPLTemplateCode=" & uxCplTemplates.SelectedValue &
                         "&CPLDetailsAgentEmail=" & Uri.EscapeDataString(selectedDefault.AgentEmail) &
                         "&useCPLAddress=" & uxInvestorUseCPL.Checked))

                wr.Method = "GET"
                wr.Timeout = 60000
                wr.ContentType = "application/json"

                Dim jss As New System.Web.Script.Serialization.JavaScriptSerializer
                jss.MaxJsonLength = Int32.MaxValue
                Using sr As New IO.StreamReader(wr.GetResponse().GetResponseStream())

                    stringResponse = sr.ReadToEnd()

                    ncp = jss.Deserialize(Of TRGCCPLResponse)(stringResponse)
                End Using

                ' Stops before any upload when the service reports an error.
                If ncp.hasErrors Then
                    MessageBox.Show(ncp.errorDescription)
                    Exit Sub
                Else

                    'first save the document to the cloud database
                    'and to the file system

                    If Not String.IsNullOrEmpty(ncp.bytesReturned) Then
                        ' For example, DocumentName "123" with FileExtension "pdf" gives
                        ' "CPL_123.pdf", which has the CPL_ prefix that the local folder scan
                        ' looks for.
                        Dim docID As Long = HelperFunctions.UploadDocumentToCloud(args, Me.clientId, Me.ccMasterId, Me.creds, "CPL_" & ncp.DocumentName & "." & ncp.FileExtension, "CPL", ncp.bytesReturned, docsInCloud)


                        'Then update the cloud with the database row

                        Using client As New ccLink.TelteNexClient

                            ' The use-CPL-address flag here is the checkbox state sent with the
                            ' request.
                            client.InsertIntoTblCPLJacketWithUseCPLAddress("CPL", Me.ccMasterId, Me.clientId, docID, Me.partner, Me.creds.userName, ncp.LetterID, Me.uxCplTemplates.SelectedValue, 0, uxInvestorUseCPL.Checked)

                        End Using
                        'displaying the downloaded documents as cloud docs is a more complex task and would require
                        '   quite a bit of code - defer that to a future release
                    End If

                    uxRefreshOrders.PerformClick()

                End If

            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try


        Else

            'build Short Form
            Dim cancelButtonClicked = False
            ' Stays Nothing unless the short-form dialog runs, in which case the request is sent
            ' with empty name and value lists.
            Dim nameValues As List(Of TRGCNameValue) = Nothing

            ' The dialog appears only when the selected template's details were fetched and
            ' include name/value pairs. If the dialog is cancelled, nothing is issued.
            If policyDetails Is Nothing = False Then

                If policyDetails.nameValues Is Nothing = False Then

                    Dim x As New TRGShortForm
                    x.nameValues = policyDetails.nameValues

                    x.ShowDialog()

                    cancelButtonClicked = x.cancelClicked
                    nameValues = x.nameValues

                End If
            End If

            If cancelButtonClicked = False Then
                Dim ncp As TRGCPolicyResponse = Nothing
                Try
                    Dim policyRequest As New TRGCPolicyRequest

                    With policyRequest
                        .emailAddress = creds.userName
                        .ClientID = clientId
                        .CCMasterID = ccMasterId
                        .AgentNo = uxIssuingAgent.SelectedValue
                        .PolicyTemplateID = uxJacketTemplates.SelectedValue

                        ' Two parallel lists: Name(i) pairs with Value(i), in the order of the
                        ' dialog's pairs.
                        Dim Name As New List(Of String)
                        Dim Value As New List(Of String)
                        If Not nameValues Is Nothing Then
                            For Each NV As TRGCNameValue In nameValues
                                Value.Add(NV.Value)
                                Name.Add(NV.Name)
                            Next
                        End If

                        .Name = Name
                        .Value = Value

                    End With

                    ' Unlike the CPL path, the jacket request is sent as a JSON POST body.
                    ncp = Newtonsoft.Json.JsonConvert.DeserializeObject(Of TRGCPolicyResponse)(APIFunctions.CallBrariZaAPI(WebMethods.POSTMethod, "TRGC/PolicyJacket/TRGCGetPolicy", Newtonsoft.Json.JsonConvert.SerializeObject(policyRequest)))

                    ' The error message appears only when hasErrors is set and the description is
                    ' not blank. With a blank description, the code takes the else branch, which
                    ' saves only if bytes were returned.
                    If ncp.hasErrors AndAlso ncp.errorDescription.Trim <> String.Empty Then

                        MessageBox.Show(ncp.errorDescription)

                    Else

                        'only save to db if there wasn't an error from CL
                        If ncp.bytesReturned.Trim <> String.Empty Then

                            ' For example, policy number "P100" with extension "pdf" gives
                            ' "Jacket_P100.pdf", which matches the Jacket_ prefix of the local
                            ' folder scan.
                            Dim docID As Long = HelperFunctions.UploadDocumentToCloud(args, Me.clientId, Me.ccMasterId, Me.creds, "Jacket_" & ncp.PolicyNumber & "." & ncp.FileExtension, "PolicyJacket", ncp.bytesReturned, docsInCloud)


                            'Then update the cloud with the database row

                            Using client As New ccLink.TelteNexClient

                                client.InsertIntoTblCPLJacket("PolicyJacket", Me.ccMasterId, Me.clientId, docID, Me.partner, Me.creds.userName, ncp.PolicyNumber, Me.uxJacketTemplates.SelectedValue, 0)

                            End Using

                            ' The check is case-sensitive. A template text containing "Owner"
                            ' updates the owner record; anything else, including "owner" in lower
                            ' case, updates the lender record. The policy number and the current
                            ' time are stored in either case.
                            If Me.uxJacketTemplates.Text.Contains("Owner") Then
                                'save the policy number and date issued to the entity

                                Dim owners As New welteTix.TiOwnersDAL(args(2), dbEngine)

                                owners.UpdatePolicyInformation(args(1).Trim, ncp.PolicyNumber, Now)
                            Else


                                Dim lenders As New welteTix.TiLendersDAL(args(2), dbEngine)

                                lenders.UpdatePolicyInformation(args(1).Trim, ncp.PolicyNumber, Now)

                            End If
                        End If

                        ' Inside the else branch, so an error message skips the refresh.
                        uxRefreshOrders.PerformClick()

                    End If

                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            End If


        End If

    End Sub

    ''' <summary>
    ''' Shows either the CPL address or the lender address from the master record, depending on the
    ''' checkbox. The second street line is included only when it is non-empty; for example, "Bank 1
    ''' Main Austin, TX 78701". The label is blank when no master record was loaded.
    ''' </summary>
    Private Sub uxInvestorUseCPL_CheckStateChanged(sender As Object, e As EventArgs) Handles uxInvestorUseCPL.CheckStateChanged
        Dim strAddress As String = String.Empty
        If entccMaster Is Nothing Then
            uxInvestorCPLAddress.Text = strAddress
            Exit Sub
        End If
        If uxInvestorUseCPL.Checked Then
            If String.IsNullOrEmpty(entccMaster.CPLSTRET2) = False Then
                strAddress = entccMaster.CPLNAME + " " + entccMaster.CPLSTRET1 + " " + entccMaster.CPLSTRET2 + " " + entccMaster.CPLCITY + ", " + entccMaster.CPLSTATE + " " + entccMaster.CPLZIP
            Else
                strAddress = entccMaster.CPLNAME + " " + entccMaster.CPLSTRET1 + " " + entccMaster.CPLCITY + ", " + entccMaster.CPLSTATE + " " + entccMaster.CPLZIP
            End If
        Else
            If String.IsNullOrEmpty(entccMaster.LENDSTRET2) Then
                strAddress = entccMaster.LENDNAME + " " + entccMaster.LENDSTRET1 + " " + entccMaster.LENDCITY + ", " + entccMaster.LENDSTATE + " " + entccMaster.LENDZIP
            Else
                strAddress = entccMaster.LENDNAME + " " + entccMaster.LENDSTRET1 + " " + entccMaster.LENDSTRET2 + " " + entccMaster.LENDCITY + ", " + entccMaster.LENDSTATE + " " + entccMaster.LENDZIP
            End If
        End If
        uxInvestorCPLAddress.Text = strAddress
    End Sub

    ''' <summary>
    ''' Widens the drop-down popups of the listed combos. Any resize failure is ignored so the popup
    ''' still opens.
    ''' </summary>
    Private Sub AdjustWidth_PopupOpened(sender As Object, e As EventArgs) Handles uxCplTemplates.PopupOpened, uxIssuingAgent.PopupOpened, uxJacketTemplates.PopupOpened
        Try
            ResizeDropDownWindow(sender)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Fetches the short-form fields for the selected agent and jacket template into policyDetails.
    ''' A failure is shown as a message.
    ''' </summary>
    Private Sub GetPolicyDetails()

        Try

            policyDetails = Newtonsoft.Json.JsonConvert.DeserializeObject(Of TRGCPolicyDetailsResponse)(
           CallBrariZaAPI(WebMethods.GETMethod,
                "TRGC/PolicyJacket/TRGCGetPolicyDetails?emailAddress=" & Uri.EscapeDataString(Me.creds.userName) &
                        "&ClientID=" & Me.clientId.ToString &
                        "&ccMasterID=" & Me.ccMasterId.ToString &
                        "&AgentNo=" & Me.uxIssuingAgent.SelectedValue &
                        "&PolicyTemplateID=" & uxJacketTemplates.SelectedValue, ""))

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Only an exact "Yes" in ShortForm fetches details. Any other value clears policyDetails, so a
    ''' jacket is then issued without the dialog.
    ''' </summary>
    Private Sub uxJacketTemplates_SelectedIndexChanged(sender As Object, e As Telerik.WinControls.UI.Data.PositionChangedEventArgs) Handles uxJacketTemplates.SelectedIndexChanged
        If Not uxJacketTemplates.SelectedItem Is Nothing Then
            With DirectCast(uxJacketTemplates.SelectedItem.DataBoundItem, TRGCPolicyTemplateClassDetails)
                If .ShortForm = "Yes" Then
                    GetPolicyDetails()
                Else
                    policyDetails = Nothing
                End If
            End With
        End If

    End Sub

    ''' <summary>
    ''' Replaces the jacket template list with the selected agent's templates. The new binding can
    ''' in turn raise the template selection handler.
    ''' </summary>
    Private Sub uxIssuingAgent_SelectedIndexChanged(sender As Object, e As Telerik.WinControls.UI.Data.PositionChangedEventArgs) Handles uxIssuingAgent.SelectedIndexChanged
        If Not uxIssuingAgent.SelectedItem Is Nothing Then
            With DirectCast(uxIssuingAgent.SelectedItem.DataBoundItem, TRGCAgent)

                uxJacketTemplates.DisplayMember = "TemplateDescription"
                uxJacketTemplates.ValueMember = "PolicyTemplateID"
                uxJacketTemplates.DataSource = .PolicyTemplates

            End With

        End If

    End Sub

    ''' <summary>
    ''' Fills the CPL defaults and templates from the selected agent. It then preselects the first
    ''' template whose text starts with "closing protection letter" or "cpl", ignoring case; for
    ''' example, "CPL - Lender" matches. When nothing matches, the list's own selection is kept.
    ''' </summary>
    Private Sub uxCPLAgent_SelectedIndexChanged(sender As Object, e As Telerik.WinControls.UI.Data.PositionChangedEventArgs) Handles uxCPLAgent.SelectedIndexChanged
        If uxCPLAgent.SelectedItem Is Nothing Then
            Exit Sub
        End If

        With DirectCast(uxCPLAgent.SelectedItem.DataBoundItem, TRGCAgent)

            uxCplDefaults.DisplayMember = "DefaultName"
            uxCplDefaults.ValueMember = "CPLDefaultID"
            uxCplDefaults.DataSource = .lTRGCCPLDefaultsClassDetails


            uxCplTemplates.DisplayMember = "TemplateDescription"
            uxCplTemplates.ValueMember = "CPLTemplateCode"
            uxCplTemplates.DataSource = .CPLTemplates

            For Each item In uxCplTemplates.Items
                If item.Text.ToLower.StartsWith("closing protection letter") OrElse item.Text.ToLower.StartsWith("cpl") Then
                    item.Selected = True
                    Exit Sub
                End If

            Next
        End With

    End Sub
End Class
