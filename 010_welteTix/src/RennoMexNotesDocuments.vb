' Lets the user attach documents and type notes, then sends them to the partner named in the
' partner field. On load the form fills the grid with saved documents, and browsing adds files to
' the same list and rebinds the grid. On submit it walks the selected rows and uploads each
' document, or reuses its stored id. It collects the ids and passes them with the notes to one
' partner-specific method, which picks the endpoint and request shape. The caller must set args
' (at least three entries), creds, partner and the id fields before showing the form, because load
' and submit read them directly.
Imports welteTix.Models.Credentials
Imports System.ComponentModel
Imports System.Net
Imports System.Text
Imports System.Web.Script.Serialization
Imports System.IO
Imports welteTix.TalveRia
Imports Newtonsoft.Json
Imports Telerik.WinControls.UI

Public Class RennoMexNotesDocuments

    ''' <summary>
    ''' Index 0 is the client number and index 1 the file number, which is usually trimmed before
    ''' use. Index 2 is a base folder path that is joined directly to "Archive Documents\", so it
    ''' needs its own trailing separator.
    ''' </summary>
    Public args() As String
    ''' <summary>
    ''' Starts as Nothing and must be set before submit. The user name goes into every request as
    ''' the email id, and the password is used only for the document id lookup.
    ''' </summary>
    Public creds As LinkCredentials = Nothing
    Public ccMasterId As Long = 0
    Public clientId As Integer = 0
    ''' <summary>
    ''' When True, rows that already hold a document id in cell 3 reuse it instead of uploading
    ''' again. It is also passed to GetSavedDocuments at load.
    ''' </summary>
    Public docsInCloud As Boolean = False
    ''' <summary>
    ''' Backing list for the grid. It is replaced at load and again on each file-dialog
    ''' confirmation.
    ''' </summary>
    Private _docs As List(Of AttachDocuments) = New List(Of AttachDocuments)
    Public partner, orderNumber As String
    ''' <summary>
    ''' Sent only in the plant-action note request.
    ''' </summary>
    Public _closingDate As Date
    ''' <summary>
    ''' Forwarded only in the TitleWave-style request built by TitleWaveUploadDocs.
    ''' </summary>
    Public jwtToken As String
    Public investorsCounty As String

    Private Sub uxCancel_Click(sender As Object, e As EventArgs) Handles uxCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Grid cells are read by position. Cell 0 is the selection flag (non-zero means selected),
    ''' cell 1 the display name, cell 2 the full path handed to the upload, and cell 3 the stored
    ''' document id, where 0 means not uploaded yet. A row is deselected once its id is collected,
    ''' so a later submit does not send it again.
    ''' </summary>
    Private Sub uxSubmit_Click(sender As Object, e As EventArgs) Handles uxSubmit.Click
        Dim docs = New List(Of Long)
        Using New WaitCursor
            Try
                For Each row As GridViewRowInfo In uxAttachDocumentsGridView.Rows
                    If row.Cells(0).Value <> 0 Then
                        'If the partner is TitleWave do not submit .XML files
                        If partner = "TitleWave" AndAlso row.Cells(1).Value.ToString().EndsWith(".xml", StringComparison.OrdinalIgnoreCase) = True Then
                            MsgBox("TitleWave does not accept XML files. File - " & row.Cells(1).Value.ToString() & " will not be submitted.")
                            Continue For
                        End If
                        Dim id As Long = 0
                        If docsInCloud = True Then
                            If row.Cells(3).Value = 0 Then 'if document id is 0 then upload doc to cloud
                                ' UploadDocument returns 0 when it fails. The row is then
                                ' skipped and stays selected, and cell 3 stays 0, so the next
                                ' submit retries the upload.
                                id = UploadDocument(row.Cells(2).Value)
                                If id = 0 Then Continue For
                                docs.Add(id)
                                row.Cells(3).Value = id
                                row.Cells(0).Value = 0 'Deselect
                            Else 'if the document id is not 0 then use that id
                                id = CType(row.Cells(3).Value, Long)
                                docs.Add(id)
                                row.Cells(0).Value = 0 'Deselect
                            End If
                        Else
                            ' Outside cloud mode every selected row is uploaded, whatever cell 3
                            ' holds. Selecting the same row again therefore uploads it a second
                            ' time.
                            id = UploadDocument(row.Cells(2).Value)
                            If id = 0 Then Continue For
                            docs.Add(id)
                            row.Cells(3).Value = id 'getting id for use on other partners
                            row.Cells(0).Value = 0 'Deselect
                        End If
                    End If
                Next

                ' Notes alone or documents alone are enough. For example, if two rows are
                ' selected, both uploads return 0 and the notes are empty, the user gets this
                ' prompt and both rows stay selected.
                If docs.Count = 0 AndAlso String.IsNullOrEmpty(uxNotes.Text) Then
                    MessageBox.Show("Please enter Notes or upload documents")
                    Return
                End If

                ' Any partner value not matched here falls through to the generic endpoint. The
                ' Investors/SearchConnect branch closes the form whatever the reply; the other
                ' branches close only when the reply reports success.
                If partner = "TitleWave" Then
                    TitleWaveUploadDocs(docs)
                ElseIf partner = "WestcorTitleSearch" Then 'submit notes and docs for westcor
                    WestCorNoteDocs(docs)
                ElseIf partner = "Investors" OrElse partner = "SearchConnect" Then
                    InvestorsUploadNotesDocs(docs)
                    Me.Close()
                Else
                    JALROVIOUploadDocuments(docs)
                End If
            Catch ex As Exception
                ' Catches anything thrown by the uploads or the partner calls, including HTTP
                ' errors from GetResponse and conversion errors. The form stays open, and rows
                ' already uploaded keep their ids in cell 3.
                MessageBox.Show("Error submitting Notes and/or Documents." & vbCrLf & ex.Message)
            End Try
        End Using
    End Sub

    Private Sub InvestorsUploadNotesDocs(docs As List(Of Long))
        ' Json.NET serializes the anonymous object with property names exactly as written here, so
        ' their casing is what the endpoint receives.
        Dim req = New With {.emailAddress = creds.userName, .ClientID = clientId, .CCMasterID = ccMasterId, .comments = uxNotes.Text, .docList = docs, .TitleSearchID = orderNumber, .agentFileNumber = args(1), .county = investorsCounty}
        Dim json As String = JsonConvert.SerializeObject(req)
        Dim respJson As String = APIFunctions.CallBrariZaAPI(WebMethods.POSTMethod, "Client/TitleSearch/Investors/UpdateInvestorsSearch", json)
        Dim resp As GetInvestorsSearchResponse = JsonConvert.DeserializeObject(Of GetInvestorsSearchResponse)(respJson)
        If resp.success = True Then
            MsgBox("Order has been updated", vbInformation, "Update")
        Else
            MsgBox(resp.errorDescription, MsgBoxStyle.Critical, "Update")
        End If
    End Sub

    Private Sub JALROVIOUploadDocuments(docs As List(Of Long))
        Dim _request As WebRequest = Nothing
        ' This endpoint is called with a raw WebRequest and a 60-second timeout, instead of
        ' through CallBrariZaAPI.
        _request = WebRequest.Create(APIFunctions.MakeRequestPath("TelteNexApi/JALROVIONotesDocuments"))
        _request.Method = "POST"
        _request.Timeout = 60000
        _request.ContentType = "application/json"
        Dim NotesDocs As New JALROVIORequestSearchRequest
        NotesDocs.fileNo = args(1).Trim()
        NotesDocs.clientNo = args(0).Trim()
        NotesDocs.emailID = creds.userName
        NotesDocs.optionalDocumentStorageID = docs
        NotesDocs.Notes = uxNotes.Text
        Dim json As New JavaScriptSerializer
        ' The same serializer, with its raised limit, is reused below to deserialize the reply.
        json.MaxJsonLength = Integer.MaxValue 'to send large data
        Dim serailizeDatainstring As String = json.Serialize(NotesDocs)
        Dim buffer As Byte() = Encoding.UTF8.GetBytes(serailizeDatainstring)
        ' Content length is the UTF-8 byte count, not the string length, because multi-byte
        ' characters in the notes make the two differ.
        _request.ContentLength = buffer.Length
        Using dataStream As Stream = _request.GetRequestStream()
            dataStream.Write(buffer, 0, buffer.Length)
        End Using

        Dim objResponse As New JALROVIORequestSearchResponse
        ' GetResponse throws on a failing HTTP status, so that case reaches the handler in
        ' uxSubmit_Click instead of the success check below.
        Using reader As New StreamReader(_request.GetResponse().GetResponseStream())
            Dim responseJson As String = reader.ReadToEnd() ' get json string of response data
            objResponse = json.Deserialize(Of JALROVIORequestSearchResponse)(responseJson) ' convert json string to class object
        End Using
        If objResponse.success = True Then
            MessageBox.Show("Notes and/or documents submitted successfully")
            Me.Close()
        Else
            MessageBox.Show("Error submitting Notes and/or Documents." & vbCrLf & objResponse.ErrorMessage)
        End If
    End Sub

    ''' <summary>
    ''' Runs two independent steps. Non-empty notes go first as a plant action with event id 5, then
    ''' any documents are sent. If the note step fails it exits, so no documents are sent. Only the
    ''' document step closes the form, which means a notes-only submit shows the reply and leaves
    ''' the form open.
    ''' </summary>
    Private Sub WestCorNoteDocs(docs As List(Of Long))
        'code added to submit notes to plant action, 
        ' if notes are entered
        If Not String.IsNullOrEmpty(uxNotes.Text.Trim()) Then

            Dim infoFromUser As String = uxNotes.Text.Trim()
            If infoFromUser = String.Empty Then
                infoFromUser = "N/A"
            End If
            ' Nested inside the wait cursor already held by uxSubmit_Click.
            Using New WaitCursor
                Try
                    Dim _request As WebRequest = Net.WebRequest.Create(APIFunctions.MakeRequestPath("TitleSearch/WCSendPlantAction"))
                    _request.Method = "POST"
                    _request.Timeout = 60000
                    _request.ContentType = "application/json"
                    Dim req As New WCPlantActionRequest
                    req.orderID = orderNumber
                    req.eventID = 5
                    req.comments = infoFromUser
                    req.closingDate = _closingDate
                    req.updateRequestDate = Now()
                    req.emailID = creds.userName
                    req.plantAction = "Agent Note To Plant"
                    Dim json As New JavaScriptSerializer
                    json.MaxJsonLength = Integer.MaxValue 'to send large data
                    Dim serailizeDatainstring As String = json.Serialize(req)
                    Dim buffer As Byte() = Encoding.UTF8.GetBytes(serailizeDatainstring)
                    _request.ContentLength = buffer.Length
                    Using dataStream As Stream = _request.GetRequestStream()
                        dataStream.Write(buffer, 0, buffer.Length)
                    End Using

                    Dim resp As New PlantActionResp
                    Using reader As New StreamReader(_request.GetResponse().GetResponseStream())
                        Dim responseJson As String = reader.ReadToEnd()
                        resp = json.Deserialize(Of PlantActionResp)(responseJson)
                    End Using
                    If resp.success = False Then
                        MsgBox("Error submitting Notes/Documents: " & resp.errormessage, MsgBoxStyle.Critical, Me.Text)
                        Exit Sub
                    Else
                        MsgBox(resp.plantActionResponse, MsgBoxStyle.Information, Me.Text)
                    End If

                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                    Exit Sub
                End Try
            End Using

        End If

        'Submit Notes & Docs
        If docs.Count > 0 Then
            Dim request As WCRequestSearchByFileNo = New WCRequestSearchByFileNo
            request.ClientNo = args(0)
            request.FileNo = args(1)
            request.optionalDocumentStorageID = docs
            ' CInt throws if the order number is not numeric. This is outside the inner Try, so
            ' the error is reported by uxSubmit_Click.
            request.ccorderID = CInt(orderNumber)
            request.emailID = creds.userName

            Dim serializer As JavaScriptSerializer = New JavaScriptSerializer With {.MaxJsonLength = Int32.MaxValue}
            Dim objResponse As Response = serializer.Deserialize(Of Response)(APIFunctions.CallBrariZaAPI(WebMethods.POSTMethod, "TitleSearch/WCSubmitDocuments", serializer.Serialize(request)))
            If objResponse.success = False Then
                MsgBox("Error submitting Documents - " & objResponse.ErrorMessage, MsgBoxStyle.Critical, Me.Text)
            Else
                MsgBox("Notes/Documents submitted successfully", MsgBoxStyle.Information, Me.Text)
                Me.Close()
            End If
        End If

    End Sub

    Private Sub TitleWaveUploadDocs(docs As List(Of Long))
        Dim req As New TWNotesDocumentsRequest
        req.FileNo = args(1).Trim()
        req.ClientNo = args(0).Trim()
        req.emailID = creds.userName
        ' CShort throws an OverflowException when clientId is above 32767. That error surfaces
        ' through the Catch block in uxSubmit_Click.
        req.ClientID = CShort(clientId)
        req.docs = docs
        req.Notes = uxNotes.Text
        req.orderID = orderNumber
        req.jwtToken = jwtToken

        Dim response As Response = JsonConvert.DeserializeObject(Of Response)(APIFunctions.CallBrariZaAPI(WebMethods.POSTMethod, "Title/TitleWave/JWT/NotesDocuments", JsonConvert.SerializeObject(req)))
        If response.success = True Then
            MessageBox.Show("Notes and/or documents submitted successfully")
            Me.Close()
        Else
            MessageBox.Show("Error submitting Notes and/or Documents." & vbCrLf & response.ErrorMessage)
        End If

    End Sub

    ''' <summary>
    ''' Shows the upload form modally for one path and ignores its outcome. The id is then looked up
    ''' by the bare file name, without its folder, under the client and file numbers. Any exception
    ''' in either step is shown and 0 is returned, which callers treat as "skip this row".
    ''' </summary>
    Private Function UploadDocument(docName As String) As Long
        Dim docId As Long = 0
        Try
            Using s As New RadForm1
                s.creds = creds
                s.uploadDocumentFullName = docName
                s.ccMasterId = ccMasterId
                s.clientId = clientId
                s.ShowDialog()
            End Using

            docId = APIFunctions.GetDocumentIdByName(args(0), args(1).Trim(), Path.GetFileName(docName), creds.userName, creds.userPassword)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        Return docId
    End Function

    Private Sub uxUploadDocumentsButton_Click(sender As Object, e As EventArgs) Handles uxUploadDocumentsButton.Click
        ' Opens the file dialog under the base path, "Archive Documents\" and the file number
        ' after ValidFileName. For example, args(2) = "C:\Data\" with file number " 123 " starts
        ' in C:\Data\Archive Documents\ followed by ValidFileName("123").
        HelperFunctions.DocumentsBrowse(OpenFileDialog1, args(2) & "Archive Documents\" & HelperFunctions.ValidFileName(args(1).Trim()))
    End Sub

    Private Sub OpenFileDialog1_FileOk(sender As Object, e As CancelEventArgs) Handles OpenFileDialog1.FileOk
        ' The current list goes into DocumentsSelected and the result replaces it. A List(Of T)
        ' raises no change notifications, so the grid is reset to Nothing and bound again to show
        ' the new rows.
        _docs = HelperFunctions.DocumentsSelected(OpenFileDialog1, _docs)
        uxAttachDocumentsGridView.AutoGenerateColumns = False
        uxAttachDocumentsGridView.DataSource = Nothing
        uxAttachDocumentsGridView.DataSource = _docs
        ' ChildRows(0) exists only when the list has items, so the current row is set only in that
        ' case.
        If _docs.Count > 0 Then
            uxAttachDocumentsGridView.ChildRows(0).IsCurrent = True
        End If
        HelperFunctions.ResizeGridColumns(uxAttachDocumentsGridView)
    End Sub

    Private Sub RennoMexNotesDocuments_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' The warning label is shown only for this partner, the same one whose XML files are
        ' skipped on submit.
        If partner = "TitleWave" Then
            lblWarning.Visible = True
        End If
        Using New WaitCursor
            ' GetSavedDocuments receives the grid itself along with the cloud flag, and returns
            ' the list that becomes the form's backing list.
            _docs = HelperFunctions.GetSavedDocuments(clientId, ccMasterId, args(2), args(1).Trim(), docsInCloud, uxAttachDocumentsGridView)
        End Using
    End Sub

    ''' <summary>
    ''' Telerik grid cell elements are reused across columns while scrolling. Image settings applied
    ''' for the name column are therefore cleared locally on every other cell, or stale icons would
    ''' appear in the wrong columns.
    ''' </summary>
    Private Sub uxAttachDocumentsGridView_CellFormatting(sender As Object, e As Telerik.WinControls.UI.CellFormattingEventArgs) Handles uxAttachDocumentsGridView.CellFormatting
        If e.Column.Name = "DocName" Then
            Dim extension As String = Path.GetExtension(e.CellElement.Text)
            ' Path.GetExtension returns an empty string for names without an extension, so those
            ' names all share the "." key. For example, "report" gives "" and then ".", while
            ' "a.pdf" keeps ".pdf".
            If extension.IndexOf(".") = -1 Then
                extension = "." & extension
            End If
            ' Icons are cached per extension in ImageList1, so each extension's system icon is
            ' fetched only once.
            If Not ImageList1.Images.ContainsKey(extension) Then 'if extension is not in imagelist then add it
                ImageList1.Images.Add(extension, IconClass.GetSmallIconFromExtension(extension).ToBitmap)
            End If
            e.CellElement.Image = ImageList1.Images(extension)
            e.CellElement.ImageAlignment = ContentAlignment.MiddleLeft
            e.CellElement.TextImageRelation = TextImageRelation.ImageBeforeText
        Else
            e.CellElement.ResetValue(Telerik.WinControls.UI.LightVisualElement.ImageProperty, Telerik.WinControls.ValueResetFlags.Local)
            e.CellElement.ResetValue(Telerik.WinControls.UI.LightVisualElement.ImageAlignmentProperty, Telerik.WinControls.ValueResetFlags.Local)
            e.CellElement.ResetValue(Telerik.WinControls.UI.LightVisualElement.TextImageRelationProperty, Telerik.WinControls.ValueResetFlags.Local)
        End If
    End Sub
End Class
