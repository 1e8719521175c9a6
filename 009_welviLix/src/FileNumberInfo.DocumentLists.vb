' Fills two Telerik grids, one with document files and one with email messages, for the current
' file number, reading either the local archive folder or, when _docsInCloud is set, the remote
' service and the Docs.dat listing. LoadDocuments and LoadEmails follow the same path: clear their
' list (_docs or _emails), rebuild it from the chosen source, rebind the grid, size its columns
' through ResizeGridColumns and update a count label. Both read shared state such as _dataPaths,
' _fileNoValid, _clientNo, _fileNo and _clientId. In cloud mode each first calls
' GetUploadDocumentsList and only then looks for Docs.dat. The toggle handler reloads emails each
' time it turns on, then expands the second split panel.
Imports System.ComponentModel
Imports System.IO
Imports MailBee.Mime
Imports MailBee.Outlook
Imports Telerik.WinControls
Imports Telerik.WinControls.UI
Imports welteTix
Imports dalreZa
Imports TelteNexClient = welteTix.ccLink.TelteNexClient
Imports tblDocument = welteTix.ccLink.tblDocument

Partial Public Class FileNumberInfo
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' The grid binding after the Try runs even when loading throws, so any documents added before
    ''' the failure are still shown and counted.
    ''' </summary>
    Private Sub LoadDocuments()
        ' The current time is written to the console here and again at the end, bracketing the
        ' whole load.
        Console.WriteLine(Now)
        _docs.Clear()
        Try
            If Not _docsInCloud Then
                ' No separator is inserted between ArchivedDocumentsPath and _fileNoValid; the
                ' paths built below add a backslash only after _fileNoValid.
                Dim folderPath As String = _dataPaths.ArchivedDocumentsPath & _fileNoValid
                If Directory.Exists(folderPath) Then
                    Dim dir As New DirectoryInfo(folderPath)
                    Dim fileInfos() As FileInfo = dir.GetFiles("*.*")
                    If fileInfos.Count <> 0 Then
                        For Each fileInfo In fileInfos

                            ' The extension is upper-cased before matching, so "scan.Tiff" becomes
                            ' ".TIFF" and is listed, while "note.eml" becomes ".EML" and is left
                            ' for LoadEmails.
                            Select Case Path.GetExtension(fileInfo.FullName).ToUpper
                                Case ".BMP", ".DCX", ".DOC", ".DOCX", ".DXF", ".EPS", ".FPX", ".FMF", ".GIF", ".IMG",
                                         ".JPG", ".JPEG", ".JP2", ".PCD", ".PCX", ".PDF", ".PNG", ".RTF", ".TGA",
                                         ".TIF", ".TIFF", ".TXT", ".WMF", ".WPG", ".XML"
                                    Dim thisDocument As New Documents
                                    thisDocument.name = fileInfo.Name
                                    thisDocument.displayText = fileInfo.Name
                                    thisDocument.fullName = folderPath & "\" & thisDocument.name
                                    thisDocument.createDate = fileInfo.CreationTime
                                    thisDocument.modifiedDate = fileInfo.LastWriteTime
                                    ' Every file found locally gets id 0, whereas the cloud branch
                                    ' below takes DocumentID from the service record.
                                    thisDocument.id = 0
                                    thisDocument.fileSize = fileInfo.Length
                                    _docs.Add(thisDocument)
                            End Select
                        Next
                    End If
                End If
            Else
                Dim _data As New welteTix.ccData
                ' This call comes before the Docs.dat check; if Docs.dat is absent from the file
                ' folder, UploadArchivedDocuments is called with the same client and file
                ' identifiers.
                _data.GetUploadDocumentsList(_clientNo, _fileNo, _dataPaths.DatabasesPath)
                If Not File.Exists(_dataPaths.ArchivedDocumentsPath & _fileNoValid & "\" & "Docs.dat") Then
                    UploadArchivedDocuments(_clientNo, _clientId, _ccMasterId, _fileNo, _dataPaths.DatabasesPath)
                End If

                Dim documents As New List(Of tblDocument)
                Using proxy = New TelteNexClient
                    ' The Using block disposes the service client as soon as the list has been
                    ' fetched by _ccMasterId and _clientId.
                    documents = proxy.GetDocumentsByCCMasterID(_ccMasterId, _clientId, String.Empty).ToList
                End Using
                For Each doc As ccLink.tblDocument In documents
                    Dim thisDocument As New Documents
                    thisDocument.name = doc.DocumentName
                    thisDocument.displayText = doc.DocumentName
                    thisDocument.id = doc.DocumentID
                    thisDocument.createDate = doc.CreatedDateTime
                    thisDocument.fileSize = doc.FileSize
                    ' When the service gives no modified time, the creation time is used, so a
                    ' record created at 09:00 and never changed shows 09:00 in both date columns.
                    If Not doc.ModifiedDateTime.HasValue Then
                        thisDocument.modifiedDate = doc.CreatedDateTime
                    Else
                        thisDocument.modifiedDate = doc.ModifiedDateTime.Value
                    End If
                    ' fullName points into the Downloads subfolder whether or not the file is
                    ' there; this method never downloads anything.
                    thisDocument.fullName = _dataPaths.ArchivedDocumentsPath & _fileNoValid & "\" & "Downloads" & "\" & thisDocument.name

                    ' Records are built first and then filtered by the same extension list as the
                    ' local branch, so a record of any other type is built and then discarded.
                    Select Case Path.GetExtension(doc.DocumentName).ToUpper
                        Case ".BMP", ".DCX", ".DOC", ".DOCX", ".DXF", ".EPS", ".FPX", ".FMF", ".GIF", ".IMG",
                                  ".JPG", ".JPEG", ".JP2", ".PCD", ".PCX", ".PDF", ".PNG", ".RTF", ".TGA",
                                  ".TIF", ".TIFF", ".TXT", ".WMF", ".WPG", ".XML"

                            _docs.Add(thisDocument)

                    End Select
                Next

            End If
        Catch ex As Exception
            MessageBox.Show(Me, ex.Message, "LoadDocuments")
        End Try
        ' Clearing DataSource before assigning the same _docs instance makes the grid rebind to
        ' the rebuilt contents.
        uxDocsGrid.DataSource = Nothing
        uxDocsGrid.DataSource = _docs
        ' ChildRows(0) exists only when the list is non-empty, which is why the first row is made
        ' current only then; CurrentRow is cleared again after resizing.
        If _docs.Count > 0 Then
            uxDocsGrid.ChildRows(0).IsCurrent = True
        End If
        ResizeGridColumns(uxDocsGrid)
        uxDocsGrid.CurrentRow = Nothing
        ' An empty row array with StateChanged asks the table element to refresh its visual state
        ' for the new binding.
        uxDocsGrid.TableElement.Update(Telerik.WinControls.UI.GridUINotifyAction.StateChanged, New Telerik.WinControls.UI.GridViewRowInfo() {})
        uxDocumentCount.Text = _docs.Count.ToString & " Total Documents"
        Console.WriteLine(Now)
    End Sub


    ''' <summary>
    ''' Unlike LoadDocuments, the grid binding here sits inside the Try, so any exception that
    ''' escapes the per-row handling skips the rebind and the count update.
    ''' </summary>
    Public Sub LoadEmails()
        _emails.Clear()
        Try
            If Not _docsInCloud Then
                Dim folderPath As String = _dataPaths.ArchivedDocumentsPath & _fileNoValid
                If Directory.Exists(folderPath) Then
                    Dim dir As New DirectoryInfo(folderPath)
                    Dim fileInfos() As FileInfo = dir.GetFiles("*.*")
                    If fileInfos.Count <> 0 Then
                        For Each fileInfo In fileInfos
                            Select Case Path.GetExtension(fileInfo.FullName).ToUpper

                                Case ".EML", ".MSG"
                                    Dim thisDocument As New Documents
                                    thisDocument.name = fileInfo.Name
                                    thisDocument.fullName = folderPath & "\" & thisDocument.name
                                    ' For emails createDate is taken from the last write time, not
                                    ' the creation time used for documents.
                                    thisDocument.createDate = fileInfo.LastWriteTime
                                    thisDocument.id = 0
                                    ' An .EML file is loaded directly and an .MSG file is
                                    ' converted to a MailMessage first; either way displayText is
                                    ' "to: " plus the first recipient, " - " and the subject, or
                                    ' "to:  - Invoice" when a message with subject Invoice has no
                                    ' recipients.
                                    If Path.GetExtension(thisDocument.name).ToUpper = ".EML" Then
                                        Dim eml As New MailMessage
                                        eml.LoadMessage(thisDocument.fullName)
                                        If eml.To.Count > 0 Then
                                            thisDocument.displayText = "to: " & eml.To(0).Email & " - " & eml.Subject
                                        Else
                                            thisDocument.displayText = "to:  - " & eml.Subject
                                        End If
                                        _emails.Add(thisDocument)
                                    Else
                                        Dim msgConvert As New MsgConvert("YOUR-MAILBEE-LICENSE-KEY")
                                        Dim oMailMessage As MailMessage = msgConvert.MsgToMailMessage(thisDocument.fullName)
                                        If oMailMessage.To.Count > 0 Then
                                            thisDocument.displayText = "to: " & oMailMessage.To(0).Email & " - " & oMailMessage.Subject
                                        Else
                                            thisDocument.displayText = "to:  - " & oMailMessage.Subject
                                        End If
                                        _emails.Add(thisDocument)
                                    End If

                            End Select
                        Next
                    End If
                End If
            Else
                Dim _data As New welteTix.ccData
                _data.GetUploadDocumentsList(_clientNo, _fileNo, _dataPaths.DatabasesPath)
                ' In cloud mode emails come only from Docs.dat; if it is missing no emails are
                ' listed, and no upload is attempted as in LoadDocuments.
                If File.Exists(_dataPaths.ArchivedDocumentsPath & _fileNoValid & "\" & "Docs.dat") Then
                    ' Each line is comma-delimited with the name, id, creation date and size in
                    ' that order; fields after the fourth are ignored and a short row leaves the
                    ' remaining members unset.
                    Using MyReader As New Microsoft.VisualBasic.FileIO.TextFieldParser(_dataPaths.ArchivedDocumentsPath & _fileNoValid & "\" & "Docs.dat")
                        MyReader.TextFieldType = FileIO.FieldType.Delimited
                        MyReader.SetDelimiters(",")
                        Dim currentRow As String()
                        While Not MyReader.EndOfData
                            ' The empty Catch means a row that fails, whether from a bad date, a
                            ' failed download or an unreadable message, is dropped and reading
                            ' carries on with the next line.
                            Try
                                currentRow = MyReader.ReadFields()
                                Dim currentField As String
                                Dim thisDocument As New Documents
                                Dim i As Integer = 0
                                For Each currentField In currentRow
                                    i += 1
                                    If i = 1 Then
                                        thisDocument.name = currentField
                                    ElseIf i = 2 Then
                                        thisDocument.id = currentField
                                    ElseIf i = 3 Then
                                        thisDocument.createDate = CDate(currentField)
                                    ElseIf i = 4 Then
                                        ' A blank size field is turned into "0", so CLng yields 0
                                        ' instead of throwing and losing the row.
                                        If currentField = String.Empty Then
                                            currentField = "0"
                                        End If
                                        thisDocument.fileSize = CLng(currentField)
                                    End If
                                Next
                                ' The Downloads folder is created on demand, so the check that
                                ' follows normally passes.
                                If Not Directory.Exists(_dataPaths.ArchivedDocumentsPath & _fileNoValid & "\" & "Downloads") Then
                                    System.IO.Directory.CreateDirectory(_dataPaths.ArchivedDocumentsPath & _fileNoValid & "\" & "Downloads")
                                End If
                                If Directory.Exists(_dataPaths.ArchivedDocumentsPath & _fileNoValid & "\" & "Downloads") Then
                                    thisDocument.fullName = _dataPaths.ArchivedDocumentsPath & _fileNoValid & "\" & "Downloads" & "\" & thisDocument.name
                                    Select Case Path.GetExtension(thisDocument.name).ToUpper

                                        Case ".EML", ".MSG"
                                            ' A download is requested only when the file is not
                                            ' already in Downloads, so a copy fetched on an
                                            ' earlier load is reused.
                                            If _data IsNot Nothing AndAlso Not File.Exists(thisDocument.fullName) Then
                                                _data.DownloadDocumentFromCloud(_clientNo, _fileNo, thisDocument.id, _dataPaths.ArchivedDocumentsPath & _fileNoValid & "\" & "Downloads" & "\", _dataPaths.DatabasesPath)
                                            End If

                                            ' Only rows whose file exists after the download
                                            ' attempt are parsed and added; a row whose file is
                                            ' still absent is skipped without any message.
                                            If File.Exists(thisDocument.fullName) Then
                                                If Path.GetExtension(thisDocument.name).ToUpper = ".EML" Then
                                                    Dim eml As New MailMessage
                                                    eml.LoadMessage(thisDocument.fullName)
                                                    If eml.To.Count > 0 Then
                                                        thisDocument.displayText = "to: " & eml.To(0).Email & " - " & eml.Subject
                                                    Else
                                                        thisDocument.displayText = "to:  - " & eml.Subject
                                                    End If
                                                    ' A new service client is opened for each email row
                                                    ' to fetch its record by id; Notes is set from
                                                    ' DocumentNameAfterRenaming only when a record comes
                                                    ' back.
                                                    Using proxy = New TelteNexClient
                                                        Dim document As tblDocument = proxy.GetDocumentByDocID(CLng(thisDocument.id), _clientId)
                                                        If document IsNot Nothing Then
                                                            thisDocument.Notes = document.DocumentNameAfterRenaming
                                                        End If
                                                    End Using

                                                    _emails.Add(thisDocument)
                                                Else
                                                    Dim msgConvert As New MsgConvert("YOUR-MAILBEE-LICENSE-KEY")
                                                    Dim oMailMessage As MailMessage = msgConvert.MsgToMailMessage(thisDocument.fullName)
                                                    If oMailMessage.To.Count > 0 Then
                                                        thisDocument.displayText = "to: " & oMailMessage.To(0).Email & " - " & oMailMessage.Subject
                                                    Else
                                                        thisDocument.displayText = "to:  - " & oMailMessage.Subject
                                                    End If
                                                    Using proxy = New TelteNexClient
                                                        Dim document As tblDocument = proxy.GetDocumentByDocID(CLng(thisDocument.id), _clientId)
                                                        If document IsNot Nothing Then
                                                            thisDocument.Notes = document.DocumentNameAfterRenaming
                                                        End If
                                                    End Using

                                                    _emails.Add(thisDocument)
                                                End If
                                            End If

                                    End Select
                                End If
                            Catch ex As Exception

                            End Try
                        End While
                    End Using
                End If
            End If
            ' Setting DataSource to Nothing first forces a rebind to the same _emails instance, as
            ' in LoadDocuments.
            uxEmailsGrid.DataSource = Nothing
            uxEmailsGrid.DataSource = _emails
            If _emails.Count > 0 Then
                uxEmailsGrid.ChildRows(0).IsCurrent = True
            End If
            ResizeGridColumns(uxEmailsGrid)
            uxEmailsGrid.CurrentRow = Nothing
            uxEmailsGrid.TableElement.Update(Telerik.WinControls.UI.GridUINotifyAction.StateChanged, New Telerik.WinControls.UI.GridViewRowInfo() {})
            ' The label counts only the messages that were loaded, not the rows in Docs.dat.
            Me.uxEmailCount.Text = _emails.Count.ToString & " Documents"

        Catch ex As Exception
            MessageBox.Show(Me, ex.Message, "LoadEmails")
        End Try
    End Sub

    ''' <summary>
    ''' Auto-sizing is switched off so that Fill mode does not override the widths set in the loop,
    ''' and it is turned back to Fill once every column has been measured.
    ''' </summary>
    Private Shared Sub ResizeGridColumns(grid As RadGridView)
        grid.AutoSizeColumnsMode = GridViewAutoSizeColumnsMode.None
        For Each column As GridViewDataColumn In grid.Columns
            ' Columns are told apart by their Telerik type name; command, check-box and image
            ' columns keep their current width by setting MinWidth and MaxWidth equal to it, and
            ' every other column is best-fitted to its content.
            Select Case CType(column, RadObject).RadObjectType.Name
                Case "GridViewCommandColumn", "GridViewCheckBoxColumn", "GridViewImageColumn"
                    column.MinWidth = column.Width
                    column.MaxWidth = column.Width
                Case Else
                    column.BestFit()
            End Select
        Next column
        grid.AutoSizeColumnsMode = GridViewAutoSizeColumnsMode.Fill
    End Sub

    ''' <summary>
    ''' Turning the toggle on reloads emails every time before showing the second panel; turning it
    ''' off only collapses the panel and leaves _emails and the grid as they were.
    ''' </summary>
    Private Sub uxShowEmails_ToggleStateChanged(sender As Object, args As StateChangedEventArgs)

        If args.ToggleState = Enumerations.ToggleState.On Then
            LoadEmails()
            uxDocumentsSplitContainer.SplitPanels(1).Collapsed = False
        Else
            uxDocumentsSplitContainer.SplitPanels(1).Collapsed = True
        End If

    End Sub

End Class
