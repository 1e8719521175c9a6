' Handles the documents, emails, file notes and gateway services of the file-number form. Each
' document and email action checks _docsInCloud: when it is False it works on files on disk
' through fullName, and when it is True it calls ccData methods that address the document by its
' id and the client number. Deletions that succeed are collected first and removed from _docs only
' after the selected rows have been walked. The _isDoubleClick flag links a double-click to the
' begin-edit event that follows it, so opening a document does not also start a cell edit. The
' gateway buttons build the same eighteen-slot argument array and differ only in the program
' number they pass to StartProgram; four of the seven then reload the gateway grids.
Imports System.ComponentModel
Imports Telerik.WinControls.Data
Imports Telerik.WinControls.UI

Partial Public Class FileNumberInfo
    Inherits RadForm

    ''' <summary>
    ''' With exactly one row selected, the prompt names that document; with several, one generic
    ''' prompt covers them all, and each row is then deleted on its own.
    ''' </summary>
    Private Sub uxDeleteDocument_Click(sender As Object, e As EventArgs) Handles uxDeleteDocument.Click
        Dim selectedDocs As New List(Of Documents)
        If uxDocsGrid.SelectedRows.Count = 1 Then
            Dim doc As Documents = CType(uxDocsGrid.CurrentRow.DataBoundItem, Documents)
            ' &H7 is the value of DialogResult.No, so answering No leaves everything untouched.
            If MessageBox.Show(Me, "Delete " & doc.name & "?", "Delete", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = &H7 Then
                Return
            End If
        Else
            If MessageBox.Show(Me, "Delete Selected Documents?", "Delete", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = &H7 Then
                Return
            End If
        End If

        ' A document goes into selectedDocs only when its delete is confirmed, so a local file
        ' that is already missing or fails to delete, or a cloud delete that does not succeed,
        ' stays in the grid.
        For Each row As GridViewRowInfo In uxDocsGrid.SelectedRows
            Dim doc As Documents = CType(row.DataBoundItem, Documents)
            ' A local delete error is shown for that file alone and the loop goes on with the next
            ' row.
            If _docsInCloud = False Then
                If System.IO.File.Exists(doc.fullName) Then
                    Try
                        System.IO.File.Delete(doc.fullName)
                        selectedDocs.Add(doc)
                    Catch ex As Exception
                        MessageBox.Show(Me, ex.Message, "Delete")
                    End Try
                End If
            Else
                Dim ccLinkClient As New ccData()

                If (ccLinkClient IsNot Nothing) Then
                    Dim res = ccLinkClient.DeleteDocument(_clientNo, CInt(doc.id))
                    ' The service reply is compared as text, so any reply other than exactly
                    ' "true" counts as a failure and the row is kept.
                    If res = "true" Then
                        selectedDocs.Add(doc)
                    End If
                End If
            End If
        Next

        ' Removal from the bound list waits until the row loop has finished, so the SelectedRows
        ' being enumerated do not change while they are walked.
        For Each item As Documents In selectedDocs
            _docs.Remove(item)
        Next

        ' The count comes from _docs after removal; for example, with 10 documents and 3 selected,
        ' one of which fails, the label reads "8 Total Documents".
        Me.uxDocumentCount.Text = _docs.Count.ToString() & " Total Documents"
    End Sub

    ''' <summary>
    ''' Emails are loaded only while _emails is empty, so the first switch to On loads them and
    ''' later toggles reuse the list. If the load leaves the list empty, the next switch to On loads
    ''' it again.
    ''' </summary>
    Private Sub uxEmailsCheckBox_ToggleStateChanged(sender As Object, e As StateChangedEventArgs)
        If e.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On Then
            If _emails.Count = 0 Then
                LoadEmails()
            End If
            uxDocumentsSplitContainer.SplitPanels(1).Collapsed = False
        Else
            uxDocumentsSplitContainer.SplitPanels(1).Collapsed = True
        End If
    End Sub

    ''' <summary>
    ''' Uploads each file in the archive folder for _fileNoValid whose extension is listed, then
    ''' asks ccData for the uploaded-documents list. The credentials are loaded only to check that
    ''' they exist; they are not passed on.
    ''' </summary>
    Private Sub UploadArchivedDocuments()
        ' Every exception is shown to the user. A failure partway through leaves earlier uploads in
        ' place and skips the list refresh.
        Try
            Dim credentials = Classes.Credentials.GetLinkCredentials(_dataPath)
            If credentials Is Nothing Then
                MessageBox.Show("Could not load Credentials.")
                Return
            End If

            Dim archivedocBase As New ccData()
            ' _dataPath is joined without adding a separator, so it must already end with one;
            ' "C:\Data\" and file "1234" give "C:\Data\ARCHIVE DOCUMENTS\1234".
            Dim archiveDocsFolder As String = _dataPath & "ARCHIVE DOCUMENTS\" & _fileNoValid

            If System.IO.Directory.Exists(archiveDocsFolder) Then
                Dim directoryInfo As New System.IO.DirectoryInfo(archiveDocsFolder)
                Dim files = directoryInfo.GetFiles("*.*")
                ' An empty folder exits before the list refresh, but a folder that does not exist
                ' still reaches the refresh below.
                If files.Count = 0 Then
                    Exit Sub
                End If

                For Each foundFile As System.IO.FileInfo In files
                    ' The extension is upper-cased first, so ".pdf" and ".PDF" both match; files
                    ' with any other extension, or none, are skipped without a message.
                    Select Case System.IO.Path.GetExtension(foundFile.FullName).ToUpper()
                        Case ".BMP", _
                                ".DCX", _
                                ".DOC", _
                                ".DOCX", _
                                ".DXF", _
                                ".EPS", _
                                ".FPX", _
                                ".FMF", _
                                ".GIF", _
                                ".IMG", _
                                ".JPG", _
                                ".JPEG", _
                                ".JP2", _
                                ".PCD", _
                                ".PCX", _
                                ".PDF", _
                                ".PNG", _
                                ".RTF", _
                                ".TGA", _
                                ".TIF", _
                                ".TIFF", _
                                ".TXT", _
                                ".WMF", _
                                ".WPG", _
                                ".XML", _
                                ".EML", _
                                ".MSG"


                            ' SIMPLIFILE.XML is skipped even though .XML is otherwise accepted;
                            ' upper-casing the name makes this check ignore case.
                            If (foundFile.Name.ToUpper() <> "SIMPLIFILE.XML") Then
                                Dim fInfo As New System.IO.FileInfo(foundFile.FullName)

                                archivedocBase.UploadDocumentToCloud(_clientNo, _fileNo, fInfo.FullName, _dataPath)
                            End If
                    End Select

                Next

            End If

            archivedocBase.GetUploadDocumentsList(_clientNo, _fileNo, _dataPath)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub uxOpenEmail_Click(sender As Object, e As EventArgs) Handles uxOpenEmail.Click
        OpenSelectedEmails()
    End Sub

    ''' <summary>
    ''' Only the current row is deleted, even when several rows are selected. &amp;H6 is the value
    ''' of DialogResult.Yes.
    ''' </summary>
    Private Sub uxDeleteEmail_Click(sender As Object, e As EventArgs) Handles uxDeleteEmail.Click
        If uxEmailsGrid.CurrentRow Is Nothing Then Return
        Dim doc = TryCast(uxEmailsGrid.CurrentRow.DataBoundItem, Documents)
        If doc IsNot Nothing Then
            If MessageBox.Show(Me, "Delete " & doc.name, "Delete", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = &H6 Then
                If _docsInCloud = False Then
                    If System.IO.File.Exists(doc.fullName) Then
                        System.IO.File.Delete(doc.fullName)
                        uxEmailsGrid.Rows.Remove(uxEmailsGrid.CurrentRow)
                    End If
                Else
                    Dim ccLinkClient As New ccData()

                    If (ccLinkClient IsNot Nothing) Then
                        Dim res = ccLinkClient.DeleteDocument(_clientNo, CInt(doc.id))
                        If res = "true" Then
                            uxEmailsGrid.Rows.Remove(uxEmailsGrid.CurrentRow)
                        End If
                    End If
                End If
                ' The count is read from _emails rather than from the grid, and it is refreshed
                ' whenever Yes was chosen, whether or not the delete succeeded.
                uxEmailCount.Text = _emails.Count().ToString & " Total Emails"
            End If
        End If
    End Sub

    Private Sub xRefreshEmails_Click(sender As Object, e As EventArgs) Handles xRefreshEmails.Click
        LoadEmails()

    End Sub

    ''' <summary>
    ''' Renames a document when its edited name is committed. A value containing any invalid
    ''' file-name character cancels the validation before anything else is checked.
    ''' </summary>
    Private Sub uxDocsGrid_CellValidating(sender As Object, e As CellValidatingEventArgs) Handles uxDocsGrid.CellValidating
        If uxDocsGrid.IsInEditMode Then

            If e.Value.ToString().IndexOfAny(System.IO.Path.GetInvalidFileNameChars()) <> -1 Then
                e.Cancel = True
                Return
            End If

            Dim doc = CType(e.Row.DataBoundItem, Documents)
            If doc IsNot Nothing Then
                Dim val = e.Value.ToString().Trim()
                If val <> String.Empty Then
                    ' A name typed without an extension gets the old one; "Deed" replacing "Scan
                    ' 1.pdf" becomes "Deed.pdf".
                    If (System.IO.Path.GetExtension(val) = String.Empty) Then
                        val = val & System.IO.Path.GetExtension(e.OldValue)
                    End If

                    ' The comparison ignores case, so changing only letter case, as from
                    ' "deed.pdf" to "Deed.pdf", counts as no change and nothing is renamed.
                    If (String.Compare(doc.name, val, True) <> 0) Then

                        If _docsInCloud = False Then
                            If System.IO.File.Exists(doc.fullName) Then
                                ' The new path swaps the old name for the new one inside fullName;
                                ' "C:\Docs\a.pdf" renamed to "b.pdf" gives "C:\Docs\b.pdf".
                                Dim newPath As String = doc.fullName.Replace(doc.name, val)
                                ' Checking first means an existing file is never replaced, and the
                                ' document's fields change only after the move has succeeded.
                                If System.IO.File.Exists(newPath) Then
                                    MessageBox.Show(Me, "A file with the name you specified already exists.", "Already Exists")
                                    e.Cancel = True
                                    Return
                                End If
                                System.IO.File.Move(doc.fullName, newPath)
                                doc.name = val
                                doc.displayText = val
                                doc.fullName = newPath
                                doc.modifiedDate = Now
                            End If
                        Else
                            ' In cloud mode, the duplicate check is made against the names already
                            ' loaded in _docs, not against the service.
                            Dim exists = (From d In _docs Where d.name = val).Select(Function(d) d).SingleOrDefault()
                            If exists Is Nothing Then
                                Dim ccLinkClient As New ccData()
                                If (ccLinkClient IsNot Nothing) Then
                                    Dim res = ccLinkClient.UpdateTblDocumentChangeDocumentName(doc.id, doc.name, val, _clientNo, _fileNo)

                                    ' A False result cancels the validation, so the new name is
                                    ' not accepted and the document keeps its old fields.
                                    If res Then
                                        Dim newPath As String = doc.fullName.Replace(doc.name, val)
                                        doc.name = val
                                        doc.displayText = val
                                        doc.fullName = newPath
                                        doc.modifiedDate = Now
                                    Else
                                        e.Cancel = True
                                        Return
                                    End If
                                End If
                            Else
                                MessageBox.Show(Me, "A file with the name you specified already exists.", "Already Exists")
                                e.Cancel = True
                                Return
                            End If
                        End If

                        ' Redraws the grid so that the changed name and modified date show at
                        ' once.
                        uxDocsGrid.TableElement.Update(GridUINotifyAction.StateChanged)
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Paired with the double-click handler below: the double-click sets the flag, and the
    ''' begin-edit that follows it clears the flag and cancels the edit.
    ''' </summary>
    Private Sub uxDocsGrid_CellBeginEdit(sender As Object, e As GridViewCellCancelEventArgs) Handles uxDocsGrid.CellBeginEdit
        If _isDoubleClick Then
            _isDoubleClick = False
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' The flag is set after the documents are opened, and it is then read by the next begin-edit
    ''' event.
    ''' </summary>
    Private Sub uxDocsGrid_CellDoubleClick(sender As Object, e As GridViewCellEventArgs) Handles uxDocsGrid.CellDoubleClick
        OpenSelectedDocuments()
        _isDoubleClick = True
    End Sub

    ''' <summary>
    ''' Because of On Error Resume Next, any statement that throws is skipped and the next one runs,
    ''' so the grid refresh at the end still happens when the row is not bound to a Documents item.
    ''' </summary>
    Private Sub uxEmailsGrid_CellEndEdit(sender As Object, e As GridViewCellEventArgs) Handles uxEmailsGrid.CellEndEdit
        On Error Resume Next
        SendKeys.Send("{ENTER}") 'this is to not make user enter key to commit value
        If uxEmailsGrid.CurrentRow IsNot Nothing Then
            uxEmailsGrid.CurrentRow.EnsureVisible()
        End If
        Dim doc = TryCast(e.Row.DataBoundItem, Documents)
        doc.Notes = e.Value

        uxEmailsGrid.TableElement.Update(Telerik.WinControls.UI.GridUINotifyAction.StateChanged)
    End Sub

    ''' <summary>
    ''' Uses the same _isDoubleClick flag as the documents grid, so a pending double-click from that
    ''' grid also cancels the next edit here.
    ''' </summary>
    Private Sub uxEmailsGrid_CellBeginEdit(sender As Object, e As GridViewCellCancelEventArgs) Handles uxEmailsGrid.CellBeginEdit
        If _isDoubleClick Then
            _isDoubleClick = False
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' Sends the edited value to the service as the document's secondary name, keyed by _clientId;
    ''' the result is not checked and the edit is never cancelled.
    ''' </summary>
    Private Sub uxEmailsGrid_CellValidating(sender As Object, e As CellValidatingEventArgs) Handles uxEmailsGrid.CellValidating
        If uxEmailsGrid.IsInEditMode Then
            Dim doc = CType(e.Row.DataBoundItem, Documents)
            If doc IsNot Nothing Then
                Using var As New ccLink.TelteNexClient
                    Dim res = var.UpdateTblDocumentChangeSecondaryName(CLng(doc.id), _clientId, e.Value)
                End Using

            End If
        End If
    End Sub

    ''' <summary>
    ''' Clearing first means each keystroke replaces the previous filter; empty text leaves the grid
    ''' unfiltered. "deed" keeps rows whose Name or Notes contains it.
    ''' </summary>
    Private Sub uxEmailSearch_TextChanged(sender As Object, e As EventArgs) Handles uxEmailSearch.TextChanged
        uxEmailsGrid.FilterDescriptors.Clear()

        If uxEmailSearch.Text.Length = 0 Then
            Return
        End If

        Dim search = New CompositeFilterDescriptor()

        search.FilterDescriptors.Add(New FilterDescriptor("Name", FilterOperator.Contains, uxEmailSearch.Text))
        search.FilterDescriptors.Add(New FilterDescriptor("Notes", FilterOperator.Contains, uxEmailSearch.Text))
        search.LogicalOperator = FilterLogicalOperator.Or

        uxEmailsGrid.FilterDescriptors.Add(search)
    End Sub

    ''' <summary>
    ''' Works like the email search, but matches Name or FileSize.
    ''' </summary>
    Private Sub uxDocumentSearch_TextChanged(sender As Object, e As EventArgs) Handles uxDocumentSearch.TextChanged
        uxDocsGrid.FilterDescriptors.Clear()
        If uxDocumentSearch.Text.Length = 0 Then
            Return
        End If

        Dim search = New CompositeFilterDescriptor()

        search.FilterDescriptors.Add(New FilterDescriptor("Name", FilterOperator.Contains, uxDocumentSearch.Text))
        search.FilterDescriptors.Add(New FilterDescriptor("FileSize", FilterOperator.Contains, uxDocumentSearch.Text))
        search.LogicalOperator = FilterLogicalOperator.Or

        uxDocsGrid.FilterDescriptors.Add(search)
    End Sub

    Private Sub uxAddNotes_Click(sender As Object, e As EventArgs) Handles uxAddNotes.Click
        AddNotesEmail()
    End Sub

    ''' <summary>
    ''' Puts the Notes cell into edit mode; when the edit ends, the value is saved through the email
    ''' grid's CellEndEdit handler.
    ''' </summary>
    Private Sub AddNotesEmail()
        If uxEmailsGrid.CurrentRow IsNot Nothing Then
            uxEmailsGrid.CurrentRow.Cells("Notes").BeginEdit()
        End If
    End Sub

    ''' <summary>
    ''' Shows the newly selected note in txtNotes. Nothing is loaded when there is either no new row
    ''' or no current row, so the first selection made with no current row does not fill the editor.
    ''' </summary>
    Private Sub uxNotesGrid_CurrentRowChanging(sender As Object, e As CurrentRowChangingEventArgs) Handles uxNotesGrid.CurrentRowChanging
        If e.NewRow Is Nothing OrElse e.CurrentRow Is Nothing Then Return
        Dim gnote As ccLink.FILENOTE = DirectCast(e.NewRow.DataBoundItem, ccLink.FILENOTE)
        txtNotes.Clear()

        If IsRTFText(gnote.TEXT) Then
            txtNotes.Load(gnote.TEXT, TXTextControl.StringStreamType.RichTextFormat)
        Else
            txtNotes.Load(gnote.TEXT, TXTextControl.StringStreamType.PlainText)
        End If
    End Sub

    ''' <summary>
    ''' Only the first five characters are checked, and text shorter than five characters counts as
    ''' plain; "{\rtf1\ansi..." returns True.
    ''' </summary>
    Private Function IsRTFText(sText As String) As Boolean
        Dim bIsRft As Boolean = False
        If sText.Length >= 5 Then
            If (sText.Substring(0, 5) = "{\rtf") Then bIsRft = True
        End If
        Return bIsRft
    End Function

    Private Sub uxLienSearchButton_Click(sender As Object, e As EventArgs) Handles uxLienSearchButton.Click
        Try

            ' VB arrays are sized by their upper bound, so this one has 18 slots (0 to 17); slots
            ' 6 to 15 are left as Nothing.
            Dim cArray(17) As String
            cArray(0) = _clientNo
            cArray(1) = _fileNo
            cArray(2) = _dataPath

            cArray(3) = _currentBranch.EmailFriendlyName
            cArray(4) = _currentBranch.EmailAddress

            cArray(5) = "True"
            cArray(16) = myFile.SETLAGENT
            cArray(17) = myFile.CBANKCODE
            Dim cBase As New ccData()
            ' Program number 1 is passed with the argument array. The gateway reload below sits
            ' outside the Try, so it runs even after an error has been shown.
            cBase.StartProgram(1, cArray)

        Catch ex As Exception
            MessageBox.Show(Me, ex.Message, "Lien Search")
        End Try
        LoadGatewayItems()
    End Sub

    ''' <summary>
    ''' When _ccMasterId is nonzero, fetches the title, lien and survey lists and binds them. When
    ''' it is zero, the grids are bound to whatever the three fields already hold.
    ''' </summary>
    Private Sub LoadGatewayItems()
        If _ccMasterId <> 0 Then
            Using var As New ccLink.TelteNexClient
                _titleSearches = New BindingList(Of ccLink.tblTitleSearch)(var.GetTitleSearchesByCCMasterID(_ccMasterId, _clientId).ToList())
                _lienSearches = New BindingList(Of ccLink.tblLienSearch)(var.GetLienSearchesByCCMasterID(_ccMasterId, _clientId).ToList())
                _surveys = New BindingList(Of ccLink.tblSurvey)(var.GetSurveySearchesByCCMasterID(_ccMasterId, _clientId).ToList())
            End Using

            For Each lienSearch As ccLink.tblLienSearch In _lienSearches

                ' VB treats Nothing as equal to String.Empty here, so a missing value leaves the
                ' column hidden. One lien search with a value shows the column for all rows, and
                ' nothing in this method hides it again.
                If lienSearch.PartnerInvoiceNumber <> String.Empty Then
                    uxLienSearchDocumentsGridView.Columns("PartnerInvoiceNumber").IsVisible = True
                End If
                If lienSearch.PartnerOrderID <> String.Empty Then
                    uxLienSearchDocumentsGridView.Columns("PartnerOrderId").IsVisible = True
                End If

            Next

        End If

        uxTitleSearchDocumentsGridView.DataSource = _titleSearches
        ResizeGridColumns(uxTitleSearchDocumentsGridView)
        uxLienSearchDocumentsGridView.DataSource = _lienSearches
        ResizeGridColumns(uxLienSearchDocumentsGridView)
        uxSurveyDocumentsGridView.DataSource = _surveys
        ResizeGridColumns(uxSurveyDocumentsGridView)
    End Sub

    ''' <summary>
    ''' Passes the same arguments as the lien search with program number 10, then reloads the
    ''' gateway grids.
    ''' </summary>
    Private Sub uxSurveyButton_Click(sender As Object, e As EventArgs) Handles uxSurveyButton.Click
        Try
            Dim cArray(17) As String
            cArray(0) = _clientNo
            cArray(1) = _fileNo
            cArray(2) = _dataPath

            cArray(3) = _currentBranch.EmailFriendlyName
            cArray(4) = _currentBranch.EmailAddress

            cArray(5) = "True"
            cArray(16) = myFile.SETLAGENT
            cArray(17) = myFile.CBANKCODE
            Dim cBase As New ccData()
            cBase.StartProgram(10, cArray)

        Catch ex As Exception
            MessageBox.Show(Me, ex.Message, "Survey")
        End Try
        LoadGatewayItems()
    End Sub

    ''' <summary>
    ''' Passes the same arguments with program number 4, then reloads the gateway grids.
    ''' </summary>
    Private Sub uxErecordingButton_Click(sender As Object, e As EventArgs) Handles uxErecordingButton.Click
        Try
            Dim cArray(17) As String
            cArray(0) = _clientNo
            cArray(1) = _fileNo
            cArray(2) = _dataPath

            cArray(3) = _currentBranch.EmailFriendlyName
            cArray(4) = _currentBranch.EmailAddress

            cArray(5) = "True"
            cArray(16) = myFile.SETLAGENT
            cArray(17) = myFile.CBANKCODE
            Dim cBase As New ccData()
            cBase.StartProgram(4, cArray)

        Catch ex As Exception
            MessageBox.Show(Me, ex.Message, "eRecording")
        End Try
        LoadGatewayItems()
    End Sub

    ''' <summary>
    ''' Passes the same arguments with program number 3, then reloads the gateway grids.
    ''' </summary>
    Private Sub uxTitleSearchButton_Click(sender As Object, e As EventArgs) Handles uxTitleSearchButton.Click
        Try

            Dim cArray(17) As String
            cArray(0) = _clientNo
            cArray(1) = _fileNo
            cArray(2) = _dataPath

            cArray(3) = _currentBranch.EmailFriendlyName
            cArray(4) = _currentBranch.EmailAddress

            cArray(5) = "True"
            cArray(16) = myFile.SETLAGENT
            cArray(17) = myFile.CBANKCODE
            Dim cBase As New ccData()
            cBase.StartProgram(3, cArray)

        Catch ex As Exception
            MessageBox.Show(Me, ex.Message, "Title Search")
        End Try
        LoadGatewayItems()
    End Sub

    ''' <summary>
    ''' Passes the same arguments with program number 14; unlike the buttons above, it does not
    ''' reload the gateway grids.
    ''' </summary>
    Private Sub uxDoxPassportButton_Click(sender As Object, e As EventArgs) Handles uxDoxPassportButton.Click
        Try

            Dim cArray(17) As String
            cArray(0) = _clientNo
            cArray(1) = _fileNo
            cArray(2) = _dataPath

            cArray(3) = _currentBranch.EmailFriendlyName
            cArray(4) = _currentBranch.EmailAddress

            cArray(5) = "True"
            cArray(16) = myFile.SETLAGENT
            cArray(17) = myFile.CBANKCODE
            Dim cBase As New ccData()
            cBase.StartProgram(14, cArray)


        Catch ex As Exception
            MessageBox.Show(Me, ex.Message, "DoxPassport")
        End Try
    End Sub


    ''' <summary>
    ''' Passes the same arguments with program number 20, without reloading the gateway grids.
    ''' </summary>
    Private Sub uxGatewayButton_Click(sender As Object, e As EventArgs) Handles uxGatewayButton.Click
        Try

            Dim cArray(17) As String
            cArray(0) = _clientNo
            cArray(1) = _fileNo
            cArray(2) = _dataPath

            cArray(3) = _currentBranch.EmailFriendlyName
            cArray(4) = _currentBranch.EmailAddress

            cArray(5) = "True"
            cArray(16) = myFile.SETLAGENT
            cArray(17) = myFile.CBANKCODE
            Dim cBase As New ccData()
            cBase.StartProgram(20, cArray)


        Catch ex As Exception
            MessageBox.Show(Me, ex.Message, "Gateway")
        End Try
    End Sub

    ''' <summary>
    ''' Passes the same arguments with program number 28, without reloading the gateway grids.
    ''' </summary>
    Private Sub uxNotaryLoopButton_Click(sender As Object, e As EventArgs) Handles uxNotaryLoopButton.Click
        Try

            Dim cArray(17) As String
            cArray(0) = _clientNo
            cArray(1) = _fileNo
            cArray(2) = _dataPath

            cArray(3) = _currentBranch.EmailFriendlyName
            cArray(4) = _currentBranch.EmailAddress

            cArray(5) = "True"
            cArray(16) = myFile.SETLAGENT
            cArray(17) = myFile.CBANKCODE
            Dim cBase As New ccData()
            cBase.StartProgram(28, cArray)


        Catch ex As Exception
            MessageBox.Show(Me, ex.Message, "NotaryLoop")
        End Try
    End Sub


End Class
