' Shows the Order Express request history for one order, compares a picked update with the file,
' and sends notes and documents back to that order. On load, the request list is fetched with a
' GET keyed by TitlePlantRequestID, and the file's saved documents are loaded into the documents
' list. View deserializes the chosen row's content and opens it in the differences dialog. Send
' walks the ticked document rows and uploads any that are not stored yet through the upload
' dialog. It then posts the notes and document ids, and closes the form only when the service
' reports success. The public fields must be set before the form is shown.
Imports System.Web.Script.Serialization
Imports Telerik.WinControls.UI

''' <summary>
''' The updates of one Order Express order, TitlePlantRequestID. The requests on record for the
''' order are listed, and the one picked opens in OrderExpressDifferences against the file as an
''' order update. Notes, with the documents ticked below them, go back to the order. With AddNotes
''' (the title search screen) only the notes and documents show.
''' </summary>
Partial Public Class OrderExpressUpdates
    Inherits Telerik.WinControls.UI.RadForm

    ''' <summary>
    ''' args(2) is used as the data path on load and on View, so args needs at least three items.
    ''' </summary>
    Public args As String()
    Public dbEngine As DbRoutines = Nothing
    Public fileNo As String = String.Empty
    ''' <summary>
    ''' Used as the query value for the request list and as the order key in the notes request.
    ''' </summary>
    Public TitlePlantRequestID As Long = 0
    Public clientId As Integer = 0
    Public ccMasterId As Long = 0
    Public docsInCloud As Boolean = False
    ''' <summary>
    ''' creds.userName is read on View and Send, so it must be set before either button is used.
    ''' </summary>
    Public creds As Models.Credentials.LinkCredentials = Nothing
    Public AddNotes As Boolean = False
    Public partner As String = String.Empty

    ''' <summary>
    ''' Filled with the saved documents on load; files the user adds are merged into this same list.
    ''' </summary>
    Private documents As New List(Of AttachDocuments)

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub OrderExpressUpdates_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' An empty partner falls back to the default name. For example, partner "" with file "123"
        ' gives "Services Gateway - Order Express Updates - 123".
        Text = "Services Gateway - " & If(partner = String.Empty, "Order Express", partner) & " Updates - " & fileNo
        uxUpdatesGrid.Visible = Not AddNotes
        uxViewUpdate.Visible = Not AddNotes
        Using New WaitCursor
            Try
                ' In AddNotes mode the request list is never fetched; only the documents load.
                If Not AddNotes Then
                    Dim request As Net.WebRequest = Net.WebRequest.Create(APIFunctions.MakeRequestPath("TitlePlant/GetRequestContentByTitlePlantRequestID") & "?titlePlantRequestID=" & TitlePlantRequestID)
                    request.Method = "GET"
                    request.Timeout = 60000
                    ' The length limit is raised so a long response is not rejected by the
                    ' serializer's default limit.
                    Dim js As New JavaScriptSerializer With {.MaxJsonLength = Integer.MaxValue}
                    Using reader As New IO.StreamReader(request.GetResponse.GetResponseStream)
                        uxUpdatesGrid.DataSource = js.Deserialize(Of List(Of tblTitlePlantRequestContent))(reader.ReadToEnd)
                    End Using
                End If
                ' Both loads share one Try, so a failed request fetch also skips loading the
                ' documents.
                documents = HelperFunctions.GetSavedDocuments(clientId, ccMasterId, args(2), fileNo, docsInCloud, uxDocumentsGrid)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' The picked request's content is read as the order update (OrderExpressUpdateDiff) and
    ''' compared with the file in OrderExpressDifferences.
    ''' </summary>
    Private Sub uxViewUpdate_Click(sender As Object, e As EventArgs) Handles uxViewUpdate.Click
        If uxUpdatesGrid.CurrentRow Is Nothing Then Return
        Dim content As tblTitlePlantRequestContent = TryCast(uxUpdatesGrid.CurrentRow.DataBoundItem, tblTitlePlantRequestContent)
        ' A row without content has nothing to compare, so the click does nothing.
        If content Is Nothing OrElse content.RequestContent = String.Empty Then Return
        Try
            Using diffs As New OrderExpressDifferences
                diffs.fileNo = fileNo
                diffs.dataPath = args(2)
                diffs.dbEngine = dbEngine
                diffs.entCCMaster = New CcMasterDAL(args(2), dbEngine).GetRecord(fileNo)
                diffs.UpdateDifferences = New JavaScriptSerializer().Deserialize(Of OrderExpressUpdateDiff)(content.RequestContent)
                diffs.userName = creds.userName
                diffs.AlreadyExists = True
                diffs.ShowDialog()
            End Using
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub uxAddDocuments_Click(sender As Object, e As EventArgs) Handles uxAddDocuments.Click
        OpenFileDialog1.FileName = String.Empty
        OpenFileDialog1.Multiselect = True
        ' A cancelled dialog leaves the list and grid unchanged.
        If OpenFileDialog1.ShowDialog() <> DialogResult.OK Then Return
        documents = HelperFunctions.DocumentsSelected(OpenFileDialog1, documents)
        ' Clearing DataSource first makes the grid rebind to the same list instance.
        uxDocumentsGrid.DataSource = Nothing
        uxDocumentsGrid.DataSource = documents
    End Sub

    ''' <summary>
    ''' Sends the notes and the ticked documents to the order; a document not stored yet is
    ''' uploaded to the file first. Nothing is sent when both are empty. The form closes once the
    ''' service has taken them.
    ''' </summary>
    Private Sub uxSend_Click(sender As Object, e As EventArgs) Handles uxSend.Click
        Dim notesDocs As New TitlePlantAddNotesDocsRequest With {.Notes = uxNotes.Text.Trim, .TitlePlantRequestID = TitlePlantRequestID, .emailID = creds.userName, .docStorageID = New List(Of Long)}
        Using New WaitCursor
            Try
                For Each row As GridViewRowInfo In uxDocumentsGrid.Rows
                    ' A Selected value of 0 means the row is unticked and is left out.
                    If row.Cells("Selected").Value = 0 Then Continue For
                    Dim doc As AttachDocuments = row.DataBoundItem
                    ' Id 0 marks a file not stored yet. The id returned by the upload is kept on
                    ' the item, so a retried send reuses it. An id of 0 or less after the upload
                    ' is not attached.
                    If doc.DocumentId = 0 Then doc.DocumentId = UploadDocument(doc.Path)
                    If doc.DocumentId > 0 Then notesDocs.docStorageID.Add(doc.DocumentId)
                Next
                ' Notes that are blank after trimming, with no ticked documents, send nothing and
                ' leave the form open.
                If notesDocs.Notes = String.Empty AndAlso notesDocs.docStorageID.Count = 0 Then Return

                Dim js As New JavaScriptSerializer With {.MaxJsonLength = Integer.MaxValue}
                ' The length is taken from the UTF-8 bytes, so ContentLength matches the bytes
                ' written rather than the character count.
                Dim body As Byte() = System.Text.Encoding.UTF8.GetBytes(js.Serialize(notesDocs))
                Dim request As Net.WebRequest = Net.WebRequest.Create(APIFunctions.MakeRequestPath("TitlePlant/AddNotesDocs"))
                request.Method = "POST"
                request.Timeout = 60000
                request.ContentType = "application/json"
                request.ContentLength = body.Length
                Using requestStream As IO.Stream = request.GetRequestStream()
                    requestStream.Write(body, 0, body.Length)
                End Using
                Dim result As Resp
                Using reader As New IO.StreamReader(request.GetResponse.GetResponseStream)
                    result = js.Deserialize(Of Resp)(reader.ReadToEnd)
                End Using
                ' On failure the service's message is shown and the form stays open.
                If Not result.success Then
                    MessageBox.Show(result.errormessage)
                    Return
                End If
            Catch ex As Exception
                MessageBox.Show(ex.Message)
                Return
            End Try
        End Using
        ' Reached only when the service reports success, because every failure path returns first.
        Close()
    End Sub

    ''' <summary>
    ''' Returns whatever id the upload dialog reports once it closes; the caller attaches it only
    ''' when it is above 0.
    ''' </summary>
    Private Function UploadDocument(docName As String) As Long
        Using upload As New RadForm1
            upload.creds = creds
            upload.clientId = clientId
            upload.ccMasterId = ccMasterId
            upload.uploadDocumentFullName = docName
            upload.ShowDialog()
            Return upload.documentIDCreated
        End Using
    End Function

End Class
