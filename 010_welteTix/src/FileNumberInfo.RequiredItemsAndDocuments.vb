' Handles the Edit and Finish buttons in the required-items and tracking grids, and fills the
' documents grid for the current file number. Both grid handlers work on the row's bound object
' itself. Edit opens a dialog and then recomputes the item's critical flag from its dates. Finish
' stamps the current time, clears the flag and saves the record through a DAL. LoadDocuments fills
' the shared _docs list from the local archive folder or from the document service, keeps only
' known extensions, sorts by name and binds the result to uxDocsGrid.
Imports System.IO
Imports File = System.IO.File
Imports System.IO.MemoryMappedFiles
Imports System.ServiceModel
Imports Microsoft.Azure
Imports Microsoft.Win32
Imports Telerik.WinControls.UI
Imports Newtonsoft.Json
Imports System.ComponentModel
Imports Spire.Pdf.TableLayout
Imports welteTix.ccLink

Partial Public Class FileNumberInfo
    Inherits Telerik.WinControls.UI.RadForm


    ''' <summary>
    ''' The dialog receives the same CRITITEM object that backs the row, so the row is redrawn right
    ''' after the dialog closes and again after ISCRITICAL is recomputed.
    ''' </summary>
    Private Sub uxFileRequiredItemsGridView_CommandCellClick(ByVal sender As Object, ByVal e As Telerik.WinControls.UI.GridViewCellEventArgs) Handles uxFileRequiredItemsGridView.CommandCellClick

        Dim requiredItem As CRITITEM = e.Row.DataBoundItem
        Dim colName As String = e.Column.Name

        Select Case colName
            Case "Edit"
                Using dlg As New FileNumberRequiredItemsEditForm(_dbEngine, _fileNo, _dataPath, requiredItem)
                    dlg.ShowDialog()
                    e.Row.InvalidateRow()
                    uxFileRequiredItemsGridView.TableElement.Update(GridUINotifyAction.SelectionChanged)

                    ' A received date always clears the critical flag, whatever the critical date
                    ' is.
                    If requiredItem.RECVDDATE.HasValue Then
                        requiredItem.ISCRITICAL = False
                        e.Row.InvalidateRow()
                        uxFileRequiredItemsGridView.TableElement.Update(GridUINotifyAction.SelectionChanged)
                    Else
                        ' When CRITDATE is Nothing the flag keeps whatever value it already had
                        ' and no extra redraw happens.
                        If requiredItem.CRITDATE IsNot Nothing Then
                            ' TimeSpan.Days truncates toward zero, so a date less than a full day
                            ' ahead still counts as critical. For example, with now at 20:00 and
                            ' CRITDATE at 10:00 tomorrow, elapsed is -14h and Days is 0, so the
                            ' item is marked critical.
                            Dim elapsed As TimeSpan = Now.Subtract(CType(requiredItem.CRITDATE, Date))
                            If elapsed.Days >= 0 Then
                                requiredItem.ISCRITICAL = True
                            Else
                                requiredItem.ISCRITICAL = False
                            End If
                            e.Row.InvalidateRow()
                            uxFileRequiredItemsGridView.TableElement.Update(GridUINotifyAction.SelectionChanged)
                        End If
                    End If
                End Using
            Case "Finish"
                ' The received date and its MM/dd/yyyy display string are set together so the grid
                ' column and the stored value agree.
                requiredItem.RECVDDATE = Now
                requiredItem.RECVDDATESTRING = CDate(requiredItem.RECVDDATE).ToString("MM/dd/yyyy")
                requiredItem.ISCRITICAL = False
                Dim critItemsDal As New CritItemsDAL(_dataPath, _dbEngine)
                ' The record is written through a fresh CritItemsDAL, keyed by the item's own
                ' FILENO.
                Call New CritItemsDAL(_dataPath, _dbEngine).UpdateRecord(requiredItem, requiredItem.FILENO)
                e.Row.InvalidateRow()
                uxFileRequiredItemsGridView.TableElement.Update(GridUINotifyAction.SelectionChanged)
        End Select

    End Sub

    Private Sub uxFileTrackingGridView_CommandCellClick(ByVal sender As Object, ByVal e As Telerik.WinControls.UI.GridViewCellEventArgs) Handles uxFileTrackingGridView.CommandCellClick
        Dim activity As TRACKACT = e.Row.DataBoundItem
        Dim colName As String = e.Column.Name
        Select Case colName
            Case "Edit"
                ' This mirrors the required-items Edit path, but the flag depends on TACTEDDATE
                ' (completed) and TACTNDDATE (due).
                Using dlg As New FileNumberTrackingEditForm(_dbEngine, _fileNo, _dataPath, activity)
                    dlg.ShowDialog()
                    e.Row.InvalidateRow()
                    uxFileTrackingGridView.TableElement.Update(GridUINotifyAction.SelectionChanged)

                    If activity.TACTEDDATE.HasValue Then
                        activity.ISCRITICAL = False
                        e.Row.InvalidateRow()
                        uxFileTrackingGridView.TableElement.Update(GridUINotifyAction.SelectionChanged)
                    Else
                        If activity.TACTNDDATE IsNot Nothing Then
                            Dim elapsed As TimeSpan = Now.Subtract(CType(activity.TACTNDDATE, Date))
                            ' Truncation works the same way here: an activity due within the next
                            ' 24 hours gives Days = 0 and becomes critical.
                            If elapsed.Days >= 0 Then
                                activity.ISCRITICAL = True
                            Else
                                activity.ISCRITICAL = False
                            End If
                            e.Row.InvalidateRow()
                            uxFileTrackingGridView.TableElement.Update(GridUINotifyAction.SelectionChanged)
                        End If
                    End If
                End Using
            Case "Finish"
                activity.TACTEDDATE = Now
                ' The time is kept as an HHmmss integer. For example, 14:05:09 becomes 140509 and
                ' 09:05:09 becomes 90509, because the integer conversion drops the leading zero.
                activity.TACTEDTIME = CType(CType(activity.TACTEDDATE, Date).ToString("HHmmss"), Integer)
                ' The display text uses a 12-hour clock with AM/PM, unlike the 24-hour integer
                ' above.
                activity.TACTEDDATEDisplay = CType(activity.TACTEDDATE, Date).ToString("MM/dd/yyyy @ hh:mm tt")
                activity.ISCRITICAL = False
                Dim trackActDal As New TrackActDAL(_dataPath, _dbEngine)
                trackActDal.UpdateRecord(activity, activity.TACTFILENO)
                e.Row.InvalidateRow()
                uxFileTrackingGridView.TableElement.Update(GridUINotifyAction.SelectionChanged)
        End Select

    End Sub

    Private Sub LoadDocuments()
        ' The list is cleared before either branch runs. If an exception occurs partway, whatever
        ' was added is still bound to the grid below.
        _docs.Clear()
        Try

            If Not _docsInCloud Then

                ' _dataPath is joined with no separator, so it must already end with a backslash.
                Dim archivePath As String = String.Concat(_dataPath, "ARCHIVE DOCUMENTS\", _fileNoValid)
                If Directory.Exists(archivePath) Then
                    Dim d As New DirectoryInfo(archivePath)
                    ' Only the top level of the archive folder is read; subfolders such as
                    ' Downloads are not scanned.
                    Dim files() As FileInfo = d.GetFiles("*.*")
                    If files.Count <> 0 Then
                        For Each itm As FileInfo In files
                            ' The extension is upper-cased so the match ignores case. Files whose
                            ' extension is not in the list, or that have none, are skipped.
                            Dim ext As String = Path.GetExtension(itm.FullName).ToUpper
                            Select Case ext
                                Case ".BMP", ".DCX",
                                     ".DOC", ".DOCX",
                                     ".DXF", ".EPS",
                                     ".FPX", ".FMF",
                                     ".GIF", ".IMG",
                                     ".JPG", ".JPEG",
                                     ".JP2", ".PCD",
                                     ".PCX", ".PDF",
                                     ".PNG", ".RTF",
                                     ".TGA", ".TIF",
                                     ".TIFF", ".TXT",
                                     ".WMF", ".WPG",
                                     ".XML"
                                    ' Local files get id 0 and use the archive folder path as
                                    ' fullName.
                                    Dim doc As New Documents With
                                    {.name = itm.Name,
                                     .displayText = itm.Name,
                                     .fullName = archivePath & "\" & .name,
                                     .createDate = itm.CreationTime,
                                     .modifiedDate = itm.LastWriteTime,
                                     .id = 0,
                                     .fileSize = itm.Length}
                                    _docs.Add(doc)
                            End Select
                        Next
                    End If
                End If
            Else
                Dim cloudData As New ccData
                ' This call runs before the Docs.dat check and the service query.
                cloudData.GetUploadDocumentsList(_clientNo, _fileNo, _dataPath)

                ' If Docs.dat is missing from the file's archive folder, UploadArchivedDocuments
                ' runs before the document list is fetched.
                If Not File.Exists(String.Concat(_dataPath, "ARCHIVE DOCUMENTS\", _fileNoValid, "\Docs.dat")) Then
                    Me.UploadArchivedDocuments()
                End If

                Dim docs As New List(Of tblDocument)
                ' The Using block disposes the service client as soon as the list has been copied.
                Using rSvc As New TelteNexClient
                    docs = rSvc.GetDocumentsByCCMasterID(_ccMasterId, _clientId, String.Empty).ToList
                End Using

                For Each itm In docs
                    Dim doc As New Documents With
                    {.name = itm.DocumentName,
                     .displayText = itm.DocumentName,
                     .id = itm.DocumentID,
                     .createDate = itm.CreatedDateTime,
                     .fileSize = itm.FileSize
                    }
                    ' If the service gives no modified time, the created time is used so
                    ' modifiedDate is always set.
                    If itm.ModifiedDateTime Is Nothing Then
                        doc.modifiedDate = itm.CreatedDateTime
                    Else
                        doc.modifiedDate = itm.ModifiedDateTime
                    End If
                    ' For cloud documents, fullName is built as a local path under the file's
                    ' Downloads folder rather than taken from the service record.
                    doc.fullName = String.Concat(_dataPath, "ARCHIVE DOCUMENTS\", _fileNoValid, "\Downloads\", doc.name)
                    Dim ext As String = Path.GetExtension(itm.DocumentName).ToUpper
                    ' This extension list repeats the local-branch list and must be kept in step
                    ' with it.
                    Select Case ext
                        Case ".BMP", ".DCX",
                             ".DOC", ".DOCX",
                             ".DXF", ".EPS",
                             ".FPX", ".FMF",
                             ".GIF", ".IMG",
                             ".JPG", ".JPEG",
                             ".JP2", ".PCD",
                             ".PCX", ".PDF",
                             ".PNG", ".RTF",
                             ".TGA", ".TIF",
                             ".TIFF", ".TXT",
                             ".WMF", ".WPG",
                             ".XML"
                            _docs.Add(doc)
                    End Select
                Next
            End If
            ' _docs is replaced by a new, name-sorted BindingList, so any reference to the earlier
            ' list no longer matches what the grid shows.
            _docs = New BindingList(Of Documents)(_docs.OrderBy(Function(d) d.name).ToList)
        Catch ex As Exception
            MessageBox.Show(Me, ex.Message, "LoadDocuments")
        End Try
        ' The DataSource is cleared first so the grid drops its old binding before the new list is
        ' attached.
        uxDocsGrid.DataSource = Nothing
        uxDocsGrid.DataSource = _docs
        ' The first row is made current before the columns are resized, then CurrentRow is set to
        ' Nothing so the grid opens with no row selected.
        If _docs.Count > 0 Then
            uxDocsGrid.ChildRows(0).IsCurrent = True
        End If
        ResizeGridColumns(uxDocsGrid)
        uxDocsGrid.CurrentRow = Nothing
        uxDocsGrid.TableElement.Update(GridUINotifyAction.CurrentChanged)
        ' The count comes from the filtered list, so skipped files are not included in the total.
        uxDocumentCount.Text = _docs.Count.ToString & " Total Documents"
        Console.WriteLine(Now)
    End Sub

End Class
