' Handles cell formatting and command-cell clicks for several Telerik grids on the file-number
' control, and opens the documents and emails selected in them. The formatting handlers add
' file-type icons cached by extension in MainForm1's shared ImageList, choose how date columns are
' displayed, and hide the chrome of image-only command buttons. The Edit and Finish clicks on the
' required-items and tracking grids stop a MainForm1 timer, change the bound record, recompute
' ISCRITICAL and restart the timer. Finish also saves the record through a DAL and removes it from
' MainForm1's shared list. When documents live in the cloud, the open paths first delete any local
' copy and download a fresh one before starting a viewer or the shell.
Imports welteTix
Imports welteTix.Classes
Imports welteTix.Models.Credentials
Imports Telerik.WinControls
Imports Telerik.WinControls.UI
Imports welteTix.ccLink
Imports System.IO
Imports TRACKACT = welteTix.TRACKACT
Imports CRITITEM = welteTix.CRITITEM
Imports File = System.IO.File


Partial Public Class FileNumberInfo
    Inherits UserControl

#Region "Variables"

#End Region

#Region "Private Methods"


    ''' <summary>
    ''' Grid cell elements are reused across rows and columns, so any cell that does not get an icon
    ''' must have its local image values reset; otherwise an icon from a previous row could
    ''' reappear. Any exception is shown in a message box instead of being passed up.
    ''' </summary>
    Private Sub uxEmailsGrid_CellFormatting(ByVal sender As Object, ByVal e As Telerik.WinControls.UI.CellFormattingEventArgs) Handles uxEmailsGrid.CellFormatting
        Try
            ' ToLower makes the match case-insensitive, so a column named "Name" also gets an
            ' icon.
            If e.Column.Name.ToLower() = "name" Then
                Dim doc = DirectCast(e.Row.DataBoundItem, Documents)

                If Not (doc Is Nothing) Then
                    ' GetExtension keeps the leading dot, so "report.pdf" gives ".pdf". A name
                    ' with no extension gives an empty string, which the next check turns into
                    ' ".", so the cache key is never empty.
                    Dim extension As String = Path.GetExtension(doc.name)
                    If extension.IndexOf(".") = -1 Then
                        extension = "." + extension
                    End If
                    ' Icons are cached under their extension in MainForm1's ImageList, so
                    ' IconClass is called once per extension and the bitmap is reused by later
                    ' rows.
                    If Not MainForm1.ImageList1.Images.ContainsKey(extension) Then
                        MainForm1.ImageList1.Images.Add(extension, IconClass.GetSmallIconFromExtension(extension).ToBitmap())
                    End If
                    CType(e.CellElement, LightVisualElement).Image = MainForm1.ImageList1.Images(extension)
                    CType(e.CellElement, LightVisualElement).ImageAlignment = ContentAlignment.MiddleLeft
                    CType(e.CellElement, LightVisualElement).TextImageRelation = TextImageRelation.ImageBeforeText
                Else
                    ' ResetValue with the Local flag removes only the values set by this handler,
                    ' so theme or default values apply again.
                    CType(e.CellElement, LightVisualElement).ResetValue(LightVisualElement.ImageProperty, ValueResetFlags.Local)
                    CType(e.CellElement, LightVisualElement).ResetValue(LightVisualElement.ImageAlignmentProperty, ValueResetFlags.Local)
                    CType(e.CellElement, LightVisualElement).ResetValue(LightVisualElement.TextImageRelationProperty, ValueResetFlags.Local)
                End If
            Else
                CType(e.CellElement, LightVisualElement).ResetValue(LightVisualElement.ImageProperty, ValueResetFlags.Local)
                CType(e.CellElement, LightVisualElement).ResetValue(LightVisualElement.ImageAlignmentProperty, ValueResetFlags.Local)
                CType(e.CellElement, LightVisualElement).ResetValue(LightVisualElement.TextImageRelationProperty, ValueResetFlags.Local)
            End If
            ' This is an exact type comparison, so a cell whose type derives from
            ' GridCommandCellElement is not matched.
            If e.CellElement.GetType() = GetType(GridCommandCellElement) Then
                Dim _cmdCellEdit As Telerik.WinControls.UI.GridCommandCellElement = DirectCast(e.CellElement, GridCommandCellElement)
                If Not _cmdCellEdit Is Nothing Then
                    ' Fill and border are collapsed only when the first child button has an image,
                    ' so image buttons show as bare icons and text buttons keep their normal look.
                    If Not DirectCast(e.CellElement.Children(0), RadButtonElement).Image Is Nothing Then
                        _cmdCellEdit.CommandButton.ButtonFillElement.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
                        _cmdCellEdit.CommandButton.BorderElement.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
                    End If
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Formats the date columns of the title search grid and flattens image command buttons, in the
    ''' same way as the lien and survey handlers below.
    ''' </summary>
    Private Sub uxTitleSearchDocumentsGridView_CellFormatting(ByVal sender As Object, ByVal e As Telerik.WinControls.UI.CellFormattingEventArgs) Handles uxTitleSearchDocumentsGridView.CellFormatting
        'if date is 12:00 AM then don't display the time
        If e.Column.Name = "NeedByDate" Then
            ' Cells with no value or empty text keep their text. A midnight time (00:00:00) shows
            ' the date only; 14:30 shows as "02:30 PM" after the date.
            If e.CellElement.Value Is Nothing = False AndAlso Not e.CellElement.Text = String.Empty Then
                Dim dt = CDate(e.CellElement.Value)
                If dt.TimeOfDay = TimeSpan.Zero Then
                    e.CellElement.Text = dt.ToString("MM/dd/yyyy")
                Else
                    e.CellElement.Text = dt.ToString("MM/dd/yyyy hh:mm tt")
                End If
            End If
        ElseIf e.Column.Name = "CreateDatetime" Then
            ' Unlike NeedByDate, this column is converted without the empty check and always shows
            ' the time, even at midnight.
            Dim dt = CDate(e.CellElement.Value)
            e.CellElement.Text = dt.ToString("MM/dd/yyyy hh:mm tt")
        End If

        If e.CellElement.GetType() = GetType(GridCommandCellElement) Then
            Dim _cmdCellEdit As Telerik.WinControls.UI.GridCommandCellElement = DirectCast(e.CellElement, GridCommandCellElement)
            If Not _cmdCellEdit Is Nothing Then
                If Not DirectCast(e.CellElement.Children(0), RadButtonElement).Image Is Nothing Then
                    _cmdCellEdit.CommandButton.ButtonFillElement.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
                    _cmdCellEdit.CommandButton.BorderElement.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Besides the shared date formatting, this handler enables the View button only for rows that
    ''' have a document name.
    ''' </summary>
    Private Sub uxLienSearchDocumentsGridView_CellFormatting(ByVal sender As Object, e As CellFormattingEventArgs) Handles uxLienSearchDocumentsGridView.CellFormatting
        'if date is 12:00 AM then don't display the time
        If e.Column.Name = "NeedByDate" Then
            If e.CellElement.Value Is Nothing = False AndAlso Not e.CellElement.Text = String.Empty Then
                Dim dt = CDate(e.CellElement.Value)
                If dt.TimeOfDay = TimeSpan.Zero Then
                    e.CellElement.Text = dt.ToString("MM/dd/yyyy")
                Else
                    e.CellElement.Text = dt.ToString("MM/dd/yyyy hh:mm tt")
                End If
            End If
        ElseIf e.Column.Name = "CreateDatetime" Then
            Dim dt = CDate(e.CellElement.Value)
            e.CellElement.Text = dt.ToString("MM/dd/yyyy hh:mm tt")
        ElseIf e.Column.Name = "View" Then
            ' TryCast returns Nothing for rows not bound to tblLienSearch, and those rows get a
            ' disabled View cell. In VB a Nothing string equals String.Empty, so a missing
            ' Documentname also disables the cell.
            Dim docs = TryCast(e.Row.DataBoundItem, tblLienSearch)
            If Not (docs Is Nothing) Then
                If docs.Documentname <> String.Empty Then
                    e.CellElement.Enabled = True
                Else
                    e.CellElement.Enabled = False
                End If
            Else
                e.CellElement.Enabled = False
            End If

        End If

        If e.CellElement.GetType() = GetType(GridCommandCellElement) Then
            Dim _cmdCellEdit As Telerik.WinControls.UI.GridCommandCellElement = DirectCast(e.CellElement, GridCommandCellElement)
            If Not _cmdCellEdit Is Nothing Then
                If Not DirectCast(e.CellElement.Children(0), RadButtonElement).Image Is Nothing Then
                    _cmdCellEdit.CommandButton.ButtonFillElement.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
                    _cmdCellEdit.CommandButton.BorderElement.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same date and command-button formatting as the title search grid, applied to the survey
    ''' grid.
    ''' </summary>
    Private Sub uxSurveyDocumentsGridView_CellFormatting(sender As Object, e As CellFormattingEventArgs) Handles uxSurveyDocumentsGridView.CellFormatting
        'if date is 12:00 AM then don't display the time
        If e.Column.Name = "NeedByDate" Then
            If e.CellElement.Value Is Nothing = False AndAlso Not e.CellElement.Text = String.Empty Then
                Dim dt = CDate(e.CellElement.Value)
                If dt.TimeOfDay = TimeSpan.Zero Then
                    e.CellElement.Text = dt.ToString("MM/dd/yyyy")
                Else
                    e.CellElement.Text = dt.ToString("MM/dd/yyyy hh:mm tt")
                End If
            End If
        ElseIf e.Column.Name = "CreateDatetime" Then
            Dim dt = CDate(e.CellElement.Value)
            e.CellElement.Text = dt.ToString("MM/dd/yyyy hh:mm tt")
        End If

        If e.CellElement.GetType() = GetType(GridCommandCellElement) Then
            Dim _cmdCellEdit As Telerik.WinControls.UI.GridCommandCellElement = DirectCast(e.CellElement, GridCommandCellElement)
            If Not _cmdCellEdit Is Nothing Then
                If Not DirectCast(e.CellElement.Children(0), RadButtonElement).Image Is Nothing Then
                    _cmdCellEdit.CommandButton.ButtonFillElement.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
                    _cmdCellEdit.CommandButton.BorderElement.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens a lien search document in four steps: resolve its DocumentID if needed, build the
    ''' local folder, download the file when documents are in the cloud, then hand the path to the
    ''' shell.
    ''' </summary>
    Private Sub uxLienSearchDocumentsGridView_CommandCellClick(sender As Object, e As GridViewCellEventArgs) Handles uxLienSearchDocumentsGridView.CommandCellClick
        Dim rec = TryCast(e.Row.DataBoundItem, tblLienSearch)
        Dim doc As ccLink.tblDocument = Nothing

        If Not (rec Is Nothing) Then
            If rec.Documentname <> String.Empty Then
                'lets get the document Id if we don't have one
                If rec.DocumentID = "0" OrElse rec.DocumentID = String.Empty Then
                    If _clientId <> 0 AndAlso _ccMasterId <> 0 Then

                        Using client = New welteTix.ccLink.TelteNexClient
                            doc = client.GetDocumentByDocName(rec.Documentname, _clientId, _ccMasterId)
                            rec.DocumentID = CStr(doc.DocumentID)
                        End Using
                    End If
                End If
                ' The check is repeated because the lookup may have been skipped. If the id is
                ' still unresolved, the click does nothing.
                If rec.DocumentID <> "0" AndAlso Not rec.DocumentID = String.Empty Then
                    Try

                        Dim creds As LinkCredentials = welteTix.Classes.Credentials.GetLinkCredentials(_dataPaths.DatabasesPath)

                        If creds Is Nothing Then
                            MessageBox.Show("Could not load Credentials.")
                            Return
                        End If

                        ' The path is built by plain string concatenation, so
                        ' ArchivedDocumentsPath must already end with a separator. Cloud mode
                        ' switches to a Downloads subfolder under the same file folder.
                        Dim path As String = _dataPaths.ArchivedDocumentsPath & _fileNoValid & "\"

                        If _docsInCloud Then
                            path = _dataPaths.ArchivedDocumentsPath & _fileNoValid & "\Downloads\"
                        End If

                        If Not Directory.Exists(path) Then
                            Directory.CreateDirectory(path)
                        End If

                        ' For example, "deed.pdf" in cloud mode resolves to the archive path, then
                        ' _fileNoValid, then \Downloads\deed.pdf.
                        Dim filePath As String = path & rec.Documentname

                        'See if we need to download this file
                        If _fileNo.Trim <> String.Empty AndAlso _clientId <> 0 AndAlso _ccMasterId <> 0 AndAlso _docsInCloud Then
                            'Download form
                            Using progressForm = New UploadDownloadProgressForm
                                ' The progress form gets the credentials, client and file numbers,
                                ' the numeric document id and the target folder. ShowDialog
                                ' blocks, so Process.Start runs only after the form closes.
                                progressForm.creds = creds
                                progressForm.clientNo = _clientNo
                                progressForm.fileNo = _fileNo
                                progressForm.docId = CLng(rec.DocumentID)
                                progressForm.archivePath = path
                                progressForm.ccMasterId = _ccMasterId
                                progressForm.clientId = _clientId

                                progressForm.ShowDialog()
                            End Using
                        End If
                        ' Process.Start opens the file with its associated application. A failure,
                        ' such as a file that was never downloaded, ends in the catch block and
                        ' shows a message.
                        System.Diagnostics.Process.Start(filePath)

                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try


                End If
            End If

        End If
    End Sub

    ''' <summary>
    ''' The critical-items refresh timer is stopped while a record is edited or finished, and
    ''' restarted before each Return.
    ''' </summary>
    Private Sub uxFileRequiredItemsGridView_CommandCellClick(ByVal sender As Object, ByVal e As Telerik.WinControls.UI.GridViewCellEventArgs) Handles uxFileRequiredItemsGridView.CommandCellClick
        If e.Column.Name = "Edit" Then
            'First stop the timers
            MainForm1.uxCriticalItemsAllTimer.Stop()

            Using fEdit As New RequiredItemsEditForm()
                fEdit.CritItem = TryCast(e.Row.DataBoundItem, CRITITEM)
                fEdit.ShowDialog()

                e.Row.InvalidateRow()

                uxFileRequiredItemsGridView.TableElement.Update(GridUINotifyAction.DataChanged)

                ' ISCRITICAL is recomputed after the edit. A received date clears it; otherwise a
                ' CRITDATE in the past or within the next day sets it. TimeSpan.Days truncates
                ' toward zero, so a due time 18 hours ahead gives Days = 0 and counts as critical.
                ' With neither date set, the flag is left as it was.
                Dim calendarRec = TryCast(e.Row.DataBoundItem, CRITITEM)
                If calendarRec.RECVDDATE.HasValue Then
                    calendarRec.ISCRITICAL = False
                    e.Row.InvalidateRow()
                    uxFileRequiredItemsGridView.TableElement.Update(GridUINotifyAction.DataChanged)
                ElseIf calendarRec.CRITDATE.HasValue Then
                    Dim span = Now.Subtract(calendarRec.CRITDATE.Value)
                    If span.Days >= 0 Then
                        calendarRec.ISCRITICAL = True
                    Else
                        calendarRec.ISCRITICAL = False
                    End If
                    e.Row.InvalidateRow()
                    uxFileRequiredItemsGridView.TableElement.Update(GridUINotifyAction.DataChanged)
                End If
            End Using

            MainForm1.uxCriticalItemsAllTimer.Start()
            Return
        End If


        If e.Column.Name = "Finish" Then
            'First stop the timers
            MainForm1.uxCriticalItemsAllTimer.Stop()

            ' Finish stamps the received date as now and also stores it as MM/dd/yyyy text for
            ' display.
            Dim rec = TryCast(e.Row.DataBoundItem, CRITITEM)
            rec.RECVDDATE = Now
            rec.RECVDDATESTRING = rec.RECVDDATE.Value.ToString("MM/dd/yyyy")
            rec.ISCRITICAL = False

            ' The finished record is saved through CritItemsDAL under its FILENO before the shared
            ' list is touched.
            Dim dal = New CritItemsDAL(_dataPaths.DatabasesPath, MainForm1.dbEngine)
            dal.UpdateRecord(rec, rec.FILENO)

            e.Row.InvalidateRow()
            uxFileRequiredItemsGridView.TableElement.Update(GridUINotifyAction.DataChanged)

            'get our record in mainform's item list so we can remove it from the list 
            Dim recToRemove = (From c In MainForm1.criticalItemsAll
                               Where c.ID = rec.ID
                               Select c).SingleOrDefault()

            ' The match in MainForm1.criticalItemsAll is by ID. SingleOrDefault returns Nothing
            ' when there is no match, which skips the removal, and throws if two entries share the
            ' ID.
            If Not recToRemove Is Nothing Then
                MainForm1.criticalItemsAll.Remove(recToRemove)
                ' The main form's critical-items grid is refreshed so the removed row disappears
                ' there.
                MainForm1.uxCriticalItemsGridView.TableElement.Update(GridUINotifyAction.DataChanged)
            End If

            'enable timers
            MainForm1.uxCriticalItemsAllTimer.Start()

            Return

        End If
    End Sub

    ''' <summary>
    ''' Mirrors the required-items handler for tracking activities, using TACTEDDATE as the
    ''' completed date and TACTNDDATE as the due date, and pausing the tracking timer.
    ''' </summary>
    Private Sub uxFileTrackingGridView_CommandCellClick(ByVal sender As Object, ByVal e As Telerik.WinControls.UI.GridViewCellEventArgs) Handles uxFileTrackingGridView.CommandCellClick
        If e.Column.Name = "Edit" Then
            'First stop the timers
            MainForm1.uxTrackingAllTimer.Stop()

            Using fEdit As New TrackingEditForm()
                fEdit.Activity = TryCast(e.Row.DataBoundItem, TRACKACT)
                fEdit.ShowDialog()

                e.Row.InvalidateRow()

                uxFileTrackingGridView.TableElement.Update(GridUINotifyAction.DataChanged)

                Dim calendarRec = TryCast(e.Row.DataBoundItem, TRACKACT)
                If calendarRec.TACTEDDATE.HasValue Then
                    calendarRec.ISCRITICAL = False
                    e.Row.InvalidateRow()
                    uxFileTrackingGridView.TableElement.Update(GridUINotifyAction.DataChanged)
                ElseIf calendarRec.TACTNDDATE.HasValue Then
                    ' The same truncation applies as above: a due time less than 24 hours ahead
                    ' still gives Days = 0 and is flagged critical.
                    Dim span = Now.Subtract(calendarRec.TACTNDDATE.Value)
                    If span.Days >= 0 Then
                        calendarRec.ISCRITICAL = True
                    Else
                        calendarRec.ISCRITICAL = False
                    End If
                    e.Row.InvalidateRow()
                    uxFileTrackingGridView.TableElement.Update(GridUINotifyAction.DataChanged)
                End If
            End Using

            MainForm1.uxTrackingAllTimer.Start()
            Return
        End If

        If e.Column.Name = "Finish" Then
            'First stop the timers
            MainForm1.uxTrackingAllTimer.Stop()

            Dim rec = TryCast(e.Row.DataBoundItem, TRACKACT)
            rec.TACTEDDATE = Now
            ' The completion time is stored as an HHmmss integer, so 14:05:09 becomes 140509 and
            ' 09:00:00 becomes 90000, losing the leading zero.
            rec.TACTEDTIME = CInt(rec.TACTEDDATE.Value.ToString("HHmmss"))
            rec.ISCRITICAL = False

            Dim dal = New TrackActDAL(_dataPaths.DatabasesPath, MainForm1.dbEngine)
            ' The record is saved under its TACTFILENO before it is removed from the shared list.
            dal.UpdateRecord(rec, rec.TACTFILENO)

            e.Row.InvalidateRow()
            uxFileTrackingGridView.TableElement.Update(GridUINotifyAction.DataChanged)

            'get our record in mainform's item list so we can remove it from the list 
            Dim recToRemove = (From c In MainForm1.trackingAll
                               Where c.TACTFILENO = rec.TACTFILENO AndAlso c.TACTCODE = rec.TACTCODE
                               Select c).SingleOrDefault()

            ' Entries in trackingAll are matched by file number plus activity code rather than an
            ' ID. SingleOrDefault throws if more than one entry shares that pair.
            If Not recToRemove Is Nothing Then
                MainForm1.trackingAll.Remove(recToRemove)
                MainForm1.uxTrackingGridView.TableElement.Update(GridUINotifyAction.DataChanged)
            End If

            'enable timers
            MainForm1.uxTrackingAllTimer.Start()

            Return
        End If
    End Sub

    ''' <summary>
    ''' A double-click opens every selected row, not just the cell that was clicked.
    ''' </summary>
    Private Sub uxEmailsGrid_CellDoubleClick(sender As Object, e As GridViewCellEventArgs) Handles uxEmailsGrid.CellDoubleClick
        OpenSelectedEmails()
    End Sub


    ''' <summary>
    ''' For each selected email row, a cloud document with a real id has its local copy deleted and
    ''' downloaded again, then opens in a modeless viewer owned by this control. DirectCast throws
    ''' if a row is bound to something other than Documents.
    ''' </summary>
    Private Sub OpenSelectedEmails()
        For Each row As Telerik.WinControls.UI.GridViewRowInfo In uxEmailsGrid.SelectedRows

            Dim doc As Documents = DirectCast(row.DataBoundItem, Documents)

            If doc IsNot Nothing Then
                If _docsInCloud AndAlso doc.id <> "0" AndAlso doc.id <> String.Empty Then
                    ' The local copy is deleted first so the download always replaces it with a
                    ' fresh one.
                    If File.Exists(doc.fullName) Then
                        File.Delete(doc.fullName)
                    End If
                    If Not File.Exists(doc.fullName) Then
                        ' The existence check and the create call build the same Downloads path,
                        ' so the download is attempted only once the folder is in place.
                        If Not Directory.Exists(_dataPaths.ArchivedDocumentsPath & _fileNoValid & "\" & "Downloads") Then
                            Directory.CreateDirectory(_dataPaths.ArchivedDocumentsPath & _fileNoValid & "\Downloads")
                        End If

                        If Directory.Exists(_dataPaths.ArchivedDocumentsPath & _fileNoValid & "\" & "Downloads") Then
                            DownloadDocumentFromCloud(doc)
                        End If
                    End If
                End If
                ' The viewer opens only if a file exists at doc.fullName at this point, so a row
                ' whose download produced nothing there is skipped silently.
                If File.Exists(doc.fullName) Then

                    ' ToUpper makes ".eml" and ".Msg" match. Only these two extensions get
                    ' EmailViewer; any other file goes to DocumentViewer.
                    Dim extension = Path.GetExtension(doc.name).ToUpper()
                    If extension = ".EML" OrElse extension = ".MSG" Then
                        Dim viewer = New EmailViewer(_fileNo, _docsInCloud, _clientNo, _dataPaths, doc.fullName)
                        viewer.Show(Me)
                    Else
                        Dim viewer = New DocumentViewer(_fileNo, _docsInCloud, _clientNo, _dataPaths.DatabasesPath, doc, MainForm1.branchCurrent.name, Nothing)
                        viewer.Show(Me)
                    End If

                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Same refresh-and-open flow as for emails, but for the documents grid and always with
    ''' DocumentViewer. TryCast means rows not bound to Documents are skipped instead of throwing.
    ''' </summary>
    Private Sub OpenSelectedDocuments()
        For Each row As Telerik.WinControls.UI.GridViewRowInfo In uxDocsGrid.SelectedRows

            Dim doc As Documents = TryCast(row.DataBoundItem, Documents)

            If doc IsNot Nothing Then
                If _docsInCloud AndAlso doc.id <> "0" AndAlso doc.id <> String.Empty Then
                    If File.Exists(doc.fullName) Then
                        File.Delete(doc.fullName)
                    End If
                    If Not File.Exists(doc.fullName) Then
                        If Not Directory.Exists(_dataPaths.ArchivedDocumentsPath & _fileNoValid & "\" & "Downloads") Then
                            Directory.CreateDirectory(_dataPaths.ArchivedDocumentsPath & _fileNoValid & "\Downloads")
                        End If

                        If Directory.Exists(_dataPaths.ArchivedDocumentsPath & _fileNoValid & "\" & "Downloads") Then
                            DownloadDocumentFromCloud(doc)
                        End If
                    End If
                End If
                If File.Exists(doc.fullName) Then
                    Dim viewer = New DocumentViewer(_fileNo, _docsInCloud, _clientNo, _dataPaths.DatabasesPath, doc, MainForm1.branchCurrent.name, Nothing)
                    viewer.Show(Me)
                End If
            End If
        Next
    End Sub

#End Region

End Class
