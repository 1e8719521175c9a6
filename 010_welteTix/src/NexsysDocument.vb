' Runs a two-step dialog that attaches documents to an order. On load, a background worker fetches
' the documents already saved for the file. Its completion handler puts them ahead of any files
' the user picked in the file dialog and binds the result, sorted by name, to the selection grid.
' Next turns the checked rows into document objects, uploading rows that have no document ID and
' converting each file to PDF Base64, then shows the properties grid bound to that list. Upload
' requires a type on every document and posts the list, with order and client data, as JSON to the
' AddDocument endpoint. Load reads args, fileNo, clientId, ccMasterId and docsInCloud, so they
' must be set before the form is shown.
Imports System.Drawing.Imaging
Imports System.IO
Imports File = System.IO.File
Imports welteTix.ccLink
Imports welteTix.Models.Credentials
Imports welteTix.Models.Nexsys
Imports Newtonsoft
Imports Newtonsoft.Json
Imports Telerik.WinControls.Data
Imports Telerik.WinControls.UI


Public Class NexsysDocument
    Public args() As String
    Public fileNo As String
    Public errorDesc As String = "**SUCCESS**"
    Public partner As String = String.Empty

    Public creds As LinkCredentials = Nothing
    Public credsCollab As StoredCredentialResponse = Nothing
    ''' <summary>
    ''' Chooses between the cloud path and the local archive path when fetching saved documents, and
    ''' picks which branch of btnNext_Click handles a row.
    ''' </summary>
    Public docsInCloud As Boolean = False
    ''' <summary>
    ''' Rows of the selection grid: saved documents first, then files picked in the dialog; the list
    ''' is rebound to the grid whenever it is replaced.
    ''' </summary>
    Private _docs As New List(Of AttachDocuments)
    Private _widestOrderTypes As Integer = 0
    Public ccMasterId As Int64 = 0
    Public clientId As Int32 = 0
    Public dbEngine As DbRoutines = Nothing

    Public orderID As String = String.Empty
    Private bsinfoList As List(Of BSINFO)

    Private orderExists As Boolean = False

    ''' <summary>
    ''' Fetches saved documents off the UI thread so the form can open without waiting on the API or
    ''' the disk.
    ''' </summary>
    Private WithEvents _savedDocumentsThread As New System.ComponentModel.BackgroundWorker

    Private Sub NexsysDocument_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Text = "Add Document(s) - OrderID " & orderID

        ' Display and value member are both "Value", so a cell holds the text "Legal" or "Letter",
        ' the same text btnNext_Click puts in pageType; the keys "1" and "0" are not what is
        ' stored.
        DirectCast(rgDocuments.Columns(2), GridViewComboBoxColumn).DisplayMember = "Value"
        DirectCast(rgDocuments.Columns(2), GridViewComboBoxColumn).ValueMember = "Value"
        Dim pageSizes = New Dictionary(Of String, String) From {{"1", "Legal"}, {"0", "Letter"}}
        DirectCast(rgDocuments.Columns(2), GridViewComboBoxColumn).DataSource = pageSizes

        pnlDocumentSel.Visible = True
        pnlDocProperties.Visible = False

        ' Started after the panels are set; the list comes back in RunWorkerCompleted on the UI
        ' thread.
        _savedDocumentsThread.RunWorkerAsync()
    End Sub

    Private Function GetDocBytes(docName As String) As String
        Dim docBytes As String = ""
        If docsInCloud Then
            docBytes = Convert.ToBase64String(APIFunctions.GetDocumentBytes(docName, clientId, ccMasterId))
        Else
            docBytes = Convert.ToBase64String(File.ReadAllBytes(args(2) & "ARCHIVE DOCUMENTS\" & HelperFunctions.ValidFileName(args(1)) & "\" & docName))
        End If
        Return docBytes
    End Function

    ''' <summary>
    ''' Grid cells as this code uses them: Cells(0) is the selection flag, Cells(1) the display
    ''' name, Cells(2) the full file name passed to UploadDocument, and Cells(3) the document ID,
    ''' where 0 means not yet uploaded.
    ''' </summary>
    Private Sub btnNext_Click(sender As Object, e As EventArgs) Handles btnNext.Click
        Dim documentsTable As New List(Of Models.Nexsys.document)
        For Each rowInfo As GridViewRowInfo In uxAttachDocumentsGridView.Rows
            If rowInfo.Cells(0).Value <> 0 Then 'if selected
                Dim newFileName As String = String.Empty
                Dim newPhysicalCount As Integer = 0
                Dim resDocumentId As Long = 0
                If docsInCloud Then
                    ' Writing the new ID back to Cells(3) means that after Back and Next the row
                    ' takes the Else branch and is not uploaded a second time.
                    If rowInfo.Cells(3).Value = 0 Then 'first time, upload and create doc object
                        resDocumentId = UploadDocument(rowInfo.Cells(2).Value)
                        Dim item As New Models.Nexsys.document With {.name = rowInfo.Cells(1).Value,
                                                                      .documentID = resDocumentId,
                                                                      .pageType = "Legal",
                                                                      .bytes = Helper.ConvertToPDFBase64(args, .name, clientId, ccMasterId, docsInCloud, newPhysicalCount, newFileName)
                                                                      }
                        ' The name and page count read back after conversion replace the values
                        ' set in the initializer, where .name was still the display name from
                        ' Cells(1).
                        item.name = newFileName
                        item.totalPages = newPhysicalCount
                        documentsTable.Add(item)

                        rowInfo.Cells(3).Value = resDocumentId 'assign gridview documentid
                        ' Clearing the flag means that pressing Next again without re-checking
                        ' rows gives an empty list and the "Please select" message.
                        rowInfo.Cells(0).Value = 0 'unselect the row after processing
                    Else
                        resDocumentId = rowInfo.Cells(3).Value
                        Dim item As New Models.Nexsys.document With {.name = rowInfo.Cells(1).Value,
                                                                       .documentID = resDocumentId,
                                                                       .pageType = "Legal",
                                                                  .bytes = Helper.ConvertToPDFBase64(args, .name, clientId, ccMasterId, docsInCloud, newPhysicalCount, newFileName)
                                                                      }
                        item.name = newFileName
                        item.totalPages = newPhysicalCount
                        documentsTable.Add(item)
                        rowInfo.Cells(0).Value = 0 'unselect the row after processing
                    End If
                Else
                    'BACK COMPATIBILITY
                    resDocumentId = rowInfo.Cells(3).Value
                    ' UploadDocument returns 0 on failure, and that 0 is written back to Cells(3),
                    ' so the next Next tries the upload again.
                    If resDocumentId = 0 Then resDocumentId = UploadDocument(rowInfo.Cells(2).Value)
                    ' Here the full file name from Cells(2) is what gets converted; newFileName is
                    ' ignored and the display name from Cells(1) is put back afterwards.
                    Dim item As New Models.Nexsys.document With {.name = rowInfo.Cells(2).Value,
                                                                  .documentID = resDocumentId,
                                                                  .pageType = "Legal",
                                                                  .bytes = Helper.ConvertToPDFBase64(args, .name, clientId, ccMasterId, docsInCloud, newPhysicalCount, newFileName)
                                                                  }
                    item.name = rowInfo.Cells(1).Value
                    item.totalPages = newPhysicalCount
                    documentsTable.Add(item)

                    rowInfo.Cells(3).Value = resDocumentId 'assign gridview documentid
                    rowInfo.Cells(0).Value = 0 'unselect the row after processing
                End If
            End If
        Next

        ' With nothing selected, the dialog stays on the selection panel.
        If documentsTable.Count = 0 Then
            MsgBox("Please select a document")
        Else
            ' btnUpload_Click casts DataSource back to List(Of document), so this binding must
            ' stay that type.
            rgDocuments.DataSource = documentsTable
            pnlDocProperties.Visible = True
            pnlDocumentSel.Visible = False
        End If
    End Sub

    Private Sub uxUploadDocumentsButton_Click(sender As Object, e As EventArgs) Handles uxUploadDocumentsButton.Click
        HelperFunctions.DocumentsBrowse(OpenFileDialog1, args(2) & "Archive Documents\" & HelperFunctions.ValidFileName(args(1).Trim))
    End Sub

    ''' <summary>
    ''' Shows RadForm1 modally to upload the file, then asks the API for the ID by bare file name,
    ''' using args(0), the trimmed args(1) and the stored credentials. Any exception is shown and 0
    ''' is returned, which callers treat as not uploaded.
    ''' </summary>
    Private Function UploadDocument(docName As String) As Int64
        Dim documentID As Int64 = 0
        Try
            Using uploader = New RadForm1
                uploader.creds = creds
                uploader.uploadDocumentFullName = docName
                uploader.clientId = clientId
                uploader.ccMasterId = ccMasterId
                uploader.ShowDialog()
            End Using

            documentID = APIFunctions.GetDocumentIdByName(args(0), args(1).Trim, Path.GetFileName(docName), creds.userName, creds.userPassword)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        Return documentID
    End Function

    Private Sub OpenFileDialog1_FileOk(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles OpenFileDialog1.FileOk
        ' Clearing DataSource before assigning makes the grid rebind even when the same list
        ' instance comes back.
        _docs = HelperFunctions.DocumentsSelected(OpenFileDialog1, _docs)
        uxAttachDocumentsGridView.AutoGenerateColumns = False
        uxAttachDocumentsGridView.DataSource = Nothing
        uxAttachDocumentsGridView.DataSource = _docs
        If _docs.Count > 0 Then
            uxAttachDocumentsGridView.ChildRows.Item(0).IsCurrent = True
        End If

        HelperFunctions.ResizeGridColumns(uxAttachDocumentsGridView)
    End Sub

    Private Sub uxAttachDocumentsGridView_CellFormatting(sender As Object, e As Telerik.WinControls.UI.CellFormattingEventArgs) Handles uxAttachDocumentsGridView.CellFormatting
        If e.Column.Name = "DocName" Then
            ' GetExtension keeps the dot, so "report.pdf" gives ".pdf"; a name with no extension
            ' gives an empty string, which becomes "." and shares one cached icon.
            Dim ext As String = Path.GetExtension(e.CellElement.Text)
            If ext.IndexOf(".") = -1 Then
                ext = "." & ext
            End If
            ' Icons are cached per extension, so the shell lookup runs once for each extension.
            If (Not ImageList1.Images.ContainsKey(ext)) Then
                ImageList1.Images.Add(ext, IconClass.GetSmallIconFromExtension(ext).ToBitmap())
            End If

            DirectCast(e.CellElement, Telerik.WinControls.UI.LightVisualElement).Image = ImageList1.Images(ext)
            DirectCast(e.CellElement, Telerik.WinControls.UI.LightVisualElement).ImageAlignment = ContentAlignment.MiddleLeft
            DirectCast(e.CellElement, Telerik.WinControls.UI.LightVisualElement).TextImageRelation = TextImageRelation.ImageBeforeText
        Else
            ' Cell elements are reused as the grid scrolls, so other columns clear the image
            ' settings a reused DocName element may still carry.
            e.CellElement.ResetValue(Telerik.WinControls.UI.LightVisualElement.ImageProperty, Telerik.WinControls.ValueResetFlags.Local)
            e.CellElement.ResetValue(Telerik.WinControls.UI.LightVisualElement.ImageAlignmentProperty, Telerik.WinControls.ValueResetFlags.Local)
            e.CellElement.ResetValue(Telerik.WinControls.UI.LightVisualElement.TextImageRelationProperty, Telerik.WinControls.ValueResetFlags.Local)
        End If
    End Sub

    Private Sub _savedDocumentsThread_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles _savedDocumentsThread.DoWork
        ' This runs off the UI thread, so it only returns the saved documents. Merging into _docs
        ' and binding wait for RunWorkerCompleted.
        e.Result = HelperFunctions.GetSavedDocuments(clientId, ccMasterId, args(2), fileNo.Trim, Me.docsInCloud, Nothing)
    End Sub

    Private Sub _savedDocumentsThread_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles _savedDocumentsThread.RunWorkerCompleted
        ' On error the message is shown, but the grid is still rebound below with whatever _docs
        ' already holds.
        If e.Error IsNot Nothing Then
            MessageBox.Show(e.Error.Message)
        Else
            Dim saved = DirectCast(e.Result, List(Of AttachDocuments))
            ' Picked files are appended after the saved ones, so files chosen before the worker
            ' finished are kept.
            saved.AddRange(_docs)
            _docs = saved
        End If
        ' Batches the sort and rebind into a single refresh.
        uxAttachDocumentsGridView.TableElement.BeginUpdate()
        uxAttachDocumentsGridView.SortDescriptors.Clear()
        uxAttachDocumentsGridView.SortDescriptors.Add(New Telerik.WinControls.Data.SortDescriptor("DocName", System.ComponentModel.ListSortDirection.Ascending))
        uxAttachDocumentsGridView.EnableSorting = True
        uxAttachDocumentsGridView.DataSource = Nothing
        uxAttachDocumentsGridView.DataSource = _docs
        If _docs.Count > 0 Then
            uxAttachDocumentsGridView.ChildRows.Item(0).IsCurrent = True
        End If
        uxAttachDocumentsGridView.TableElement.EndUpdate()

        HelperFunctions.ResizeGridColumns(uxAttachDocumentsGridView)
    End Sub

    Private Sub btnUpload_Click(sender As Object, e As EventArgs) Handles btnUpload.Click
        Dim docs As List(Of Models.Nexsys.document) = rgDocuments.DataSource
        ' Stops at the first document with no type, and nothing is sent.
        For Each doc In docs
            If String.IsNullOrEmpty(doc.type) Then
                MsgBox("Please enter Document Type for each document", MsgBoxStyle.Critical, Me.Text)
                Exit Sub
            End If
        Next 'check if all rows has document type filled up (mandatory)

        'CALL API
        Dim request = New With {.AddDocument = docs, .orderID = orderID, .ccMasterID = ccMasterId, .emailAddress = creds.userName, .clientId = clientId}

        Dim result = JsonConvert.SerializeObject(request)
        Dim httpResponse = welteTix.APIFunctions.CallBrariZaAPI(welteTix.WebMethods.POSTMethod, "/Nexsys/AddDocument", result)

        Dim response = JsonConvert.DeserializeObject(Of welteTix.Response)(httpResponse)
        ' Closes only on success; on failure the error is shown and the properties stay open for
        ' correction.
        If response.success Then
            Close()
        Else
            MsgBox(response.ErrorMessage, MsgBoxStyle.Critical, Text)
        End If
    End Sub

    ''' <summary>
    ''' The properties list is kept; Next rebuilds it from whichever rows are checked at that time.
    ''' </summary>
    Private Sub btnBack_Click(sender As Object, e As EventArgs) Handles btnBack.Click
        pnlDocProperties.Visible = False
        pnlDocumentSel.Visible = True
    End Sub
End Class
