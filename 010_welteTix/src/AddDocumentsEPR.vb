' Lists a case file's TIF, TIFF and PDF documents in a grid, either from a local archive folder or
' from a cloud list file, and lets the user check them, type them and send them as base64
' attachments in one JSON POST. On load, LoadDocuments fills allDocs and binds it to the grid. The
' browse dialog appends picked files to the same list, and the command cell downloads checked
' cloud documents. Submit builds the request through GetSelectedDocuments, which first uploads any
' checked row without a server id through a modal form and then looks up the new id. Several
' handlers address grid columns by index, so reordering the columns changes which values they
' read.
Imports MailBee.Pop3Mail
Imports System.IO
Imports System.Net
Imports CefSharp
Imports Telerik.WinControls
Imports Telerik.WinControls.UI

Public Class AddDocumentsEPR
    ''' <summary>
    ''' Paths are built by appending "ARCHIVE DOCUMENTS\" straight onto this value, so it must end
    ''' with a backslash.
    ''' </summary>
    Public DataPath As String = String.Empty
    Public FileNo As String = String.Empty
    Public ClientNo As String = String.Empty
    ''' <summary>
    ''' Chooses the source for listing, for the command-cell download and for reading attachment
    ''' bytes in GetDocBytes.
    ''' </summary>
    Public DocsInCloud As Boolean = False
    Public OrderGuid As String

    ''' <summary>
    ''' The grid's data source. LoadDocuments, the file dialog and the command cell all rebind the
    ''' grid to this same list.
    ''' </summary>
    Dim allDocs As New List(Of Models.Simplifile.Documents)
    Public clientId As Integer = 0
    Public ccMasterId As Long = 0
    Public credsCollab As Models.Credentials.StoredCredentialResponse = Nothing
    ''' <summary>
    ''' Its userName is sent as the sender address and used for the id lookup after upload, and it
    ''' is read outside any Try in the submit handler, so it must be set before Submit is clicked.
    ''' </summary>
    Public creds As Models.Credentials.LinkCredentials = Nothing

#Region " Documents Tab "

    ''' <summary>
    ''' Rebuilds allDocs from scratch, so any files added through the browse dialog are dropped when
    ''' this runs again.
    ''' </summary>
    Private Sub LoadDocuments()
        Try
            allDocs.Clear()
            Dim cleanFileNo As String = HelperFunctions.ValidFileName(FileNo)

            If DocsInCloud = False Then
                Dim docsFolder As String = DataPath & "ARCHIVE DOCUMENTS\" & cleanFileNo
                If Directory.Exists(docsFolder) Then
                    ' GetFiles reads only the folder's top level, so files in subfolders such as
                    ' Downloads are not listed here.
                    Dim cDocs As FileInfo() = New DirectoryInfo(docsFolder).GetFiles("*.*")
                    If cDocs.Count <> 0 Then
                        For Each fi As IO.FileInfo In cDocs
                            Dim ext As String = Path.GetExtension(fi.FullName).ToUpper

                            ' The extension was upper-cased, so the match ignores case: "deed.pdf"
                            ' gives ".PDF" and is kept, while "notes.docx" is skipped.
                            If ext = ".TIF" OrElse ext = ".TIFF" OrElse ext = ".PDF" Then
                                Dim doc = New Models.Simplifile.Documents()
                                doc.Name = fi.Name
                                doc.FullName = docsFolder + "\" + doc.Name
                                doc.CreateDate = fi.LastWriteTime
                                doc.Selected = False
                                doc.Type = String.Empty
                                doc.Id = 0
                                allDocs.Add(doc)
                            End If
                        Next
                    End If
                End If
            Else
                '**** DOWNLOAD CLOUD DOCUMENTS LIST
                Dim cd As ccData = New ccData()
                ' The list is then read from Docs.dat in the file's archive folder; if that file
                ' is absent, no cloud documents are listed.
                cd.GetUploadDocumentsList(ClientNo, FileNo, DataPath)

                If System.IO.File.Exists(DataPath + "ARCHIVE DOCUMENTS\" + cleanFileNo + "\Docs.dat") Then
                    Using MyReader As New FileIO.TextFieldParser(DataPath + "ARCHIVE DOCUMENTS\" + cleanFileNo + "\Docs.dat")
                        MyReader.TextFieldType = FileIO.FieldType.Delimited
                        MyReader.SetDelimiters(",")
                        While Not MyReader.EndOfData
                            Try
                                ' Fields are taken by position as name, id and create date. For
                                ' "deed.pdf,42,<date>" the Id is 42; extra fields are ignored and
                                ' missing ones leave the defaults. A non-numeric id throws a cast
                                ' error rather than a MalformedLineException, so the outer Catch
                                ' ends the whole load.
                                Dim currentRow As String() = MyReader.ReadFields()
                                Dim currentField As String
                                Dim doc = New Models.Simplifile.Documents()
                                Dim count As Integer = 0
                                For Each currentField In currentRow
                                    count += 1
                                    Select Case count
                                        Case 1
                                            doc.Name = currentField
                                        Case 2
                                            doc.Id = currentField
                                        Case 3
                                            doc.CreateDate = currentField
                                    End Select
                                Next
                                doc.Selected = False
                                doc.Type = String.Empty
                                ' Points at the Downloads subfolder, where the command-cell
                                ' download saves cloud copies.
                                doc.FullName = DataPath + "ARCHIVE DOCUMENTS\" + cleanFileNo + "\Downloads\" + doc.Name

                                Dim ext As String = Path.GetExtension(doc.Name).ToUpper
                                If ext = ".TIF" OrElse ext = ".TIFF" OrElse ext = ".PDF" Then
                                    allDocs.Add(doc)
                                End If
                            Catch ex As FileIO.MalformedLineException
                                MsgBox("Line " + ex.Message + "is not valid and will be skipped.")
                            End Try
                        End While
                    End Using
                End If
                ' Only the cloud list is sorted by name; the local list keeps the order GetFiles
                ' returned.
                allDocs = allDocs.Select(Function(d) d).OrderBy(Function(d) d.Name).ToList()
            End If
            uxDocsGridView.Columns(1).MinWidth = 90

            ' Clearing the source first makes the grid re-read the list, because the same list
            ' object is assigned again.
            uxDocsGridView.DataSource = Nothing
            uxDocsGridView.DataSource = allDocs
            HelperFunctions.ResizeGridColumns(uxDocsGridView)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        ' Runs even after an error, so the grid redraws whatever allDocs held when the failure
        ' happened.
        uxDocsGridView.TableElement.Update(GridUINotifyAction.DataChanged)
    End Sub

    ''' <summary>
    ''' Ends a checkbox edit at once so the cell Value holds the new state, which the Upload
    ''' column's enabling and the CellEndEdit jump both read. Errors are ignored.
    ''' </summary>
    Private Sub uxDocsGridView_ValueChanged(sender As Object, e As EventArgs) Handles uxDocsGridView.ValueChanged
        Try
            If TypeOf (uxDocsGridView.ActiveEditor) Is RadCheckBoxEditor Then
                uxDocsGridView.EndEdit()
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Removing before adding keeps the handler attached once, even when the grid reuses the same
    ''' editor for later cells.
    ''' </summary>
    Private Sub uxDocsGridView_CellEditorInitialized(ByVal sender As Object, ByVal e As GridViewCellEventArgs) Handles uxDocsGridView.CellEditorInitialized
        If e.Column.Name = "DocType" Then
            Dim editor As RadDropDownListEditor = Me.uxDocsGridView.ActiveEditor
            Dim editorElement As RadDropDownListEditorElement = CType(editor.EditorElement, RadDropDownListEditorElement)
            RemoveHandler editorElement.PopupOpening, AddressOf AdjustWidth_PopupOpened
            AddHandler editorElement.PopupOpening, AddressOf AdjustWidth_PopupOpened
        End If
    End Sub

    ''' <summary>
    ''' Sets the popup's minimum width to the widest measured item text plus 20 px. For example, a
    ''' widest item of 130 px gives a 150 x 20 minimum. Only item elements present in the list
    ''' container are measured.
    ''' </summary>
    Private Sub AdjustWidth_PopupOpened(sender As Object, e As EventArgs)
        Try
            Dim dropDownListElement As RadDropDownListEditorElement = sender
            Dim maxWidth As Integer = 0 'At least this wide
            Dim listElement As DefaultListControlStackContainer = dropDownListElement.ListElement.Children(0)
            For Each item As RadListVisualItem In listElement.Children
                Dim tp As New Telerik.WinControls.Primitives.TextParams
                tp.text = item.Text
                If item.GetTextSize(tp).Width > maxWidth Then
                    maxWidth = item.GetTextSize(tp).ToSize.Width
                End If
            Next

            'Adjust width just before drop down is shown
            dropDownListElement.Popup.MinimumSize = New System.Drawing.Size(maxWidth + 20, 20)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Rows whose document is Opened become read-only and have their checkbox and Upload cells
    ''' disabled. If the bound item is not a Documents, cdoc is Nothing and the exception silently
    ''' skips formatting for that cell.
    ''' </summary>
    Private Sub uxDocsGridView_CellFormatting(sender As Object, e As CellFormattingEventArgs) Handles uxDocsGridView.CellFormatting
        Try
            Dim cdoc As Models.Simplifile.Documents = TryCast(e.Row.DataBoundItem, Models.Simplifile.Documents)
            uxDocsGridView.Rows(e.RowIndex).Cells(e.ColumnIndex).ReadOnly = cdoc.Opened
            Select Case e.Column.Name.ToLower()
                Case "select"
                    e.CellElement.Enabled = Not cdoc.Opened
                Case "docname"
                    ' Icons are cached in ImageList1 by extension, so each extension's system icon
                    ' is fetched once. A name without an extension gives an empty string, which
                    ' becomes the key ".".
                    Dim imageText = Path.GetExtension(e.CellElement.Text)
                    If imageText.IndexOf(".") = -1 Then
                        imageText = "." & imageText
                    End If

                    If Not ImageList1.Images.ContainsKey(imageText) Then

                        ImageList1.Images.Add(imageText, IconClass.GetSmallIconFromExtension(imageText).ToBitmap())
                    End If

                    CType(e.CellElement, LightVisualElement).Image = ImageList1.Images(imageText)
                    CType(e.CellElement, LightVisualElement).ImageAlignment = System.Drawing.ContentAlignment.MiddleLeft
                    CType(e.CellElement, LightVisualElement).TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText

                Case "upload"
                    ' The Upload cell is enabled only while the row's Select cell is checked, and
                    ' never for an Opened document.
                    e.CellElement.Enabled = uxDocsGridView.Rows(e.RowIndex).Cells("Select").Value
                    If cdoc.Opened Then
                        e.CellElement.Enabled = False
                    End If
            End Select

            ' For command cells that show an image, the button fill and border are hidden so only
            ' the image is drawn.
            If e.CellElement.GetType() Is GetType(GridCommandCellElement) Then
                Dim commandCell = TryCast(e.CellElement, GridCommandCellElement)

                Dim btn = CType(e.CellElement.Children(0), RadButtonElement)
                If commandCell IsNot Nothing AndAlso btn.Image IsNot Nothing Then
                    commandCell.CommandButton.ButtonFillElement.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
                    commandCell.CommandButton.BorderElement.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Checking a row that is not Opened moves editing straight into column 2, the type column, so
    ''' the user picks a type next.
    ''' </summary>
    Private Sub uxDocsGridView_CellEndEdit(sender As Object, e As GridViewCellEventArgs) Handles uxDocsGridView.CellEndEdit

        If e.ColumnIndex = 0 Then
            If e.Row.Cells(0).Value = True Then
                Dim cdoc As Models.Simplifile.Documents = TryCast(e.Row.DataBoundItem, Models.Simplifile.Documents)
                If Not cdoc.Opened Then
                    e.Row.Cells(2).BeginEdit()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs in two passes: any checked row without a type aborts everything before a single
    ''' download starts.
    ''' </summary>
    Private Sub uxDocsGridView_CommandCellClick(sender As Object, e As GridViewCellEventArgs) Handles uxDocsGridView.CommandCellClick
        Try
            '**** CHECK THAT ALL SELECTED DOCUMENTS ARE TYPED
            For row As Integer = 0 To uxDocsGridView.Rows.Count - 1
                If uxDocsGridView.Rows(row).Cells(0).Value = True AndAlso uxDocsGridView.Rows(row).Cells(2).Value = String.Empty Then
                    MessageBox.Show("All documents must have a type selected.", "Instrument Type Missing", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                End If
            Next

            '**** DOWNLOAD CLOUD DOCUMENTS
            For row As Integer = 0 To uxDocsGridView.Rows.Count - 1
                ' A ReadOnly checkbox cell marks an Opened document (see CellFormatting), so those
                ' rows are not downloaded again.
                If uxDocsGridView.Rows(row).Cells(0).Value = True AndAlso uxDocsGridView.Rows(row).Cells(0).ReadOnly = False Then
                    Dim DocName As String = uxDocsGridView.Rows(row).Cells(1).Value
                    Dim cleanFileNo As String = HelperFunctions.ValidFileName(FileNo)
                    ' In local mode nothing is downloaded; the handler only rebinds the grid.
                    If DocsInCloud = True Then
                        Dim cd As ccData = New ccData()
                        If cd IsNot Nothing Then
                            Dim doc As Models.Simplifile.Documents = TryCast(uxDocsGridView.Rows(row).DataBoundItem, Models.Simplifile.Documents)
                            If doc IsNot Nothing Then
                                cd.DownloadDocumentFromCloud(ClientNo, FileNo, doc.Id, DataPath + "ARCHIVE DOCUMENTS\" + cleanFileNo + "\Downloads\", DataPath)
                            End If
                        End If
                    End If
                End If
            Next

            uxDocsGridView.DataSource = Nothing
            uxDocsGridView.DataSource = allDocs
        Catch ex As Exception

        End Try
        uxDocsGridView.TableElement.Update(GridUINotifyAction.DataChanged)
    End Sub

    Private Sub AddDocumentsEPR_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LoadDocuments()
    End Sub

    ''' <summary>
    ''' A checked cell holds True, which is -1 in VB, so comparing with 0 finds any checked row.
    ''' </summary>
    Private Sub uxSubmitDocuments_Click(sender As Object, e As EventArgs) Handles uxSubmitDocuments.Click
        Dim isChecked As Boolean = False
        For Each dr As GridViewRowInfo In uxDocsGridView.Rows
            If dr.Cells(0).Value <> 0 Then
                isChecked = True
            End If
        Next
        If Not isChecked Then
            MessageBox.Show("No documents are checked...")
            Exit Sub
        End If

        Dim request = HttpWebRequest.Create(APIFunctions.MakeRequestPath("EPR/sendemailwithattachments"))
        request.Method = "POST"
        ' Timeout is in milliseconds, so this allows 60 seconds for the request.
        request.Timeout = 60000
        request.ContentType = "application/json"

        Dim EPRUploadDocumentRequest As New EPRSendDocumentsRequest
        EPRUploadDocumentRequest.orderID = OrderGuid
        ' Can open a modal upload form for each checked row that lacks a server id, before
        ' anything is posted.
        EPRUploadDocumentRequest.attachments = GetSelectedDocuments()
        EPRUploadDocumentRequest.propertyAddress = String.Empty
        EPRUploadDocumentRequest.senderEmailAddress = creds.userName
        EPRUploadDocumentRequest.CCMasterID = ccMasterId
        EPRUploadDocumentRequest.ClientID = clientId

        Dim serializer As New System.Web.Script.Serialization.JavaScriptSerializer()
        ' Attachments are base64 text inside the JSON, so the default length limit could be
        ' exceeded by large files.
        serializer.MaxJsonLength = Int32.MaxValue
        Dim json = serializer.Serialize(EPRUploadDocumentRequest)
        Dim bytes As Byte() = System.Text.Encoding.UTF8.GetBytes(json)
        ' The length is the UTF-8 byte count, not the string length, so it matches what is written
        ' to the stream.
        request.ContentLength = bytes.Length

        Try
            Using requestStream = request.GetRequestStream()
                requestStream.Write(bytes, 0, bytes.Length)
            End Using

            Dim response = request.GetResponse()
            Using reader As New System.IO.StreamReader(response.GetResponseStream())
                Dim res = reader.ReadToEnd()
                ' Only a body of exactly "true" counts as success; any other body, or an
                ' exception, reports failure.
                If res <> "true" Then
                    MsgBox("Document(s) submit Failed")
                Else
                    MsgBox("Document(s) submitted successfully")
                End If
            End Using
        Catch ex As Exception
            MsgBox("Document(s) submit Failed")
        End Try
        ' The form closes whether the submit succeeded or failed.
        Me.Close()
    End Sub

    ''' <summary>
    ''' In cloud mode docName is a document name passed to the API with clientId and ccMasterId;
    ''' otherwise it is a local path read from disk. Both results are returned as base64.
    ''' </summary>
    Private Function GetDocBytes(ByVal docName As String) As String
        If DocsInCloud Then
            Dim filebytes() As Byte = APIFunctions.GetDocumentBytes(docName, clientId, ccMasterId)
            Return Convert.ToBase64String(filebytes)
        Else
            Dim filebytes() As Byte = File.ReadAllBytes(docName)
            Return Convert.ToBase64String(filebytes)
        End If
    End Function

    ''' <summary>
    ''' Builds one attachment for each checked row, uploading rows without a server id first, so the
    ''' request carries server ids.
    ''' </summary>
    Private Function GetSelectedDocuments() As List(Of document)
        Dim documents As New List(Of document)
        For Each drCurrent As GridViewRowInfo In uxDocsGridView.Rows
            If drCurrent.Cells("Select").Value <> 0 Then
                Dim newdocument As New document()

                ' A DocumentId of 0 or less means the file is not yet on the server, so it is
                ' uploaded first and its new id is put in the grid cell the documentid is read from.
                If drCurrent.Cells(3).Value <= 0 Then
                    '***UPLOAD TO SERVER
                    Dim retVal As Long = UploadDocument(drCurrent.Cells(4).Value)
                    drCurrent.Cells("DocumentId").Value = retVal
                End If

                ' Cloud rows pass the display name to GetDocBytes, while local rows pass the full
                ' path from column 4.
                newdocument.docBytes = GetDocBytes(If(DocsInCloud, drCurrent.Cells("DocName").Value(), drCurrent.Cells(4).Value))
                newdocument.DocumentName = drCurrent.Cells("DocName").Value()
                newdocument.clientid = clientId
                newdocument.ccmasterid = ccMasterId
                newdocument.documentid = drCurrent.Cells("DocumentId").Value
                ' Left empty; the document name already carries the extension.
                newdocument.extn = String.Empty

                documents.Add(newdocument)
            End If
        Next
        Return documents
    End Function

#End Region

    'UPLOAD DOCUMENT DOCUMENTS
#Region "Upload Documents"
    ''' <summary>
    ''' Opens the browse dialog in this file's archive folder.
    ''' </summary>
    Private Sub uxUploadDocumentsButton_Click(sender As Object, e As EventArgs) Handles uxUploadDocumentsButton.Click
        HelperFunctions.DocumentsBrowse(OpenFileDialog1, DataPath + "Archive Documents\" + HelperFunctions.ValidFileName(FileNo))
    End Sub

    ''' <summary>
    ''' Adds each picked file unless its full path already appears in allDocs. The check ignores
    ''' case, so "C:\x\A.PDF" matches an existing "c:\x\a.pdf" and is skipped. New entries start
    ''' checked with Id 0, so submitting uploads them first. This dialog does not apply the TIF/PDF
    ''' filter.
    ''' </summary>
    Private Sub OpenFileDialog1_FileOk(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles OpenFileDialog1.FileOk
        For Each f As String In OpenFileDialog1.FileNames

            Dim found As Boolean = False
            For Each doc In allDocs
                If doc.FullName.ToUpper = f.ToUpper Then
                    found = True
                    Exit For
                End If
            Next

            If Not found Then
                Dim doc As New Models.Simplifile.Documents()
                doc.Selected = True
                doc.Name = Path.GetFileName(f)
                doc.FullName = f
                doc.Id = 0

                allDocs.Add(doc)

            End If
        Next

        uxDocsGridView.DataSource = Nothing
        uxDocsGridView.DataSource = allDocs
        uxDocsGridView.TableElement.Update(GridUINotifyAction.DataChanged)
        If allDocs.Count > 0 Then
            ' Makes the first row current so the grid has an active row after rebinding.
            uxDocsGridView.ChildRows(0).IsCurrent = True
        End If
        HelperFunctions.ResizeGridColumns(uxDocsGridView)
    End Sub
#End Region

#Region "Collaboration"

    ''' <summary>
    ''' The modal RadForm1 performs the upload itself. Afterwards the id is looked up by file name
    ''' whether or not the dialog uploaded anything. If the lookup throws, the error is shown and 0
    ''' is returned, and GetSelectedDocuments stores that 0 as the row's id.
    ''' </summary>
    Private Function UploadDocument(ByVal docName As String) As Long
        Dim retval As Long = 0
        Try
            Using rfdoc As New RadForm1
                rfdoc.creds = creds
                rfdoc.uploadDocumentFullName = docName
                rfdoc.ccMasterId = ccMasterId
                rfdoc.clientId = clientId
                rfdoc.ShowDialog()
            End Using

            retval = APIFunctions.GetDocumentIdByName(ClientNo, FileNo, Path.GetFileName(docName), creds.userName, creds.userPassword)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try


        Return retval
    End Function

#End Region

End Class
