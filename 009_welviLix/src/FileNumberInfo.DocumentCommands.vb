' Runs the document, email, tracking, notification and notes tabs of a file's detail view. When
' the selected page changes, the incoming tab caption is bolded and the others are set to regular.
' The fonts are tracked per page so each replaced one can be disposed, and a page's data loads on
' first visit, with its Tag marking it as loaded. Document commands copy picked files into the
' file's archive folder, upload them when documents live in the cloud, delete them locally or
' through the cloud service, and reload the list with LoadDocuments. On column headers the grids
' hide some built-in menu items; anywhere else the control's own drop-down menus replace the
' grid's menu.
Imports Telerik.WinControls.UI
Imports System.IO
Imports System.ComponentModel
Imports welteTix
Imports IxmeFen
Imports Newtonsoft.Json


Partial Public Class FileNumberInfo
    Inherits System.Windows.Forms.UserControl

    '### **************************************************
    '### MEMBER VARIABLES
    '### **************************************************
    Private ReadOnly _pageItemFonts As New Dictionary(Of RadPageViewPage, Font)

    ''' <summary>
    ''' Header menus keep the grid's built-in items but collapse some of them, matched by their
    ''' display text. Every other provider, such as cells or rows, gets the documents drop-down
    ''' instead.
    ''' </summary>
    Private Sub uxDocsGrid_ContextMenuOpening(sender As Object, e As ContextMenuOpeningEventArgs) Handles uxDocsGrid.ContextMenuOpening
        If TypeOf e.ContextMenuProvider Is GridHeaderCellElement Then

            For i = 0 To CType(e.ContextMenu, RadItemsPopupControl).Items.Count - 1

                Select Case CType(e.ContextMenu, RadItemsPopupControl).Items(i).Text
                    ' Also collapses the item directly after "Conditional Formatting", by
                    ' position.
                    Case = "Conditional Formatting"
                        CType(e.ContextMenu, RadItemsPopupControl).Items(i).Visibility = Telerik.WinControls.ElementVisibility.Collapsed
                        CType(e.ContextMenu, RadItemsPopupControl).Items(i + 1).Visibility = Telerik.WinControls.ElementVisibility.Collapsed
                    Case = "Column Chooser"
                        CType(e.ContextMenu, RadItemsPopupControl).Items(i).Visibility = Telerik.WinControls.ElementVisibility.Collapsed
                    Case = "Hide Column"
                        CType(e.ContextMenu, RadItemsPopupControl).Items(i).Visibility = Telerik.WinControls.ElementVisibility.Collapsed
                    Case = "Pinned state"
                        CType(e.ContextMenu, RadItemsPopupControl).Items(i).Visibility = Telerik.WinControls.ElementVisibility.Collapsed
                End Select
            Next

        Else


            e.ContextMenu = _contextDocs.DropDown

        End If

    End Sub

    ''' <summary>
    ''' Same header filtering as the documents grid, but non-header menus are replaced with the
    ''' emails drop-down.
    ''' </summary>
    Private Sub uxEmailsGrid_ContextMenuOpening(sender As Object, e As ContextMenuOpeningEventArgs) Handles uxEmailsGrid.ContextMenuOpening

        If TypeOf e.ContextMenuProvider Is GridHeaderCellElement Then
            For i = 0 To CType(e.ContextMenu, RadItemsPopupControl).Items.Count - 1

                Select Case CType(e.ContextMenu, RadItemsPopupControl).Items(i).Text
                    Case = "Conditional Formatting"
                        CType(e.ContextMenu, RadItemsPopupControl).Items(i).Visibility = Telerik.WinControls.ElementVisibility.Collapsed
                        CType(e.ContextMenu, RadItemsPopupControl).Items(i + 1).Visibility = Telerik.WinControls.ElementVisibility.Collapsed
                    Case = "Column Chooser"
                        CType(e.ContextMenu, RadItemsPopupControl).Items(i).Visibility = Telerik.WinControls.ElementVisibility.Collapsed
                    Case = "Hide Column"
                        CType(e.ContextMenu, RadItemsPopupControl).Items(i).Visibility = Telerik.WinControls.ElementVisibility.Collapsed
                    Case = "Pinned state"
                        CType(e.ContextMenu, RadItemsPopupControl).Items(i).Visibility = Telerik.WinControls.ElementVisibility.Collapsed
                End Select
            Next
        Else
            e.ContextMenu = _contextEmails.DropDown
        End If


    End Sub

    ''' <summary>
    ''' Each progress report that carries a matched cell deletes that cell's whole row from its
    ''' grid.
    ''' </summary>
    Private Sub RowSearch_SearchProgressChanged(sender As Object, e As SearchProgressChangedEventArgs) Handles _rowSearch.SearchProgressChanged
        If Not e.Cell Is Nothing Then
            e.Cell.RowInfo.Delete()
        End If
    End Sub

    ''' <summary>
    ''' Runs before the switch completes, so e.Page is the incoming page. Pages with an empty Name
    ''' are skipped entirely: their font is not changed and their data is not loaded.
    ''' </summary>
    Private Sub uxMainFilePageView_SelectedPageChanging(sender As Object, e As RadPageViewCancelEventArgs) Handles uxMainFilePageView.SelectedPageChanging

        'Set Bold Page Once
        For Each p In uxMainFilePageView.Pages
            If p.Name <> String.Empty Then
                Dim oldFont As Font = Nothing
                ' The previous font is read before the dictionary entry is overwritten, so it can
                ' be disposed at the end of this iteration. On a page's first pass there is no
                ' entry and oldFont stays Nothing.
                _pageItemFonts.TryGetValue(p, oldFont)
                If p.Name = e.Page.Name Then

                    Dim f As Font = New Font(p.Font, FontStyle.Bold)

                    p.Item.Font = f
                    _pageItemFonts(p) = f

                    ' Tag acts as a loaded flag. Setting it to True means each case below runs
                    ' only on the page's first selection, so the sort descriptors are not added
                    ' twice.
                    If p.Tag = False Then

                        p.Tag = True

                        Select Case p.Name
                            Case "uxTrackCritPageViewPage"
                                ' Tracking actions and required items are both fetched for _fileNo
                                ' and wrapped in BindingLists so the grids can bind to them.
                                FileTracking = New BindingList(Of TRACKACT)(New TrackActDAL(_dataPaths.DatabasesPath, MainForm1.dbEngine).Get_Field_Values(_dataPaths.DatabasesPath, _fileNo))
                                FileRequired = New BindingList(Of CRITITEM)(New CritItemsDAL(_dataPaths.DatabasesPath, MainForm1.dbEngine).Get_Field_Values(_fileNo))

                                'Sort Descriptor using GridView to Define Tasks/Requirements to Top
                                Me.uxFileTrackingGridView.SortDescriptors.Add(New Telerik.WinControls.Data.SortDescriptor("TACTNAME", ComponentModel.ListSortDirection.Ascending))
                                ' Sorting by action name and by item type is set up before the
                                ' data sources are bound.
                                Me.uxFileTrackingGridView.EnableSorting = True

                                Me.uxFileRequiredItemsGridView.SortDescriptors.Add(New Telerik.WinControls.Data.SortDescriptor("TYPE", ComponentModel.ListSortDirection.Ascending))
                                Me.uxFileRequiredItemsGridView.EnableSorting = True

                                Me.uxFileTrackingGridView.DataSource = FileTracking
                                ResizeGridColumns(Me.uxFileTrackingGridView)

                                Me.uxFileRequiredItemsGridView.DataSource = FileRequired
                                ResizeGridColumns(Me.uxFileRequiredItemsGridView)

                            Case "uxDocumentsPageViewPage"

                                Me.uxDocsGrid.SortDescriptors.Add(New Telerik.WinControls.Data.SortDescriptor("name", ComponentModel.ListSortDirection.Ascending))
                                Me.uxDocsGrid.EnableSorting = True

                                Me.uxEmailsGrid.SortDescriptors.Add(New Telerik.WinControls.Data.SortDescriptor("name", ComponentModel.ListSortDirection.Ascending))
                                Me.uxEmailsGrid.EnableSorting = True

                                LoadDocuments()

                            Case "uxGatewayPageViewPage"
                                ' Resetting the flag makes the gateway page refresh every time it
                                ' is selected, unlike the other pages.
                                p.Tag = False
                                RefreshGatewayItems()

                            Case "uxNotificationsPageViewPage"
                                ' The web call passes the client id and master id in the query
                                ' string. The tab is shown or collapsed according to the
                                ' response's showNotification value.
                                Dim notResponse = JsonConvert.DeserializeObject(Of NotificationResponse)(APIFunctions.CallBrariZaAPI(WebMethods.GETMethod, "Notifications/GetFileNotifications?ClientID=" & _clientId & "&ccMasterid=" & _ccMasterId, ""))
                                If notResponse.showNotification = True Then
                                    uxNotificationsPageViewPage.Item.Visibility = Telerik.WinControls.ElementVisibility.Visible
                                    If Not notResponse.notifications Is Nothing Then
                                        For Each n As Notification In notResponse.notifications
                                            Dim md As ChatMessage = New ChatTextMessage(n.Message, New Author(Nothing, n.Title), n.CreatedDatetime)
                                            Dim msgItem As BaseChatDataItem = rcFileNotifications.ChatElement.ChatFactory.CreateDataItem(md)
                                            ' Inserting at index 0 reverses the returned order.
                                            ' For notifications A, B, C, the view ends up showing
                                            ' C, B, A from top to bottom.
                                            rcFileNotifications.ChatElement.MessagesViewElement.Items.Insert(0, msgItem)

                                        Next

                                    End If


                                Else

                                    uxNotificationsPageViewPage.Item.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
                                End If
                            Case "uxNotesPage"
                                LoadFileNotes()

                        End Select

                    End If
                Else

                    ' Every page except the incoming one goes back to a regular caption font.
                    Dim f As Font = New Font(p.Font, FontStyle.Regular)

                    p.Item.Font = f
                    _pageItemFonts(p) = f
                End If
                ' Disposed only after the new font is assigned, so the tab item never holds a
                ' disposed font.
                If oldFont IsNot Nothing Then oldFont.Dispose()
            End If
        Next


    End Sub

    Private Sub uxEmailsGrid_CommandCellClick(sender As Object, e As GridViewCellEventArgs) Handles uxEmailsGrid.CommandCellClick
        OpenSelectedEmails()
    End Sub

    ''' <summary>
    ''' The new-document and new-email buttons both just open the import folder through the shell.
    ''' </summary>
    Private Sub uxNewDocument_Click(sender As Object, e As EventArgs) Handles uxNewDocument.Click, uxNewEmails.Click
        System.Diagnostics.Process.Start(MainForm1.viewerOptions.ImportPath)

    End Sub

    ''' <summary>
    ''' Copies each file picked in the dialog into the file's archive folder and reloads the list
    ''' once at the end. Cancelling the dialog leaves openFiles as Nothing, so nothing happens.
    ''' </summary>
    Private Sub uxBrowseButton_Click(sender As Object, e As EventArgs) Handles uxBrowseButton.Click
        Dim openFiles() As String = Nothing
        Dim msgResult = DialogResult.None
        Using openFileDialog As OpenFileDialog = New OpenFileDialog()
            openFileDialog.Title = "Select Documents to Open"
            openFileDialog.RestoreDirectory = True
            openFileDialog.InitialDirectory = MainForm1.viewerOptions.ImportPath
            openFileDialog.FileName = String.Empty
            openFileDialog.Multiselect = True

            If openFileDialog.ShowDialog() = DialogResult.OK Then
                openFiles = openFileDialog.FileNames
            End If
        End Using

        If Not openFiles Is Nothing Then
            For Each fileToOpen In openFiles
                ' Reset for every file, so answering No for one file does not skip the files after
                ' it.
                msgResult = DialogResult.Yes

                Dim newFileName As String
                Dim normalizedFileNo As String = welteTix.HelperFunctions.ValidFileName(_fileNo)
                Dim dataPath = _dataPaths.ArchivedDocumentsPath & normalizedFileNo & "\"
                ' With cloud storage, files go into a Downloads subfolder of the normalized
                ' file-number folder instead of the folder itself.
                If _docsInCloud = True Then dataPath = _dataPaths.ArchivedDocumentsPath & normalizedFileNo & "\Downloads\" 'CLOUD


                If System.IO.Directory.Exists(dataPath) = False Then
                    System.IO.Directory.CreateDirectory(dataPath)
                End If

                ' The target keeps the source file name. For example, C:\in\report.pdf with folder
                ' path P becomes P combined with report.pdf.
                newFileName = Path.Combine(dataPath, Path.GetFileName(fileToOpen))

                ' A document already in _docs with the same full path triggers the overwrite
                ' prompt. SingleOrDefault throws if two entries share that path.
                If Not _docs.Where(Function(d) d.fullName = newFileName) _
                .Select(Function(d) d).SingleOrDefault Is Nothing Then
                    msgResult = MessageBox.Show(Me, Path.GetFileName(newFileName) & " already exists. Overwrite?", "Already Exists", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                End If

                If msgResult = DialogResult.Yes Then
                    ' Overwrites any existing file once the user has agreed, or straight away when
                    ' there was no match.
                    System.IO.File.Copy(fileToOpen, newFileName, True)

                    ' The cloud upload runs only after the copy is confirmed on disk.
                    If _docsInCloud = True Then
                        If File.Exists(newFileName) = True Then
                            Dim ccd = New welteTix.ccData
                            If Not ccd Is Nothing Then
                                ccd.UploadDocumentToCloud(_clientNo, _fileNo, newFileName, _dataPaths.DatabasesPath)
                            End If
                        End If

                    End If

                End If
            Next
            LoadDocuments()
        End If
    End Sub

    Private Sub uxOpenDocument_Click(sender As Object, e As EventArgs) Handles uxOpenDocument.Click
        OpenSelectedDocuments()
    End Sub

    Private Sub uxRefreshList_Click(sender As Object, e As EventArgs) Handles uxRefreshList.Click

        ' The client number, file number and database path go into the sync as one array, along
        ' with the master and client ids. The grid is then rebuilt.
        Dim alist = New String() {_clientNo, _fileNo, _dataPaths.DatabasesPath}

        Dim ccd = New welteTix.ccData
        ccd.UploadArchiveDocumentsSync(alist, _ccMasterId, _clientId)

        LoadDocuments()
    End Sub

    Private Sub uxRenameDocument_Click(sender As Object, e As EventArgs) Handles uxRenameDocument.Click
        ' Only starts an in-grid edit of the first cell of the current row; no rename happens in
        ' this handler.
        If Not uxDocsGrid.CurrentRow Is Nothing Then
            uxDocsGrid.CurrentRow.Cells(0).BeginEdit()
        End If
    End Sub

    Private Sub uxDeleteDocument_Click(sender As Object, e As EventArgs) Handles uxDeleteDocument.Click

        Dim msgResult As DialogResult
        ' With exactly one row selected, the prompt names the current row's document. With any
        ' other count, a generic prompt is shown.
        If uxDocsGrid.SelectedRows.Count = 1 Then
            Dim curDoc As Documents = CType(uxDocsGrid.CurrentRow.DataBoundItem, Documents)
            msgResult = MessageBox.Show(Me, "Delete " & curDoc.name & "?", "Delete", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If msgResult = DialogResult.No Then
                Return
            End If
        Else
            msgResult = MessageBox.Show(Me, "Delete Selected Documents?", "Delete", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If msgResult = DialogResult.No Then
                Return
            End If

        End If

        ' Deleted documents are collected first and taken out of _docs after the loop, so the
        ' bound list does not change while SelectedRows is being enumerated.
        Dim removed As New List(Of Documents)
        For Each r As GridViewRowInfo In uxDocsGrid.SelectedRows

            Dim doc As Documents = CType(r.DataBoundItem, Documents)
            If _docsInCloud = False Then
                ' A missing local file is skipped and stays in the list.
                If System.IO.File.Exists(doc.fullName) = True Then
                    System.IO.File.Delete(doc.fullName)
                    removed.Add(doc)
                End If
            Else
                Dim ccd = New welteTix.ccData
                If Not ccd Is Nothing Then
                    ' In cloud mode, a document counts as removed only when the service answers
                    ' exactly "true".
                    If ccd.DeleteDocument(_clientNo, doc.id) = "true" Then

                        removed.Add(doc)
                    End If

                End If
            End If
        Next
        For Each removedDoc As Documents In removed
            _docs.Remove(removedDoc)
        Next

        ' The count is recomputed from _docs after removal.
        uxDocumentCount.Text = _docs.Count.ToString & " Total Documents"

    End Sub

    ''' <summary>
    ''' Emails are loaded lazily, only when the list is empty when the box is checked. Panel 1 of
    ''' the split container holds the email grid.
    ''' </summary>
    Private Sub uxEmailsCheckBox_ToggleStateChanged(sender As Object, e As StateChangedEventArgs)
        If e.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On Then
            If _emails.Count = 0 Then LoadEmails()
            uxDocumentsSplitContainer.SplitPanels(1).Collapsed = False
        Else
            uxDocumentsSplitContainer.SplitPanels(1).Collapsed = True
        End If
    End Sub

    ''' <summary>
    ''' Uploads qualifying files from the file's archive folder and then requests the
    ''' uploaded-documents list. Any exception is reported in a message box instead of being thrown
    ''' to the caller.
    ''' </summary>
    Private Sub UploadArchivedDocuments(clientNo As String, clientId As Integer, ccMasterId As Long, fileNo As String, dataPath As String)

        Try
            Dim cfg As Models.Credentials.LinkCredentials = Classes.Credentials.GetLinkCredentials(_dataPaths.DatabasesPath)
            ' Missing credentials stop the upload before any folder is read.
            If cfg Is Nothing Then
                MessageBox.Show("Could not load Credentials.")
                Return
            End If

            Dim ccd = New welteTix.ccData

            'arch docs linked to file referenced only
            Dim searchPath As String = dataPath & "ARCHIVE DOCUMENTS\" & welteTix.HelperFunctions.ValidFileName(fileNo.Trim)

            If System.IO.Directory.Exists(searchPath) = True Then

                Dim dirInfo As DirectoryInfo = New DirectoryInfo(searchPath)

                Dim fileSet As FileInfo() = dirInfo.GetFiles("*.*")

                ' An empty folder returns early and skips GetUploadDocumentsList. A missing folder
                ' still reaches that call.
                If fileSet.Count = 0 Then
                    Return
                End If

                For Each f As FileInfo In fileSet
                    ' The extension is upper-cased so matching ignores case. For example,
                    ' "scan.Pdf" becomes ".PDF" and is uploaded, while ".ZIP" falls to Case Else
                    ' and is skipped.
                    Dim ext As String = System.IO.Path.GetExtension(f.FullName).ToUpper
                    Select Case ext
                        Case ".BMP", ".DCX", ".DOC", ".DOCX", ".DXF", ".EPS", ".FPX", ".FMF",
                             ".GIF", ".IMG", ".JPG", ".JPEG", ".JP2", ".PCD", ".PCX", ".PDF",
                             ".PNG", ".RTF", ".TGA", ".TIF", ".TIFF", ".TXT", ".WMF", ".WPG",
                             ".XML", ".EML", ".MSG"
                        Case Else
                            Continue For
                    End Select

                    If f.Name.ToUpper = "SIMPLIFILE.XML" Then Continue For 'exclude simpli designer bookmark xml file

                    Dim f2 = New FileInfo(f.FullName)
                    ccd.UploadDocumentToCloud(clientNo, fileNo, f2.FullName, dataPath)


                Next

            End If

            ' Runs after the upload loop, or directly when the folder does not exist.
            ccd.GetUploadDocumentsList(clientNo, fileNo, dataPath)

        Catch ex As Exception
            MessageBox.Show("Could not upload archived documents: " & ex.Message)
        End Try

    End Sub

    Private Sub uxOpenEmail_Click(sender As Object, e As EventArgs) Handles uxOpenEmail.Click
        OpenSelectedEmails()
    End Sub

    Private Sub uxDeleteEmail_Click(sender As Object, e As EventArgs) Handles uxDeleteEmail.Click
        ' Works only on the current row, unlike document delete, which handles every selected row.
        If Not uxEmailsGrid.CurrentRow Is Nothing Then

            Dim curEmail As Documents = TryCast(uxEmailsGrid.CurrentRow.DataBoundItem, Documents)
            If Not curEmail Is Nothing AndAlso MessageBox.Show(Me, "Delete " & curEmail.name, "Delete", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                If _docsInCloud = False Then
                    If System.IO.File.Exists(curEmail.fullName) = True Then
                        System.IO.File.Delete(curEmail.fullName)
                        ' In local mode the row is removed only if the file existed and was
                        ' deleted.
                        uxEmailsGrid.Rows.Remove(uxEmailsGrid.CurrentRow)
                    End If
                Else
                    Dim ccd = New welteTix.ccData
                    If Not ccd Is Nothing Then
                        If ccd.DeleteDocument(_clientNo, curEmail.id) = "true" Then

                            uxEmailsGrid.Rows.Remove(uxEmailsGrid.CurrentRow)
                        End If

                    End If
                End If
                ' The count is read from _emails after the grid row has been removed.
                uxEmailCount.Text = _emails.Count.ToString & " Total Emails"
            End If

        End If
    End Sub

    ''' <summary>
    ''' Reloads the email list on demand, even when it already has entries.
    ''' </summary>
    Private Sub xRefreshEmails_Click(sender As Object, e As EventArgs) Handles xRefreshEmails.Click
        LoadEmails()
    End Sub
End Class
