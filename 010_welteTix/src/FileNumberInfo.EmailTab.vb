' Loads the e-mail files for a file number into uxEmailsGrid, either from the local archive folder
' or from a cloud document list whose messages are downloaded on demand. The same tab also handles
' formatting, clicks and context menus for several document grids. LoadEmails fills the shared
' _emails BindingList, sorts it, rebinds the grid and updates the count label, with
' ResizeGridColumns as its last layout step. The show-emails toggle calls LoadEmails before
' expanding the split panel, and the double-click and context-menu handlers act on the grid after
' that. The CellFormatting handlers run each time Telerik paints a cell: they reformat date
' columns, attach file-type icons and remove the hover look from image command buttons. The
' lien-search click handler resolves a document ID, downloads the file when documents are in the
' cloud, and opens it.
Imports System.ComponentModel
Imports System.IO
Imports MailBee.Mime

Partial Public Class FileNumberInfo
    Inherits Telerik.WinControls.UI.RadForm

    'Docs and Emails collections and used as DataSources

#Region "Email Tab"

    Public Sub LoadEmails()
        ' Clearing first stops a reload from stacking duplicate rows on top of the previous load.
        _emails.Clear()
        Try
            'Load from archive docs (not cloud)
            If Not _docsInCloud Then
                ' The archive folder is the data path, then "ARCHIVE DOCUMENTS\", then the
                ' validated file number. Nothing is inserted before "ARCHIVE", so _dataPath must
                ' already end with a separator.
                Dim archivePath = _dataPath & "ARCHIVE DOCUMENTS\" & _fileNoValid
                'Does the direcotory exist
                If Directory.Exists(archivePath) Then
                    ' The "*.*" pattern returns every file; the extension filter below skips
                    ' anything that is not a message, so other archive documents in the folder are
                    ' harmless.
                    Dim files = New DirectoryInfo(archivePath).GetFiles("*.*")
                    'Does the directory contain files
                    If Not files.Count = 0 Then
                        For Each file In files
                            'Check the file is an email (eml or msg)
                            Dim fileExt As String = Path.GetExtension(file.FullName).ToUpper
                            ' The extension is upper-cased before comparing, so .eml, .Eml and
                            ' .EML all match.
                            If fileExt = ".EML" OrElse fileExt = ".MSG" Then
                                Dim item = New Documents()
                                item.name = file.Name
                                item.fullName = archivePath & "\" & item.name
                                item.createDate = file.LastWriteTime
                                ' Local files get id 0 because they have no cloud record.
                                ' createDate is the file's last write time, not the message's own
                                ' date header.
                                item.id = 0
                                'Create email displayText property
                                If Path.GetExtension(item.name).ToUpper = ".EML" Then
                                    ' .eml files are parsed directly by MailBee's MailMessage.
                                    ' .msg files go through MsgConvert (40–41), which yields the
                                    ' same MailMessage type, so displayText is built the same way
                                    ' for both.
                                    Dim mail = New MailMessage
                                    mail.LoadMessage(item.fullName)
                                    item.displayText = "to " & mail.To(0).Email & " - " & mail.Subject
                                    _emails.Add(item)
                                Else
                                    Dim msgConvert = New MailBee.Outlook.MsgConvert("YOUR-MAILBEE-LICENSE-KEY")
                                    Dim mail = msgConvert.MsgToMailMessage(item.fullName)
                                    item.displayText = "to " & mail.To(0).Email & " - " & mail.Subject
                                    _emails.Add(item)
                                End If
                            End If
                        Next
                    End If
                End If
            Else
                'Load from cloud
                Dim cData = New ccData
                ' Cloud branch: the upload list is requested first, then records are read from
                ' Docs.dat in the archive folder. If Docs.dat is absent, this branch adds nothing
                ' and the list stays empty.
                cData.GetUploadDocumentsList(_clientNo, _fileNo, _dataPath)
                If File.Exists(_dataPath & "ARCHIVE DOCUMENTS\" & _fileNoValid & "\Docs.dat") Then
                    ' Docs.dat is parsed as comma-delimited text, one document per record. The
                    ' Using closes the file even when a record throws.
                    Using parser = New FileIO.TextFieldParser(_dataPath & "ARCHIVE DOCUMENTS\" & _fileNoValid & "\Docs.dat")
                        parser.TextFieldType = FileIO.FieldType.Delimited
                        parser.SetDelimiters(",")
                        While Not parser.EndOfData
                            ' Each record has its own Try with an empty Catch. A record that fails
                            ' to convert, download or load is dropped silently, and the loop moves
                            ' on to the next one.
                            Try
                                Dim columns = parser.ReadFields
                                Dim item = New Documents
                                Dim value As String
                                ' Columns map by position, using the 1-based counter i: name, id,
                                ' createDate, fileSize. Columns after the fourth are ignored, and
                                ' missing ones leave the property unset. For the record
                                ' "memo.eml,42,<timestamp>," the name is memo.eml, the id is 42
                                ' and the size becomes "0".
                                Dim i = 0
                                For Each value In columns
                                    i += 1
                                    Select Case i
                                        Case 1 : item.name = value
                                        Case 2 : item.id = value
                                        Case 3 : item.createDate = value
                                        Case 4
                                            ' An empty size field is replaced with "0" before
                                            ' assignment, so fileSize always receives a number.
                                            If value = String.Empty Then value = "0"
                                            item.fileSize = value
                                    End Select
                                Next

                                'Check the download directory exists and create if it doesn't
                                If Not Directory.Exists(_dataPath & "ARCHIVE DOCUMENTS\" & _fileNoValid & "\Downloads") Then
                                    ' Cloud copies are kept in a Downloads subfolder of the
                                    ' archive folder, created on demand. The Exists check that
                                    ' follows guards the rest of the record handling.
                                    Directory.CreateDirectory(_dataPath & "ARCHIVE DOCUMENTS\" & _fileNoValid & "\Downloads")
                                End If
                                'Check the download directory exists and attempt to download
                                If Directory.Exists(_dataPath & "ARCHIVE DOCUMENTS\" & _fileNoValid & "\Downloads") Then
                                    ' fullName points into Downloads whether or not the file has
                                    ' been fetched yet. The File.Exists check below decides
                                    ' whether the item is kept.
                                    item.fullName = _dataPath & "ARCHIVE DOCUMENTS\" & _fileNoValid & "\Downloads\" & item.name
                                    Dim fileExt As String = Path.GetExtension(item.name).ToUpper
                                    ' Only .eml and .msg names are downloaded or listed. Other
                                    ' documents in Docs.dat are parsed and then discarded.
                                    If fileExt = ".EML" OrElse fileExt = ".MSG" Then
                                        'Download the file from the cloud
                                        If cData IsNot Nothing AndAlso Not File.Exists(item.fullName) Then
                                            ' The download runs only when the file is not already
                                            ' in Downloads, so each message is fetched at most
                                            ' once while that folder survives.
                                            cData.DownloadDocumentFromCloud(_clientNo, _fileNo, item.id, _dataPath & "ARCHIVE DOCUMENTS\" & _fileNoValid & "\Downloads\", _dataPath)
                                        End If
                                        ' If the file still does not exist after the download
                                        ' attempt, the item is not added.
                                        If File.Exists(item.fullName) Then
                                            'Create email displayText property
                                            If Path.GetExtension(item.name).ToUpper = ".EML" Then
                                                Dim mail = New MailMessage
                                                mail.LoadMessage(item.fullName)
                                                ' Unlike the local branch, a message with no To
                                                ' recipient still gets a row, with an empty address:
                                                ' "to  - Subject".
                                                If mail.To.Count > 0 Then
                                                    item.displayText = "to " & mail.To(0).Email & " - " & mail.Subject
                                                Else
                                                    item.displayText = "to  - " & mail.Subject
                                                End If

                                                ' A service client is opened for each message to
                                                ' fetch the document record by id and client. When a
                                                ' record is found, its DocumentNameAfterRenaming
                                                ' goes into Notes; otherwise Notes stays unset. The
                                                ' Using disposes the client after each lookup.
                                                Using ccLink = New ccLink.TelteNexClient
                                                    Dim dbDoc = ccLink.GetDocumentByDocID(item.id, _clientId)
                                                    If dbDoc IsNot Nothing Then
                                                        item.Notes = dbDoc.DocumentNameAfterRenaming
                                                    End If
                                                End Using

                                                _emails.Add(item)
                                            Else
                                                ' .msg files take the same conversion route as in
                                                ' the local branch, followed by the same recipient
                                                ' fallback and Notes lookup as the .eml case above.
                                                Dim msgConvert = New MailBee.Outlook.MsgConvert("YOUR-MAILBEE-LICENSE-KEY")
                                                Dim mail = msgConvert.MsgToMailMessage(item.fullName)
                                                If mail.To.Count > 0 Then
                                                    item.displayText = "to " & mail.To(0).Email & " - " & mail.Subject
                                                Else
                                                    item.displayText = "to  - " & mail.Subject
                                                End If

                                                Using ccLink = New ccLink.TelteNexClient
                                                    Dim dbDoc = ccLink.GetDocumentByDocID(item.id, _clientId)
                                                    If dbDoc IsNot Nothing Then
                                                        item.Notes = dbDoc.DocumentNameAfterRenaming
                                                    End If
                                                End Using

                                                _emails.Add(item)
                                            End If
                                        End If
                                    End If
                                End If
                            Catch ex As Exception
                            End Try
                        End While
                    End Using
                End If
            End If
            'Sort the collection
            _emails = New BindingList(Of Documents)(_emails.OrderBy(Function(d) d.name).ToList)
        Catch ex As Exception
            ' The error appears with the caption LoadEmails. Execution then continues to the
            ' rebinding below, so a partly filled, unsorted list is still shown.
            MessageBox.Show(Me, ex.Message, "LoadEmails")
        End Try

        'Update the grid
        uxEmailsGrid.DataSource = Nothing
        ' The sort step replaced _emails with a new sorted BindingList, so the grid must be bound
        ' to that new instance. Setting Nothing first forces a full rebind.
        uxEmailsGrid.DataSource = _emails
        'Set the 1st child to current - The IsCurrent and IsSelected properites aren't being set when using Telerik design view.
        If _emails.Count > 0 Then uxEmailsGrid.ChildRows(0).IsCurrent = True
        'Final - Resize columns
        ResizeGridColumns(uxEmailsGrid)
        'Set CurrentRow to Nothing to stop the current row being automatically selected when using SelectOnEnter
        uxEmailsGrid.CurrentRow = Nothing
        ' Forces the table element to refresh its visual state after the current row has been
        ' cleared.
        uxEmailsGrid.TableElement.Update(Telerik.WinControls.UI.GridUINotifyAction.StateChanged)

        ' For example, three messages give "3 Documents".
        uxEmailCount.Text = _emails.Count.ToString & " Documents"
    End Sub

    ''' <summary>
    ''' Turns off auto-sizing so BestFit can measure each column's content without Fill overriding
    ''' it. Command, checkbox and image columns are pinned by setting MinWidth and MaxWidth to their
    ''' current Width. Turning Fill back on then spreads the spare width over the other columns,
    ''' while the pinned ones cannot change.
    ''' </summary>
    Private Shared Sub ResizeGridColumns(grid As Telerik.WinControls.UI.RadGridView)
        grid.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.None
        For Each column In grid.Columns
            ' The column kind is chosen by matching Telerik object type names as strings, so only
            ' these three exact names keep a fixed width; every other column is best-fitted.
            Select Case column.RadObjectType.Name
                Case "GridViewCommandColumn", "GridViewCheckBoxColumn", "GridViewImageColumn"
                    column.MinWidth = column.Width : column.MaxWidth = column.Width
                Case Else
                    column.BestFit()
            End Select
        Next
        grid.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
    End Sub

    ''' <summary>
    ''' Turning the toggle on reloads from the source every time and then shows panel 1. Turning it
    ''' off only collapses the panel and leaves _emails as it is.
    ''' </summary>
    Private Sub uxShowEmails_ToggleStateChanged(sender As Object, args As Telerik.WinControls.UI.StateChangedEventArgs)
        If args.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On Then
            LoadEmails()
            uxDocumentsSplitContainer.SplitPanels(1).Collapsed = False
        Else
            uxDocumentsSplitContainer.SplitPanels(1).Collapsed = True
        End If
    End Sub

    ''' <summary>
    ''' Telerik reuses cell elements while scrolling. An icon set on a name cell must therefore be
    ''' reset on every other cell, or it would reappear in unrelated columns and rows.
    ''' </summary>
    Private Sub uxEmailsGrid_CellFormatting(sender As Object, e As Telerik.WinControls.UI.CellFormattingEventArgs) Handles uxEmailsGrid.CellFormatting
        Try
            'Set the image for email file name (when not in edit mode)
            If e.Column.Name.ToLower = "name" Then
                Dim doc = DirectCast(e.Row.DataBoundItem, Documents)
                If doc IsNot Nothing Then
                    'Check the image list contains the image for the given extension. if not then get the extension from IconClass and add it
                    Dim ext = Path.GetExtension(doc.name)
                    ' GetExtension returns an empty string for a name with no extension. This line
                    ' turns that into ".", so the cache key is never empty: "notes" gives "" and
                    ' then ".".
                    If ext.IndexOf(".") = -1 Then ext = "." & ext

                    ' ImageList1 works as an icon cache keyed by extension. IconClass is called
                    ' only the first time a given extension is seen.
                    If ImageList1.Images.ContainsKey(ext) = False Then ImageList1.Images.Add(ext, IconClass.GetSmallIconFromExtension(ext).ToBitmap)
                    'Add the image to the cell value.
                    DirectCast(e.CellElement, Telerik.WinControls.UI.LightVisualElement).Image = ImageList1.Images(ext)
                    DirectCast(e.CellElement, Telerik.WinControls.UI.LightVisualElement).ImageAlignment = ContentAlignment.MiddleLeft
                    DirectCast(e.CellElement, Telerik.WinControls.UI.LightVisualElement).TextImageRelation = TextImageRelation.ImageBeforeText
                Else
                    e.CellElement.ResetValue(Telerik.WinControls.UI.LightVisualElement.ImageProperty, Telerik.WinControls.ValueResetFlags.Local)
                    e.CellElement.ResetValue(Telerik.WinControls.UI.LightVisualElement.ImageAlignmentProperty, Telerik.WinControls.ValueResetFlags.Local)
                    e.CellElement.ResetValue(Telerik.WinControls.UI.LightVisualElement.TextImageRelationProperty, Telerik.WinControls.ValueResetFlags.Local)
                End If
            Else
                e.CellElement.ResetValue(Telerik.WinControls.UI.LightVisualElement.ImageProperty, Telerik.WinControls.ValueResetFlags.Local)
                e.CellElement.ResetValue(Telerik.WinControls.UI.LightVisualElement.ImageAlignmentProperty, Telerik.WinControls.ValueResetFlags.Local)
                e.CellElement.ResetValue(Telerik.WinControls.UI.LightVisualElement.TextImageRelationProperty, Telerik.WinControls.ValueResetFlags.Local)
            End If

            'Remove the hover (default highlighting)
            If e.CellElement.[GetType]() = GetType(Telerik.WinControls.UI.GridCommandCellElement) Then
                ' The type test above is an exact GetType comparison, so this cast succeeds only
                ' for plain GridCommandCellElement cells, never for derived types.
                Dim commandCell As Telerik.WinControls.UI.GridCommandCellElement = DirectCast(e.CellElement, Telerik.WinControls.UI.GridCommandCellElement)

                ' Only buttons whose first child carries an image lose their fill and border,
                ' leaving the bare image. Text-only buttons keep the default look.
                If commandCell IsNot Nothing AndAlso DirectCast(e.CellElement.Children(0), Telerik.WinControls.UI.RadButtonElement).Image IsNot Nothing Then
                    commandCell.CommandButton.ButtonFillElement.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
                    commandCell.CommandButton.BorderElement.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Formats date columns in the title-search grid as month/day/year text. NeedByDate is
    ''' formatted only when it has a value and non-empty text, whereas CreateDatetime is converted
    ''' unconditionally.
    ''' </summary>
    Private Sub uxTitleSearchDocumentsGridView_CellFormatting(sender As Object, e As Telerik.WinControls.UI.CellFormattingEventArgs) Handles uxTitleSearchDocumentsGridView.CellFormatting
        'Need By Date format
        If e.Column.Name = "NeedByDate" Then
            If e.CellElement.Value IsNot Nothing AndAlso Not e.CellElement.Text = String.Empty Then
                Dim dt As DateTime = CDate(e.CellElement.Value)

                ' The time part is dropped only when the short time text equals this exact
                ' literal. Every other value uses "MM/dd/yyyy hh:mm tt", so 14:05 shows as "02:05
                ' PM" after the date.
                If dt.ToShortTimeString = "12" & vbCrLf & "                00 AM" Then
                    e.CellElement.Text = dt.ToString("MM/dd/yyyy")
                Else
                    e.CellElement.Text = dt.ToString("MM/dd/yyyy hh:mm tt")
                End If
            End If
        ElseIf e.Column.Name = "CreateDatetime" Then
            Dim dt As DateTime = CDate(e.CellElement.Value)
            e.CellElement.Text = dt.ToString("MM/dd/yyyy hh:mm tt")
        End If

        'Removes the hover (default highlighting)
        If e.CellElement.[GetType]() = GetType(Telerik.WinControls.UI.GridCommandCellElement) Then
            Dim commandCell As Telerik.WinControls.UI.GridCommandCellElement = DirectCast(e.CellElement, Telerik.WinControls.UI.GridCommandCellElement)

            If commandCell IsNot Nothing AndAlso DirectCast(e.CellElement.Children(0), Telerik.WinControls.UI.RadButtonElement).Image IsNot Nothing Then
                commandCell.CommandButton.ButtonFillElement.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
                commandCell.CommandButton.BorderElement.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
            End If
        End If
    End Sub

    ''' <summary>
    ''' Applies the same date formatting as the title-search grid. It also enables the View cell
    ''' only for rows that have a document to open.
    ''' </summary>
    Private Sub uxLienSearchDocumentsGridView_CellFormatting(sender As Object, e As Telerik.WinControls.UI.CellFormattingEventArgs) Handles uxLienSearchDocumentsGridView.CellFormatting
        'Need By Date format and disable the view button
        If e.Column.Name = "NeedByDate" Then
            If e.CellElement.Value IsNot Nothing AndAlso Not e.CellElement.Text = String.Empty Then
                Dim dt As DateTime = CDate(e.CellElement.Value)

                If dt.ToShortTimeString = "12" & vbCrLf & "                00 AM" Then
                    e.CellElement.Text = dt.ToString("MM/dd/yyyy")
                Else
                    e.CellElement.Text = dt.ToString("MM/dd/yyyy hh:mm tt")
                End If
            End If
        ElseIf e.Column.Name = "CreateDatetime" Then
            Dim dt As DateTime = CDate(e.CellElement.Value)
            e.CellElement.Text = dt.ToString("MM/dd/yyyy hh:mm tt")
        ElseIf e.Column.Name = "View" Then
            ' TryCast yields Nothing for a row bound to another type, so that View cell is
            ' disabled instead of throwing.
            Dim item As ccLink.tblLienSearch = TryCast(e.Row.DataBoundItem, ccLink.tblLienSearch)

            If item IsNot Nothing Then
                ' View is enabled exactly when Documentname is non-empty, which matches the test
                ' CommandCellClick makes before opening anything.
                If item.Documentname <> String.Empty Then
                    e.CellElement.Enabled = True
                Else
                    e.CellElement.Enabled = False
                End If
            Else
                e.CellElement.Enabled = False
            End If
        End If

        'Removes the hover (default highlighting)
        If e.CellElement.[GetType]() = GetType(Telerik.WinControls.UI.GridCommandCellElement) Then
            Dim commandCell As Telerik.WinControls.UI.GridCommandCellElement = DirectCast(e.CellElement, Telerik.WinControls.UI.GridCommandCellElement)

            If commandCell IsNot Nothing AndAlso DirectCast(e.CellElement.Children(0), Telerik.WinControls.UI.RadButtonElement).Image IsNot Nothing Then
                commandCell.CommandButton.ButtonFillElement.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
                commandCell.CommandButton.BorderElement.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
            End If
        End If
    End Sub

    ''' <summary>
    ''' The survey grid gets the same date and command-button handling as the title-search grid,
    ''' without any View-column logic.
    ''' </summary>
    Private Sub uxSurveyDocumentsGridView_CellFormatting(sender As Object, e As Telerik.WinControls.UI.CellFormattingEventArgs) Handles uxSurveyDocumentsGridView.CellFormatting
        'Need By Date format
        If e.Column.Name = "NeedByDate" Then
            If e.CellElement.Value IsNot Nothing AndAlso Not e.CellElement.Text = String.Empty Then
                Dim dt As DateTime = CDate(e.CellElement.Value)

                If dt.ToShortTimeString = "12" & vbCrLf & "                00 AM" Then
                    e.CellElement.Text = dt.ToString("MM/dd/yyyy")
                Else
                    e.CellElement.Text = dt.ToString("MM/dd/yyyy hh:mm tt")
                End If
            End If
        ElseIf e.Column.Name = "CreateDatetime" Then
            Dim dt As DateTime = CDate(e.CellElement.Value)
            e.CellElement.Text = dt.ToString("MM/dd/yyyy hh:mm tt")
        End If

        'Removes the hover (default highlighting)
        If e.CellElement.[GetType]() = GetType(Telerik.WinControls.UI.GridCommandCellElement) Then
            Dim commandCell As Telerik.WinControls.UI.GridCommandCellElement = DirectCast(e.CellElement, Telerik.WinControls.UI.GridCommandCellElement)

            If commandCell IsNot Nothing AndAlso DirectCast(e.CellElement.Children(0), Telerik.WinControls.UI.RadButtonElement).Image IsNot Nothing Then
                commandCell.CommandButton.ButtonFillElement.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
                commandCell.CommandButton.BorderElement.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs for any command cell click in the grid, since no column is checked. It resolves a
    ''' missing DocumentID by name, loads link credentials, picks the local folder or the Downloads
    ''' folder, downloads the file when documents are in the cloud, and opens it.
    ''' </summary>
    Private Sub uxLienSearchDocumentsGridView_CommandCellClick(sender As Object, e As Telerik.WinControls.UI.GridViewCellEventArgs) Handles uxLienSearchDocumentsGridView.CommandCellClick
        Dim lien As ccLink.tblLienSearch
        Dim doc As ccLink.tblDocument = Nothing
        lien = TryCast(e.Row.DataBoundItem, ccLink.tblLienSearch)
        If lien IsNot Nothing Then
            If lien.Documentname <> String.Empty Then
                'get the DocumentID from tbldocument table
                If lien.DocumentID = "0" OrElse lien.DocumentID = String.Empty Then
                    If _clientId <> 0 AndAlso _ccMasterId <> 0 Then
                        Using CCLink = New ccLink.TelteNexClient
                            doc = CCLink.GetDocumentByDocName(lien.Documentname, _clientId, _ccMasterId)
                            lien.DocumentID = doc.DocumentID
                        End Using
                    End If
                End If

                ' If the ID is still unresolved at this point, the click does nothing and shows no
                ' message.
                If lien.DocumentID <> "0" AndAlso lien.DocumentID <> String.Empty Then
                    Try
                        Dim linkCredentials = Classes.Credentials.GetLinkCredentials(_dataPath)
                        ' Missing credentials stop the handler with a message before any folder is
                        ' created or any download starts.
                        If linkCredentials Is Nothing Then
                            MessageBox.Show("Could not load Credentials.")
                            Exit Sub
                        End If

                        Dim PathInfo As String = _dataPath & "ARCHIVE DOCUMENTS\" & _fileNoValid & "\"
                        ' Cloud documents live in the Downloads subfolder and local ones directly
                        ' in the archive folder, the same layout LoadEmails uses.
                        If _docsInCloud Then PathInfo = _dataPath & "ARCHIVE DOCUMENTS\" & _fileNoValid & "\Downloads\"
                        'Check the PathInfo exists and create if it doesn't
                        If Not Directory.Exists(PathInfo) Then Directory.CreateDirectory(PathInfo)

                        Dim fullFileName As String = PathInfo & lien.Documentname
                        ' The download runs only for cloud documents, and only when the file
                        ' number is non-blank and both IDs are non-zero. Otherwise the file is
                        ' expected to already be at fullFileName. A missing file makes
                        ' Process.Start throw, and the Catch shows the message.
                        If _fileNo.Trim <> String.Empty AndAlso _clientId <> 0 AndAlso _ccMasterId <> 0 AndAlso _docsInCloud Then HelperFunctions.DownloadDocumentFromCloud(_fileNo, _clientId, _ccMasterId, _dataPath, linkCredentials, lien.DocumentID)
                        ' Process.Start with a file path opens the file in the default application
                        ' for its extension.
                        System.Diagnostics.Process.Start(fullFileName)
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' The clicked cell in e is not passed on; OpenSelectedEmails takes no arguments.
    ''' </summary>
    Private Sub uxEmailsGrid_CellDoubleClick(sender As Object, e As Telerik.WinControls.UI.GridViewCellEventArgs) Handles uxEmailsGrid.CellDoubleClick
        OpenSelectedEmails()
    End Sub

    ''' <summary>
    ''' A right-click on a header keeps Telerik's built-in menu but hides four entries by their
    ''' display text. A right-click anywhere else replaces the menu with the _contextDocs dropdown.
    ''' Because matching uses the item text, entries whose text differs from these strings stay
    ''' visible.
    ''' </summary>
    Private Sub uxDocsGrid_ContextMenuOpening(sender As Object, e As Telerik.WinControls.UI.ContextMenuOpeningEventArgs) Handles uxDocsGrid.ContextMenuOpening
        If TypeOf e.ContextMenuProvider Is Telerik.WinControls.UI.GridHeaderCellElement Then
            'Cast RadDropDownMenu to RadContextMenu object
            Dim dropDownMenu As Telerik.WinControls.UI.RadItemsPopupControl = DirectCast(e.ContextMenu, Telerik.WinControls.UI.RadItemsPopupControl)

            For i = 0 To dropDownMenu.Items.Count - 1
                Dim itemName = dropDownMenu.Items(i).Text
                Select Case itemName
                    Case "Conditional Formatting"
                        dropDownMenu.Items(i).Visibility = Telerik.WinControls.ElementVisibility.Collapsed
                        'The Seperator after this
                        dropDownMenu.Items(i + 1).Visibility = Telerik.WinControls.ElementVisibility.Collapsed
                    Case "Column Chooser" : dropDownMenu.Items(i).Visibility = Telerik.WinControls.ElementVisibility.Collapsed
                    Case "Hide Column" : dropDownMenu.Items(i).Visibility = Telerik.WinControls.ElementVisibility.Collapsed
                    Case "Pinned state" : dropDownMenu.Items(i).Visibility = Telerik.WinControls.ElementVisibility.Collapsed
                End Select
            Next
        Else
            e.ContextMenu = _contextDocs.DropDown
        End If
    End Sub

#End Region

#Region "Archived Email"

    ''' <summary>
    ''' Same header-menu trimming as the documents grid; non-header areas get the _contextEmails
    ''' dropdown instead.
    ''' </summary>
    Private Sub uxEmailsGrid_ContextMenuOpening(sender As Object, e As Telerik.WinControls.UI.ContextMenuOpeningEventArgs) Handles uxEmailsGrid.ContextMenuOpening
        If TypeOf e.ContextMenuProvider Is Telerik.WinControls.UI.GridHeaderCellElement Then
            'Cast RadDropDownMenu to RadContextMenu object
            Dim dropDownMenu As Telerik.WinControls.UI.RadItemsPopupControl = DirectCast(e.ContextMenu, Telerik.WinControls.UI.RadItemsPopupControl)

            For i = 0 To dropDownMenu.Items.Count - 1
                Dim itemName = dropDownMenu.Items(i).Text
                Select Case itemName
                    Case "Conditional Formatting"
                        dropDownMenu.Items(i).Visibility = Telerik.WinControls.ElementVisibility.Collapsed
                        'The Seperator after this
                        dropDownMenu.Items(i + 1).Visibility = Telerik.WinControls.ElementVisibility.Collapsed
                    Case "Column Chooser" : dropDownMenu.Items(i).Visibility = Telerik.WinControls.ElementVisibility.Collapsed
                    Case "Hide Column" : dropDownMenu.Items(i).Visibility = Telerik.WinControls.ElementVisibility.Collapsed
                    Case "Pinned state" : dropDownMenu.Items(i).Visibility = Telerik.WinControls.ElementVisibility.Collapsed
                End Select
            Next
        Else
            e.ContextMenu = _contextEmails.DropDown
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Deletes the row of the cell found by the search.
    ''' </summary>
    Private Sub RowSearch_SearchProgressChanged(sender As Object, e As Telerik.WinControls.UI.SearchProgressChangedEventArgs) Handles _rowSearch.SearchProgressChanged
        ' e.Cell is Nothing when a progress report carries no match. Each matched cell's row is
        ' deleted as soon as it is reported.
        If e.Cell IsNot Nothing Then
            Dim row = e.Cell.RowInfo
            row.Delete()
        End If
    End Sub


End Class
