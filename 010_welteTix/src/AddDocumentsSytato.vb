' Builds a document list for one order and sends the checked documents to the Sytato order
' gateway. LoadDocuments runs when the form loads. It reads the list either from the order's
' ARCHIVE DOCUMENTS folder or from the Docs.dat list in that folder, then binds it to
' uxDocsGridView. The caller must set the public fields, such as DataPath, FileNo, DocsInCloud,
' creds and OrderGuid, before the form is shown. Files picked through the open-file dialog are
' appended to the same allDocs list. On submit, each checked row becomes one JSON POST. A row with
' no document ID is first uploaded through RadForm1 so its ID can be looked up by file name.
Imports welteTix.Models.Simplifile
Imports Telerik.WinControls
Imports Telerik.WinControls.UI
Imports welteTix.Models.Credentials

''' <summary>
''' Dialog that lists an order's TIFF and PDF documents, lets the user check them and submits each
''' checked one to the Sytato order gateway, uploading it to storage first when it has no document
''' ID.
''' </summary>
Public Class AddDocumentsSytato
    ' get the file path for DataPath
    Public DataPath As String = String.Empty
    ' get the file # for the unit we are entering data
    Public FileNo As String = String.Empty
    ' get the client #
    Public ClientNo As String = String.Empty
    ' boolean will tell us if we are working with documents in the cloud or locally
    Public DocsInCloud As Boolean = False
    ' get order guid
    Public OrderGuid As String
    ' list to hold the documents
    Dim allDocs As New List(Of Models.Simplifile.Documents)
    ' get the client ID
    Public clientId As Integer = 0
    ' get the ccMasterId
    Public ccMasterId As Long = 0
    ' get stored collab credentials
    Public credsCollab As StoredCredentialResponse = Nothing
    ' stored credentials used to retrieve documents
    Public creds As LinkCredentials = Nothing

    ''' <summary>
    ''' Fills allDocs and binds it to the grid. In local mode it scans the order folder on disk. In
    ''' cloud mode it calls GetUploadDocumentsList and then parses Docs.dat from the same folder.
    ''' Only .TIF, .TIFF and .PDF entries are kept in either mode.
    ''' </summary>
    Private Sub LoadDocuments()
        ' load the documents
        Try

            ' Clearing first means a second load does not add duplicate rows to the shared list.
            allDocs.Clear()

            Dim path As String = ValidFileName(FileNo)

            If DocsInCloud = False Then
                ' DataPath is joined with no separator, so it has to end in a backslash. For
                ' example, "C:\Data\" with FileNo 123 gives "C:\Data\ARCHIVE DOCUMENTS\" followed
                ' by ValidFileName("123").
                Dim workPath As String = DataPath & "ARCHIVE DOCUMENTS\" & path

                If System.IO.Directory.Exists(workPath) Then

                    Dim dir As New System.IO.DirectoryInfo(workPath)

                    Dim files As System.IO.FileInfo() = dir.GetFiles("*.*")

                    If files.Count <> 0 Then
                        For Each fInfo As System.IO.FileInfo In files
                            Dim ext As String = System.IO.Path.GetExtension(fInfo.FullName).ToUpper
                            ' The extension is upper-cased first, so "scan.pdf" and "SCAN.PDF"
                            ' both pass, while "notes.docx" is dropped.
                            If ext = ".TIF" OrElse ext = ".TIFF" OrElse ext = ".PDF" Then
                                Dim form As New Models.Simplifile.Documents
                                form.Name = fInfo.Name
                                form.FullName = workPath & "\" & form.Name
                                form.CreateDate = fInfo.LastWriteTime
                                form.Selected = False
                                form.Type = String.Empty
                                ' Local files start with Id 0, which means they have no stored
                                ' document ID yet.
                                form.Id = 0

                                allDocs.Add(form)
                            End If
                        Next fInfo
                    End If
                End If
            Else
                Dim cDta As New ccData()

                Call cDta.GetUploadDocumentsList(ClientNo, FileNo, DataPath)

                If System.IO.File.Exists(DataPath & "ARCHIVE DOCUMENTS\" & path & "\Docs.dat") Then
                    Using parser As New Microsoft.VisualBasic.FileIO.TextFieldParser(DataPath & "ARCHIVE DOCUMENTS\" & path & "\Docs.dat")
                        parser.TextFieldType = Microsoft.VisualBasic.FileIO.FieldType.Delimited
                        parser.SetDelimiters(",")

                        While Not parser.EndOfData
                            Try
                                Dim allData As String() = parser.ReadFields()
                                Dim f As String
                                Dim form As New Models.Simplifile.Documents
                                Dim i As Integer = 0
                                ' Fields are assigned by position: first Name, second Id, third
                                ' CreateDate. Fields after the third are ignored, and missing ones
                                ' leave their defaults. For example, the line "deed.pdf,1234"
                                ' gives Name deed.pdf and Id 1234, with CreateDate left unset. Id
                                ' and CreateDate are converted implicitly from the text.
                                For Each f In allData
                                    i += 1
                                    Select Case i
                                        Case 1
                                            form.Name = f
                                        Case 2
                                            form.Id = f
                                        Case 3
                                            form.CreateDate = f
                                    End Select
                                Next f

                                form.Selected = False
                                form.Type = String.Empty
                                ' Cloud entries point into the Downloads subfolder, the same
                                ' folder that CommandCellClick downloads into.
                                form.FullName = DataPath & "ARCHIVE DOCUMENTS\" & path & "\Downloads\" & form.Name

                                Dim ext As String = System.IO.Path.GetExtension(form.Name).ToUpper

                                ' The extension filter runs after parsing, so Docs.dat rows for
                                ' other file types are read but never listed.
                                If ext = ".TIF" OrElse ext = ".TIFF" OrElse ext = ".PDF" Then
                                    allDocs.Add(form)
                                End If

                            Catch ex As Microsoft.VisualBasic.FileIO.MalformedLineException
                                ' Only a MalformedLineException is handled per line, so one bad
                                ' line is reported and the loop moves on to the next line.
                                MsgBox("Line " & ex.Message & "is not valid and will be skipped.")
                            End Try
                        End While
                    End Using
                End If

                ' Only the cloud list is sorted by name. The local list stays in the order
                ' GetFiles returned it.
                allDocs = (From d In allDocs Select d Order By d.Name).ToList
            End If

            uxDocsGridView.Columns(1).MinWidth = 90
            ' Setting DataSource to Nothing first forces a rebind even when the list is the same
            ' object as before.
            uxDocsGridView.DataSource = Nothing
            uxDocsGridView.DataSource = allDocs
            ResizeGridColumns(uxDocsGridView)
        Catch ex As Exception

        End Try

        ' This sits outside the Try, so the grid is refreshed even when loading failed.
        uxDocsGridView.TableElement.Update(GridUINotifyAction.StateChanged)
    End Sub

    Private Sub uxDocsGridView_ValueChanged(sender As Object, e As EventArgs) Handles uxDocsGridView.ValueChanged
        ' for the radgridview we have to do this for the check boxes to check immediately, otherwise we have to 
        ' click and then click off of the check box for it to register
        Try
            ' Calling EndEdit commits the checkbox value right away, so the Select cell reads its
            ' new value without the user leaving the cell.
            If TypeOf uxDocsGridView.ActiveEditor Is RadCheckBoxEditor Then
                Me.uxDocsGridView.EndEdit()
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub uxDocsGridView_CellEditorInitialized(sender As Object, e As Telerik.WinControls.UI.GridViewCellEventArgs) Handles uxDocsGridView.CellEditorInitialized
        ' adjust width of combobox dropdown to account for longest data
        If e.Column.Name = "DocType" Then
            Dim editorElement As RadDropDownListEditorElement = _
               DirectCast(DirectCast(Me.uxDocsGridView.ActiveEditor, RadDropDownListEditor).EditorElement, RadDropDownListEditorElement)
            ' The handler is removed before it is added, so initializing the editor again never
            ' attaches it twice.
            RemoveHandler editorElement.PopupOpening, AddressOf AdjustWidth_PopupOpened
            AddHandler editorElement.PopupOpening, AddressOf AdjustWidth_PopupOpened
        End If

    End Sub

    ''' <summary>
    ''' Measures the text of each visible list item and widens the popup to the widest one plus 20
    ''' pixels. For example, a widest item of 130 pixels gives a minimum width of 150.
    ''' </summary>
    Private Sub AdjustWidth_PopupOpened(sender As Object, e As EventArgs)
        Try
            Dim combo As RadDropDownListEditorElement = DirectCast(sender, RadDropDownListEditorElement)
            Dim maxWidth As Integer = 0
            Dim ddl As DefaultListControlStackContainer = DirectCast(combo.ListElement.Children(0), DefaultListControlStackContainer)
            For Each item As RadListVisualItem In ddl.Children
                Dim param As New Telerik.WinControls.Primitives.TextParams()
                param.text = item.Text
                If item.GetTextSize(param).Width > maxWidth Then
                    maxWidth = item.GetTextSize(param).ToSize().Width
                End If
            Next

            combo.Popup.MinimumSize = New Size(maxWidth + 20, 20)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub uxDocsGridView_CellFormatting(sender As Object, e As CellFormattingEventArgs) Handles uxDocsGridView.CellFormatting
        ' set formatting on cells
        Try
            ' If the row is not bound to a Documents object, doc is Nothing. The next line then
            ' throws, and the cell keeps its default formatting.
            Dim doc As Models.Simplifile.Documents = TryCast(e.Row.DataBoundItem, Models.Simplifile.Documents)

            ' Cells of opened documents are read-only. CommandCellClick checks this flag on column
            ' 0 to skip those rows.
            uxDocsGridView.Rows(e.RowIndex).Cells(e.ColumnIndex).ReadOnly = doc.Opened

            Select Case e.Column.Name.ToLower
                Case "select"
                    e.CellElement.Enabled = Not doc.Opened
                Case "docname"
                    ' Icons are cached in ImageList1, keyed by extension, so each extension is
                    ' looked up only once. A name with no extension gives "", which becomes the
                    ' key ".".
                    Dim ext As String = System.IO.Path.GetExtension(e.CellElement.Text)
                    If ext.IndexOf(".") = -1 Then
                        ext = "." & ext
                    End If
                    If Not ImageList1.Images.ContainsKey(ext) Then
                        ImageList1.Images.Add(ext, IconClass.GetSmallIconFromExtension(ext).ToBitmap)
                    End If

                    CType(e.CellElement, Telerik.WinControls.UI.LightVisualElement).Image = ImageList1.Images(ext)
                    CType(e.CellElement, Telerik.WinControls.UI.LightVisualElement).ImageAlignment = ContentAlignment.MiddleLeft
                    CType(e.CellElement, Telerik.WinControls.UI.LightVisualElement).TextImageRelation = TextImageRelation.ImageBeforeText
                Case "upload"
                    ' The upload button is enabled only while that row's Select box is checked and
                    ' the document is not opened.
                    e.CellElement.Enabled = CBool(uxDocsGridView.Rows(e.RowIndex).Cells("Select").Value)
                    If doc.Opened = True Then
                        e.CellElement.Enabled = False
                    End If

            End Select

            ' The type is compared exactly, so subclasses of GridCommandCellElement are not
            ' restyled.
            If e.CellElement.GetType() = GetType(GridCommandCellElement) Then
                Dim cmdCell As GridCommandCellElement = CType(e.CellElement, GridCommandCellElement)

                ' Command buttons that carry an image lose their fill and border, so only the
                ' image is shown.
                If cmdCell IsNot Nothing AndAlso CType(e.CellElement.Children(0), RadButtonElement).Image IsNot Nothing Then
                    cmdCell.CommandButton.ButtonFillElement.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
                    cmdCell.CommandButton.BorderElement.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' For each checked row that is not read-only, in cloud mode, the document is downloaded by its
    ''' Id into the order's Downloads folder. Afterwards the grid is unbound and allDocs is replaced
    ''' with an empty list.
    ''' </summary>
    Private Sub uxDocsGridView_CommandCellClick(sender As Object, e As GridViewCellEventArgs) Handles uxDocsGridView.CommandCellClick
        ' handle the upload click event

        Try
            Dim rowITerator As Integer = 0

            For rowITerator = 0 To uxDocsGridView.Rows.Count - 1
                ' Column 0 is the checkbox column, and its ReadOnly flag is set from Opened in
                ' CellFormatting.
                If uxDocsGridView.Rows(rowITerator).Cells(0).Value = True Then
                    If uxDocsGridView.Rows(rowITerator).Cells(0).ReadOnly = False Then
                        Dim document As String = CType(uxDocsGridView.Rows(rowITerator).Cells(1).Value, String)

                        Dim path As String = ValidFileName(FileNo)

                        ' if we have docs in the cloud download them
                        If DocsInCloud = True Then
                            Dim cDta As New ccData()

                            If cDta IsNot Nothing Then

                                Dim doc = TryCast(uxDocsGridView.Rows(rowITerator).DataBoundItem, Models.Simplifile.Documents)

                                If doc IsNot Nothing Then
                                    cDta.DownloadDocumentFromCloud(ClientNo, FileNo, doc.Id, DataPath & "ARCHIVE DOCUMENTS\" & path & "\Downloads\", DataPath)
                                End If
                            End If
                        End If
                    End If

                End If
            Next
            uxDocsGridView.DataSource = Nothing
            allDocs = New List(Of Models.Simplifile.Documents)()
        Catch ex As Exception

        End Try
        uxDocsGridView.TableElement.Update(GridUINotifyAction.StateChanged)
    End Sub

    ''' <summary>
    ''' The list is loaded here, which is why the public fields must already be set before the form
    ''' opens.
    ''' </summary>
    Private Sub AddDocumentsSytato_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LoadDocuments()
    End Sub

    Private Sub uxSubmitDocuments_Click(sender As Object, e As EventArgs) Handles uxSubmitDocuments.Click

        ' check to see if any documents are actually checked
        Dim noneSelected As Boolean = False
        ' noneSelected becomes True as soon as any row is checked. The message is shown only when
        ' it stays False.
        For Each row In uxDocsGridView.Rows
            ' The Value is compared late-bound. A checked True converts to -1, which is not 0. An
            ' unchecked False or an empty Nothing both compare equal to 0.
            If row.Cells(0).Value <> 0 Then
                noneSelected = True
            End If
        Next
        If noneSelected = False Then
            MessageBox.Show("No documents are checked...")
            Exit Sub
        End If

        ' for each document checked call the add document API
        For Each row In uxDocsGridView.Rows
            If row.Cells(0).Value <> 0 Then
                ' get the row at that index for the documents list
                Dim doc = TryCast(row.DataBoundItem, Models.Simplifile.Documents)

                Dim httpRequest As System.Net.WebRequest = Net.HttpWebRequest.Create(APIFunctions.MakeRequestPath("Title/Sytato/UpdateOrderDocuments"))

                httpRequest.Method = "POST"
                ' The timeout is in milliseconds, so 60000 is one minute per row's request.
                httpRequest.Timeout = 60000 ' Timeout is 60 seconds, 10 is min
                httpRequest.ContentType = "application/json"
                Dim request As New SytatoUpdateOrderDocumentRequest

                With request
                    .emailAddress = creds.userName
                    .ClientID = clientId
                    .ccMasterID = ccMasterId
                    .OrderGuid = OrderGuid

                    ' A nonzero value in column 4 is used as the existing document ID. Otherwise
                    ' the file is uploaded first. If that upload or lookup fails, UploadDocument
                    ' returns 0, and 0 is what gets sent.
                    If row.Cells(4).Value <> 0 Then
                        .docID = CLng(row.Cells(4).Value)
                    Else
                        ' upload the document if not uploaded already, and get the document ID
                        .docID = UploadDocument(doc.FullName)
                    End If

                    ' Every submitted document gets the same fixed type.
                    .docType = "Customer Hidden"
                End With

                Dim json As System.Web.Script.Serialization.JavaScriptSerializer = New System.Web.Script.Serialization.JavaScriptSerializer()
                ' Serialize the request into JSON text
                json.MaxJsonLength = Int32.MaxValue
                ' MaxJsonLength is raised before Serialize, so a large request is not rejected by
                ' the serializer's default length limit.
                Dim requestJsonString As String = json.Serialize(request)

                ' Convert JSON into Byte array
                Dim byteArray() As Byte = System.Text.Encoding.UTF8.GetBytes(requestJsonString)

                ' Assign ContentLength of Byte Array
                httpRequest.ContentLength = byteArray.Length

                Try
                    ' Get the request Stream
                    Using dataStream As IO.Stream = httpRequest.GetRequestStream()
                        dataStream.Write(byteArray, 0, byteArray.Length)
                    End Using

                    ' Get the response for the webRequest, and return
                    Using reader As New System.IO.StreamReader(httpRequest.GetResponse().GetResponseStream())
                        Dim responseJsonString As String = reader.ReadToEnd()
                        ' Convert JSON into a Response object and check the IsSuccess property
                        Dim Response As Response = json.Deserialize(Of Response)(responseJsonString)

                        ' Each row shows its own message box. Continue For only skips the success
                        ' message, and both branches go on to the next row.
                        If Response.success = False Then
                            MsgBox("Response from Orders Gateway " & Environment.NewLine & responseJsonString)
                            Continue For
                        Else
                            MsgBox("Document(s) submitted successfully")
                        End If
                    End Using
                Catch ex As Exception
                    ' A call that fails (an error status or no connection) is shown the same way and
                    ' the loop moves on to the next row.
                    MsgBox("Response from Orders Gateway " & Environment.NewLine & ex.Message)
                End Try

            End If
        Next

        ' The form closes after every checked row has been tried, whatever each row's result was.
        Me.Close()
    End Sub

    Private Sub uxUploadDocumentsButton_Click(sender As Object, e As EventArgs) Handles uxUploadDocumentsButton.Click
        ' The browse starts in the same order folder that LoadDocuments scans.
        Call DocumentsBrowse(OpenFileDialog1, DataPath & "Archive Documents\" & ValidFileName(FileNo))
    End Sub


    Private Sub OpenFileDialog1_FileOk(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles OpenFileDialog1.FileOk

        ' Duplicates are found by comparing full paths without regard to case. For example,
        ' "C:\A\Deed.PDF" matches an existing "c:\a\deed.pdf" and is not added again.
        For Each file As String In OpenFileDialog1.FileNames

            ' see if file has already been uploaded
            Dim isUploaded As Boolean = False
            For Each doc As Models.Simplifile.Documents In allDocs
                If doc.FullName.ToUpper = file.ToUpper Then
                    isUploaded = True
                    Exit For
                End If
            Next

            If Not isUploaded Then
                Dim d As New Models.Simplifile.Documents
                ' New picks are marked selected and start with Id 0, which means no stored
                ' document ID yet.
                d.Selected = True
                d.Name = System.IO.Path.GetFileName(file)
                d.FullName = file
                d.Id = 0
                allDocs.Add(d)
            End If
        Next

        uxDocsGridView.DataSource = Nothing
        uxDocsGridView.DataSource = allDocs
        uxDocsGridView.TableElement.Update(GridUINotifyAction.StateChanged)
        If allDocs.Count > 0 Then
            ' Making the first row current gives the grid a current row after the rebind.
            uxDocsGridView.ChildRows(0).IsCurrent = True
        End If
        ResizeGridColumns(uxDocsGridView)
    End Sub

    ''' <summary>
    ''' Shows RadForm1 modally with the credentials and the file path, then looks up the new
    ''' document's ID. Any exception is shown to the user, and the function returns 0.
    ''' </summary>
    Private Function UploadDocument(ByVal docName As String) As Long
        ' open the upload to cloud form and set some values
        Dim docId As Long = 0
        Try
            Using form As New RadForm1
                form.creds = creds
                form.uploadDocumentFullName = docName
                form.ccMasterId = ccMasterId
                form.clientId = clientId
                form.ShowDialog()
            End Using

            ' The lookup uses only the file name. For example, "C:\x\deed.pdf" is searched for as
            ' "deed.pdf" under this client and file number.
            docId = APIFunctions.GetDocumentIdByName(ClientNo, FileNo, System.IO.Path.GetFileName(docName), creds.userName, creds.userPassword)

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

        Return docId

    End Function

End Class
