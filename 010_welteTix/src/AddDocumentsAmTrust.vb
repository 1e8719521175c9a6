' Lists a file's TIF, TIFF and PDF documents in a Telerik grid and posts the ticked ones, with
' their chosen document types, to a remote endpoint as base64 JSON. The documents come either from
' the file's local archive folder or, when DocsInCloud is set, from a Docs.dat list read from that
' same folder. The form's Load event calls LoadDocuments, which calls GetDocumentTypes first to
' fill the type dropdown. allDocs is the one list bound to the grid; each handler that changes it
' clears and rebinds the grid. The caller must set the public fields, creds included, before
' showing the form, because the first request reads creds.userName.
Imports System.IO
Imports System.Net
Imports System.Reflection
Imports System.Web.Script.Serialization
Imports welteTix.Models
Imports Telerik.WinControls
Imports Telerik.WinControls.UI

Public Class AddDocumentsAmTrust
    ''' <summary>
    ''' Joined directly with "ARCHIVE DOCUMENTS\", so it must already end in a path separator.
    ''' </summary>
    Public DataPath As String = String.Empty
    Public FileNo As String = String.Empty
    Public ClientNo As String = String.Empty
    ''' <summary>
    ''' Selects the document source in LoadDocuments, the download step in the command click, and
    ''' how GetDocBytes reads content.
    ''' </summary>
    Public DocsInCloud As Boolean = False
    Public OrderGuid As String
    ''' <summary>
    ''' Backing list for the grid; every change to it is followed by clearing and resetting
    ''' DataSource.
    ''' </summary>
    Dim allDocs As New List(Of Simplifile.Documents)
    Public clientId As Integer = 0
    Public ccMasterId As Long = 0
    Public credsCollab As Models.Credentials.StoredCredentialResponse = Nothing
    Public creds As Models.Credentials.LinkCredentials = Nothing

    Private Sub GetDocumentTypes()
        Dim data As List(Of OptionItems) = New List(Of OptionItems)()
        ' The email is URL-escaped because it goes into the query string; clientId is numeric and
        ' needs no escaping.
        Dim request = WebRequest.Create(APIFunctions.MakeRequestPath($"Underwriter/Amtrust/TitleSearch/GetDocumentTypes?emailAddress={Uri.EscapeDataString(creds.userName)}&clientid={clientId}"))
        request.Method = "GET"

        ' A timeout or an error status makes GetResponse throw; LoadDocuments catches that and
        ' shows the message.
        request.Timeout = 60000
        request.ContentType = "application/json"

        Dim serializer As New JavaScriptSerializer With {
            .MaxJsonLength = Int32.MaxValue
        }

        Using stream As StreamReader = New StreamReader(request.GetResponse().GetResponseStream())
            Dim result = stream.ReadToEnd()
            data = serializer.Deserialize(Of List(Of OptionItems))(result)
        End Using

        ' The combo shows each item's Name and stores its Value in the cell. That cell value is
        ' later sent as DocumentTypeId.
        Dim docTypeCol As GridViewComboBoxColumn = CType(uxDocsGridView.Columns("DocType"), GridViewComboBoxColumn)
        docTypeCol.DisplayMember = "Name"
        docTypeCol.ValueMember = "Value"
        docTypeCol.DataSource = data
    End Sub

    Private Sub LoadDocuments()
        Try
            GetDocumentTypes()
            ' first get list of available docs (on disk, locally or downloaded from the cloud)
            allDocs.Clear()
            ' The file number is passed through ValidFileName so it can be used as a folder name.
            Dim fileNoValid = HelperFunctions.ValidFileName(FileNo)
            If Not DocsInCloud Then
                Dim currDocsFolder = DataPath & "ARCHIVE DOCUMENTS\" & fileNoValid
                If Directory.Exists(currDocsFolder) Then
                    Dim IRecs As IO.FileInfo()
                    Dim IDirInfo As IO.DirectoryInfo
                    IDirInfo = New DirectoryInfo(currDocsFolder)
                    ' Only files directly in the folder are read; subfolders such as Downloads are
                    ' not searched.
                    IRecs = IDirInfo.GetFiles("*.*")
                    If IRecs.Count Then
                        For Each iFile In IRecs
                            ' The extension is upper-cased so the check ignores case. For example,
                            ' "deed.Pdf" gives ".PDF" and is kept, while "scan.tif.bak" gives
                            ' ".BAK" and is skipped.
                            Dim fileExtension = System.IO.Path.GetExtension(iFile.FullName).ToUpper
                            If fileExtension = ".TIF" OrElse fileExtension = ".TIFF" OrElse fileExtension = ".PDF" Then
                                Dim iDoc As Simplifile.Documents = New Simplifile.Documents()
                                iDoc.Name = iFile.Name
                                iDoc.FullName = currDocsFolder & "\" & iDoc.Name
                                iDoc.CreateDate = iFile.LastWriteTime
                                iDoc.Selected = False
                                iDoc.Type = String.Empty
                                iDoc.Id = 0
                                allDocs.Add(iDoc)
                            End If
                        Next
                    End If
                End If
            Else
                Dim thisData As New ccData
                ' The Docs.dat below is parsed only if it exists, so a missing list leaves the
                ' grid empty rather than failing.
                thisData.GetUploadDocumentsList(ClientNo, FileNo, DataPath)
                If File.Exists(DataPath & "ARCHIVE DOCUMENTS\" & fileNoValid & "\Docs.dat") Then
                    ' Each line is name, id, create date, separated by commas; fields past the
                    ' third are ignored, and missing fields keep their defaults.
                    Using reader As New FileIO.TextFieldParser(DataPath & "ARCHIVE DOCUMENTS\" & fileNoValid & "\Docs.dat")
                        reader.TextFieldType = FileIO.FieldType.Delimited
                        reader.SetDelimiters(",")
                        While Not reader.EndOfData
                            Try
                                Dim currentRow As String() = reader.ReadFields()
                                Dim currentField As String
                                Dim iDoc As Simplifile.Documents = New Simplifile.Documents()
                                Dim i = 0
                                For Each currentField In currentRow
                                    i += 1
                                    If i = 1 Then
                                        iDoc.Name = currentField
                                    ElseIf i = 2 Then
                                        ' A string is converted implicitly to the Id. A
                                        ' non-numeric value throws an exception that the inner
                                        ' Catch does not handle, so the outer handler shows it and
                                        ' the grid is not rebound.
                                        iDoc.Id = currentField
                                    ElseIf i = 3 Then
                                        iDoc.CreateDate = currentField
                                    End If
                                Next
                                iDoc.Selected = False
                                iDoc.Type = String.Empty
                                ' Points into the Downloads subfolder, which is the target folder
                                ' the command-cell click downloads into.
                                iDoc.FullName = DataPath & "ARCHIVE DOCUMENTS\" & fileNoValid & "\Downloads\" & iDoc.Name
                                Dim fileExtension = System.IO.Path.GetExtension(iDoc.Name).ToUpper
                                If fileExtension = ".TIF" OrElse fileExtension = ".TIFF" OrElse fileExtension = ".PDF" Then
                                    allDocs.Add(iDoc)
                                End If

                            Catch ex As FileIO.MalformedLineException
                                ' A malformed line is reported and skipped, and parsing continues
                                ' with the next line.
                                MsgBox("Line " & ex.Message & "is not valid and will be skipped.")
                            End Try
                        End While
                    End Using
                End If

                ' Only the cloud list is sorted by name; local files keep the order GetFiles
                ' returns.
                allDocs = (From d In allDocs Select d Order By d.Name).ToList()
            End If
            CType(uxDocsGridView.Columns(1), GridViewDataColumn).MinWidth = 90
            ' Setting DataSource to Nothing first makes the grid bind afresh to the same list
            ' object.
            uxDocsGridView.DataSource = Nothing
            uxDocsGridView.DataSource = allDocs
            HelperFunctions.ResizeGridColumns(uxDocsGridView)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        ' Runs even when loading failed, so the grid state is refreshed in every case.
        uxDocsGridView.TableElement.Update(GridUINotifyAction.StateChanged)
    End Sub

    Private Sub uxDocsGridView_ValueChanged(sender As Object, e As EventArgs) Handles uxDocsGridView.ValueChanged
        Try
            ' Commits a checkbox edit at once, so the Select value is stored and CellEndEdit
            ' fires. That lets CellEndEdit open the type dropdown and lets the Upload cell's
            ' enabled state follow the tick. Errors are ignored.
            If TypeOf Me.uxDocsGridView.ActiveEditor Is RadCheckBoxEditor Then
                Me.uxDocsGridView.EndEdit()
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub uxDocsGridView_CellEditorInitialized(sender As Object, e As GridViewCellEventArgs) Handles uxDocsGridView.CellEditorInitialized
        If e.Column.Name = "DocType" Then
            Dim dropDown As RadDropDownListEditor = DirectCast(uxDocsGridView.ActiveEditor, RadDropDownListEditor)
            'subscribing to the PopupOpening event of the RadDropDownListEditorElement
            Dim editorElement As RadDropDownListEditorElement = DirectCast(dropDown.EditorElement, RadDropDownListEditorElement)
            ' Removing the handler before adding it keeps one subscription when the same editor
            ' element is initialized again; removing one that is not attached does nothing.
            RemoveHandler editorElement.PopupOpening, AddressOf AdjustWidth_PopupOpened
            AddHandler editorElement.PopupOpening, AddressOf AdjustWidth_PopupOpened
        End If
    End Sub

    Private Sub AdjustWidth_PopupOpened(sender As Object, e As EventArgs)
        Try
            'RadDropDownListEditorElement that raised the PopupOpening event
            Dim editorElement As RadDropDownListEditorElement = DirectCast(sender, RadDropDownListEditorElement)
            Dim maxItemWidth As Integer = 0
            'get a reference to the popup stack container to iterate through its children (the elements that represent the items)
            Dim listElement As DefaultListControlStackContainer = DirectCast(editorElement.ListElement.Children(0), DefaultListControlStackContainer)

            ' Measures the text of each item element in the popup and keeps the widest. For
            ' example, if the widest is 180 pixels, the popup's minimum width becomes 200.
            For Each listItem As RadListVisualItem In listElement.Children
                Dim tp As New Telerik.WinControls.Primitives.TextParams()
                tp.text = listItem.Text
                If listItem.GetTextSize(tp).Width > maxItemWidth Then
                    maxItemWidth = listItem.GetTextSize(tp).ToSize().Width
                End If
            Next

            'set the dropdown width according to the widest item 
            editorElement.Popup.MinimumSize = New Size(maxItemWidth + 20, 20)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub uxDocsGridView_CellFormatting(sender As Object, e As CellFormattingEventArgs) Handles uxDocsGridView.CellFormatting
        Try
            Dim iDoc As Simplifile.Documents = TryCast(e.Row.DataBoundItem, Simplifile.Documents)
            ' Rows for opened documents become read-only. A row without a bound document throws
            ' here, and the empty Catch skips formatting for that cell.
            Me.uxDocsGridView.Rows(e.RowIndex).Cells(e.ColumnIndex).ReadOnly = iDoc.Opened

            ' Lower-casing the name lets "DocName" match "docname", and likewise for the other
            ' cases.
            Select Case e.Column.Name.ToLower
                Case "select"
                    e.CellElement.Enabled = Not iDoc.Opened
                Case "docname"
                    ' get the extension
                    Dim ext = Path.GetExtension(e.CellElement.Text)
                    ' A name with no extension gives an empty string, so it becomes "." and still
                    ' has an image-list key.
                    If ext.IndexOf(".") = -1 Then
                        ext = "." & ext
                    End If
                    ' if we don't yet have the file type icon on the list 
                    If Not ImageList1.Images.ContainsKey(ext) Then
                        ' add next icon
                        ImageList1.Images.Add(ext, IconClass.GetSmallIconFromExtension(ext).ToBitmap())
                    End If
                    ' add the extension's icon to the item 
                    DirectCast(e.CellElement, LightVisualElement).Image = ImageList1.Images(ext)
                    ' Each extension's icon is fetched only once; later cells reuse the cached
                    ' ImageList1 entry.
                    DirectCast(e.CellElement, LightVisualElement).ImageAlignment = System.Drawing.ContentAlignment.MiddleLeft
                    DirectCast(e.CellElement, LightVisualElement).TextImageRelation = TextImageRelation.ImageBeforeText
                Case "upload"
                    ' Upload is enabled only while Select is ticked and the document is not
                    ' opened; an unset Select value converts to False.
                    e.CellElement.Enabled = CBool(Me.uxDocsGridView.Rows(e.RowIndex).Cells("Select").Value)
                    If iDoc.Opened Then
                        e.CellElement.Enabled = False
                    End If
            End Select

            'set the background to transparent where the image is being used in a command column
            If e.CellElement.[GetType]() = GetType(GridCommandCellElement) Then
                Dim cmdCellElement As GridCommandCellElement = TryCast(e.CellElement, GridCommandCellElement)
                If cmdCellElement IsNot Nothing AndAlso DirectCast(e.CellElement.Children(0), RadButtonItem).Image IsNot Nothing Then
                    ' Hides the button fill and border when the button has an image, so only the
                    ' image shows.
                    cmdCellElement.CommandButton.ButtonFillElement.Visibility = ElementVisibility.Collapsed
                    cmdCellElement.CommandButton.BorderElement.Visibility = ElementVisibility.Collapsed
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub uxDocsGridView_CellEndEdit(sender As Object, e As GridViewCellEventArgs) Handles uxDocsGridView.CellEndEdit

        Dim docItem As Simplifile.Documents = TryCast(e.Row.DataBoundItem, Simplifile.Documents)
        ' Column 0 is the Select checkbox. Ticking an unopened row starts an edit on column 2 and
        ' drops its list open, so the type can be picked at once.
        If e.ColumnIndex = 0 Then
            If e.Row.Cells(0).Value = True AndAlso Not docItem.Opened Then
                'opens the doc type dropdown for ease of entry
                e.Row.Cells(2).BeginEdit()
                DirectCast(DirectCast(uxDocsGridView.ActiveEditor, RadDropDownListEditor).EditorElement, RadDropDownListElement).ShowPopup()
            End If
        End If
    End Sub

    Private Sub uxDocsGridView_CommandCellClick(sender As Object, e As GridViewCellEventArgs) Handles uxDocsGridView.CommandCellClick
        Try
            ' First pass: every ticked row needs a type. An unset cell compares equal to
            ' String.Empty in Visual Basic, so a missing value is caught too, and nothing is
            ' downloaded.
            For i = 0 To Me.uxDocsGridView.Rows.Count - 1
                If Me.uxDocsGridView.Rows(i).Cells(0).Value = True AndAlso
                    Me.uxDocsGridView.Rows(i).Cells(2).Value = String.Empty Then
                    MessageBox.Show($"All documents must have a type selected.", "Instrument Type Missing", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                End If
            Next
            For i = 0 To Me.uxDocsGridView.Rows.Count - 1
                ' Second pass: read-only rows (opened documents) are skipped. In local mode this
                ' loop does nothing.
                If Me.uxDocsGridView.Rows(i).Cells(0).Value = True AndAlso
                    Not Me.uxDocsGridView.Rows(i).Cells(0).ReadOnly Then
                    Dim currFileName = CStr(Me.uxDocsGridView.Rows(i).Cells(1).Value)
                    Dim fileNoValid = HelperFunctions.ValidFileName(FileNo)
                    If DocsInCloud Then
                        Dim newDoc As New ccData
                        If newDoc IsNot Nothing Then
                            Dim gridItem As Simplifile.Documents = TryCast(Me.uxDocsGridView.Rows(i).DataBoundItem, Simplifile.Documents)
                            If gridItem IsNot Nothing Then
                                ' Downloads by cloud Id into the Downloads folder, the same folder
                                ' LoadDocuments used for FullName.
                                newDoc.DownloadDocumentFromCloud(ClientNo, FileNo, gridItem.Id, DataPath & "ARCHIVE DOCUMENTS\" & fileNoValid & "\Downloads\", DataPath)
                            End If
                        End If
                    End If
                End If
            Next
            ' After the cloud downloads, the grid is rebound to the same list, so the ticked rows
            ' stay for the submit.
            uxDocsGridView.DataSource = Nothing
            uxDocsGridView.DataSource = allDocs
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        uxDocsGridView.TableElement.Update(GridUINotifyAction.StateChanged)
    End Sub

    Private Sub AddDocumentsAmTrust_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LoadDocuments()
    End Sub

    Private Sub uxSubmitDocuments_Click(sender As Object, e As EventArgs) Handles uxSubmitDocuments.Click
        'ensure that all selected documents have instrument types selected
        Dim docsSelected As Boolean = False
        Dim instrumentsSelected As Boolean = False
        For Each row In uxDocsGridView.Rows
            ' Not applies after the comparison, so a row counts as ticked when its value is not 0;
            ' True is -1 in Visual Basic.
            If Not row.Cells(0).Value = 0 Then
                docsSelected = True
                ' Reset for each row, so one ticked row without a type stops the whole submit.
                instrumentsSelected = False
                If Not row.Cells("DocType").Value.ToString() = String.Empty Then
                    instrumentsSelected = True
                End If
                If Not instrumentsSelected Then
                    MessageBox.Show("Selected document(s) must each have a document type assigned...")
                    Exit Sub
                End If
            End If
        Next

        If Not docsSelected Then
            MessageBox.Show("No documents are checked...")
            Exit Sub
        End If

        For Each row In uxDocsGridView.Rows
            ' One request is built for the first ticked row, but GetSelectedDocuments packs every
            ' ticked row into it. The Exit For below then ends the loop, so exactly one POST is
            ' made.
            If row.Cells(0).Value <> 0 Then
                Dim selectedCCDoc As Simplifile.Documents = TryCast(row.DataBoundItem, Simplifile.Documents)

                Dim request = WebRequest.Create(APIFunctions.MakeRequestPath("Underwriter/Amtrust/TitleSearch/AddDocuments"))
                request.Method = "POST"

                request.Timeout = 60000
                request.ContentType = "application/json"

                Dim payload = New AmTrustAddDocumentRequest()
                payload.emailAddress = creds.userName
                payload.ClientID = clientId
                payload.CCMasterID = ccMasterId
                payload.orderID = OrderGuid
                payload.amtrustDocumentList = GetSelectedDocuments()

                Dim serializer As New JavaScriptSerializer With {
                    .MaxJsonLength = Int32.MaxValue
                }

                Dim json = serializer.Serialize(payload)
                ' ContentLength must be the UTF-8 byte count, not the string length, because
                ' non-ASCII characters take more than one byte.
                Dim byteArray As Byte() = System.Text.Encoding.UTF8.GetBytes(json)
                request.ContentLength = byteArray.Length

                ' The body must be written and the stream closed before GetResponse is called.
                ' Errors from either are not caught in this method.
                Using dataStream As Stream = request.GetRequestStream()
                    dataStream.Write(byteArray, 0, byteArray.Length)
                End Using

                Using stream As StreamReader = New StreamReader(request.GetResponse().GetResponseStream())
                    Dim result = stream.ReadToEnd()
                    Dim orderResult = serializer.Deserialize(Of FileDocumentResponse)(result)
                    ' An empty FileId is treated as a failed submission. The raw response is
                    ' shown, and the success message is skipped.
                    If orderResult.FileId.Length < 1 Then
                        ' problem
                        MsgBox($"Response from Orders Gateway {Environment.NewLine}{result}")
                        ' Leaves the loop without the success message; the form still closes
                        ' below.
                        Exit For
                    End If
                    MsgBox("Document(s) submitted successfully")
                End Using
                Exit For
            End If
        Next
        ' Reached after either a success or a failure response, so the dialog closes in both
        ' cases.
        Me.Close()
    End Sub

    ''' <summary>
    ''' Returns the document content as base64. In cloud mode it fetches the content by name through
    ''' APIFunctions; otherwise it reads the file at the given path.
    ''' </summary>
    Private Function GetDocBytes(docName As String) As String
        Dim doc As String
        If DocsInCloud Then
            doc = Convert.ToBase64String(APIFunctions.GetDocumentBytes(docName, clientId, ccMasterId))
        Else
            doc = Convert.ToBase64String(IO.File.ReadAllBytes(docName))
        End If
        Return doc
    End Function

    Private Function GetSelectedDocuments() As List(Of AmtrustDocument)
        Dim selectedDocs = New List(Of AmtrustDocument)
        For Each row In uxDocsGridView.Rows
            If row.Cells("Select").Value <> 0 Then
                Dim selectedDoc = New AmtrustDocument()
                ' A row whose column 4 value is 0 or less goes through UploadDocument first, using
                ' its column 5 value as the file path.
                If row.Cells(4).Value <= 0 Then
                    UploadDocument(row.Cells(5).Value)
                End If
                ' Cloud mode passes the display name, and local mode passes the column 5 value as
                ' a file path.
                selectedDoc.Content = GetDocBytes(If(DocsInCloud, row.Cells("DocName").Value, row.Cells(5).Value))
                ' Checking only the ".TIF" prefix covers both .TIF and .TIFF. For example,
                ' "map.tiff" gives ".TIFF" and is sent as image/tiff; any other extension is sent
                ' as application/pdf.
                selectedDoc.ContentType = If(Path.GetExtension(CStr(row.Cells("DocName").Value)).ToUpper().StartsWith(".TIF"), "image/tiff", "application/pdf")
                selectedDoc.DocumentTypeId = row.Cells("DocType").Value
                selectedDoc.FileId = ""
                selectedDoc.Name = row.Cells("DocName").Value
                selectedDocs.Add(selectedDoc)
            End If
        Next
        Return selectedDocs
    End Function

    Private Sub OpenFileDialog1_FileOk(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles OpenFileDialog1.FileOk
        Dim file As String
        ' Paths are compared case-insensitively, so "C:\A\x.pdf" and "c:\a\X.PDF" count as one
        ' document and are not added twice.
        For Each file In Me.OpenFileDialog1.FileNames
            Dim isPresent = False
            For Each currDoc In allDocs
                If currDoc.FullName.ToUpper = file.ToUpper Then
                    isPresent = True
                    Exit For
                End If
            Next
            If Not isPresent Then
                Dim newDoc As New Simplifile.Documents()
                ' Picked files arrive already ticked with Id 0. No extension filter is applied
                ' here, unlike in LoadDocuments.
                newDoc.Selected = True
                newDoc.Name = Path.GetFileName(file)
                newDoc.FullName = file
                newDoc.Id = 0
                allDocs.Add(newDoc)
            End If
        Next
        Me.uxDocsGridView.DataSource = Nothing
        Me.uxDocsGridView.DataSource = allDocs
        uxDocsGridView.TableElement.Update(GridUINotifyAction.StateChanged)
        ' Makes the first row current only when there is one, because ChildRows(0) needs a row to
        ' exist.
        If allDocs.Count > 0 Then
            uxDocsGridView.ChildRows(0).IsCurrent = True
        End If
        HelperFunctions.ResizeGridColumns(uxDocsGridView)
    End Sub

    ''' <summary>
    ''' Shows RadForm1 modally to upload the file, then looks up the new document's id by its file
    ''' name. Returns 0 if any step throws, after showing the error.
    ''' </summary>
    Private Function UploadDocument(docName As String) As Long
        Dim docId As Long = 0
        Try
            Using newForm As New RadForm1
                newForm.creds = creds
                newForm.uploadDocumentFullName = docName
                newForm.ccMasterId = ccMasterId
                newForm.clientId = clientId
                newForm.ShowDialog()
            End Using

            docId = APIFunctions.GetDocumentIdByName(ClientNo, FileNo, Path.GetFileName(docName), creds.userName, creds.userPassword)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        Return docId
    End Function

    Private Sub uxUploadDocumentsButton_Click_1(sender As Object, e As EventArgs) Handles uxUploadDocumentsButton.Click
        ' Opens the browse dialog in the file's archive folder; the chosen files come back through
        ' OpenFileDialog1_FileOk.
        HelperFunctions.DocumentsBrowse(Me.OpenFileDialog1, Me.DataPath & "Archive Documents\" & HelperFunctions.ValidFileName(Me.FileNo))
    End Sub

End Class
