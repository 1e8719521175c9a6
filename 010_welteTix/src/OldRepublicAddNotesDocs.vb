' A dialog that attaches a note and documents to a title search order held by one of three
' partners. On load, the grid is filled with the order's saved documents, and the file picker can
' add more. Submit first obtains a document id for each checked row, then posts the note, then
' posts each id to the partner's endpoint. Finally it unchecks the handled rows and closes. The
' caller must set args, creds, credsCollab, partner, orderId, ccMasterId and clientId before the
' form loads, because every request and path is built from them.
Imports System.Collections.Generic
Imports System.IO
Imports System.Net
Imports System.Web.Script.Serialization
Imports welteTix.Models.Credentials
Imports Telerik.WinControls.UI

Public Class OldRepublicAddNotesDocs

    ''' <summary>
    ''' Needs at least three entries: index 1 (trimmed) is the order number, index 2 is the folder
    ''' root for documents, and indexes 0 and 1 are passed to GetDocumentIdByName.
    ''' </summary>
    Public args As String()
    Public creds As LinkCredentials = Nothing
    Public credsCollab As StoredCredentialResponse = Nothing
    Public collabPassword As String = String.Empty
    Public orderId As String = String.Empty
    Public partner As String = String.Empty
    Public ccMasterId As Long = 0
    Public clientId As Integer = 0
    ''' <summary>
    ''' When True, a row that already has an id in column 3 is reused on Submit instead of being
    ''' uploaded again; the flag is also handed to GetSavedDocuments.
    ''' </summary>
    Public docsInCloud As Boolean = False

    ''' <summary>
    ''' Serves as the grid's data source and is replaced wholesale on Load and on each file pick.
    ''' </summary>
    Private _docs As New List(Of AttachDocuments)

    Private Sub uxCancel_Click(sender As Object, e As EventArgs) Handles uxCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Grid columns are read by position: column 0 is the check flag, column 2 the document's full
    ''' name and column 3 its document id, where 0 means it has not been uploaded yet.
    ''' </summary>
    Private Sub uxSubmit_Click(sender As Object, e As EventArgs) Handles uxSubmit.Click
        Dim fileDocIds As New List(Of Long)
        Dim handledRows As New List(Of Telerik.WinControls.UI.GridViewRowInfo)
        For Each row As Telerik.WinControls.UI.GridViewRowInfo In uxAttachDocumentsGridView.Rows
            If row.Cells(0).Value <> 0 Then
                Dim docId As Long = Nothing
                If docsInCloud Then
                    ' The id written into column 3 survives a failed Submit, so in cloud mode a
                    ' retry skips rows that were already uploaded.
                    If row.Cells(3).Value = 0 Then
                        docId = UploadDocument(row.Cells(2).Value)
                        ' A zero id, from a failed or unmatched upload, abandons the whole Submit:
                        ' nothing is posted, and every checked row stays checked.
                        If docId = 0 Then Exit Sub
                        fileDocIds.Add(docId)
                        row.Cells(3).Value = docId
                        ' The row is unchecked once every request succeeds, so a later Submit in
                        ' this dialog skips it.
                        handledRows.Add(row)
                    Else
                        docId = row.Cells(3).Value
                        fileDocIds.Add(docId)
                        handledRows.Add(row)
                    End If
                Else
                    ' Outside cloud mode every checked row is uploaded on each Submit, whatever
                    ' column 3 holds.
                    docId = UploadDocument(row.Cells(2).Value)
                    If docId = 0 Then Exit Sub
                    fileDocIds.Add(docId)
                    row.Cells(3).Value = docId
                    handledRows.Add(row)
                End If
            End If

        Next

        ' With no checked rows and an empty note the user gets a message and no request is sent.
        If fileDocIds.Count = 0 AndAlso String.IsNullOrEmpty(uxNotes.Text) Then
            MessageBox.Show("Please enter Notes or upload documents")
            Exit Sub
        End If

        Using New WaitCursor
            Try
                ' The note is posted only when text is present, so a documents-only Submit skips
                ' straight to the document loop.
                If uxNotes.Text <> String.Empty Then
                    ' Create a request for the URL.
                    Dim request As WebRequest = Nothing

                    ' Only these three partner values build a request; any other leaves request as
                    ' Nothing, so setting Method throws and the Catch below reports it.
                    Select Case partner
                        Case "OldRepublicTitleSearch"
                            ' Text values go through QueryValue for URL escaping, while the
                            ' numeric ids are converted with CStr and need no escaping.
                            request = WebRequest.Create(APIFunctions.MakeRequestPath("TitleSearch/oldRepublic/addNoteToOldRepublicTitleSearchOrder?ClientID=" + CStr(clientId) + "&CCMasterID=" + CStr(ccMasterId) + "&orderID=" + QueryValue(orderId) + "&noteText=" + QueryValue(uxNotes.Text) + "&telteNexEmailID=" + QueryValue(creds.userName)))
                        Case "IndependenceTitleSearch"
                            request = WebRequest.Create(APIFunctions.MakeRequestPath("TitleSearch/independence/addNoteToIndependenceTitleSearchOrder?ClientID=" + CStr(clientId) + "&CCMasterID=" + CStr(ccMasterId) + "&orderID=" + QueryValue(orderId) + "&noteText=" + QueryValue(uxNotes.Text) + "&telteNexEmailID=" + QueryValue(creds.userName)))
                        Case "FirstNationalTitleSearch"
                            request = WebRequest.Create(APIFunctions.MakeRequestPath("TitleSearch/FirstNational/addNoteToFirstNationalTitleSearchOrder?ClientID=" + CStr(clientId) + "&CCMasterID=" + CStr(ccMasterId) + "&orderID=" + QueryValue(orderId) + "&noteText=" + QueryValue(uxNotes.Text) + "&telteNexEmailID=" + QueryValue(creds.userName)))
                    End Select

                    request.Method = "POST"
                    request.Timeout = 60000
                    request.ContentType = "application/json"
                    ' Each call carries the collaboration user name and password from credsCollab
                    ' as a JSON body, so credsCollab must be set before Submit.
                    APIFunctions.WriteJsonBody(request, New With {.emailID = credsCollab.Credential.CollabUserName, .password = credsCollab.Credential.CollabPassword})

                    ' Get the stream containing content returned by the server.
                    ' The using block ensures the stream is automatically closed.
                    Dim j As New JavaScriptSerializer With {.MaxJsonLength = Int32.MaxValue}

                    Dim xx As New ClosingMarketResult

                    ' GetResponse throws a WebException on an error HTTP status, which jumps to
                    ' the Catch, so the documents are not posted and the rows stay checked.
                    Using reader As StreamReader = New StreamReader(request.GetResponse().GetResponseStream())
                        ' Read the content.
                        Dim responseFromServer As String = reader.ReadToEnd()

                        xx = j.Deserialize(Of ClosingMarketResult)(responseFromServer)
                    End Using

                    If xx.transactionDescriptionField <> String.Empty Then
                    End If
                End If

                If fileDocIds.Count > 0 Then
                    ' One POST is sent per id, in grid order; if one fails, the ids before it are
                    ' already attached and the rest are not sent.
                    For Each itm As Long In fileDocIds
                        Dim request As WebRequest = Nothing

                        Select Case partner
                            Case "OldRepublicTitleSearch"
                                request = WebRequest.Create(APIFunctions.MakeRequestPath("TitleSearch/oldRepublic/addDocumentToOldRepublicTitleSearchOrder?ClientID=" + CStr(clientId) + "&CCMasterID=" + CStr(ccMasterId) + "&orderID=" + QueryValue(orderId) + "&documentId=" + itm.ToString() + "&telteNexEmailID=" + QueryValue(creds.userName)))
                            Case "IndependenceTitleSearch"
                                request = WebRequest.Create(APIFunctions.MakeRequestPath("TitleSearch/independence/addDocumentToIndependenceTitleSearchOrder?ClientID=" + CStr(clientId) + "&CCMasterID=" + CStr(ccMasterId) + "&orderID=" + QueryValue(orderId) + "&documentId=" + itm.ToString() + "&telteNexEmailID=" + QueryValue(creds.userName)))
                            Case "FirstNationalTitleSearch"
                                request = WebRequest.Create(APIFunctions.MakeRequestPath("TitleSearch/FirstNational/addDocumentToFirstNationalTitleSearchOrder?ClientID=" + CStr(clientId) + "&CCMasterID=" + CStr(ccMasterId) + "&orderID=" + QueryValue(orderId) + "&documentId=" + itm.ToString() + "&telteNexEmailID=" + QueryValue(creds.userName)))
                        End Select

                        request.Method = "POST"
                        request.Timeout = 60000
                        request.ContentType = "application/json"
                        APIFunctions.WriteJsonBody(request, New With {.emailID = credsCollab.Credential.CollabUserName, .password = credsCollab.Credential.CollabPassword})

                        ' Get the stream containing content returned by the server.
                        ' The using block ensures the stream is automatically closed.
                        Dim j As New JavaScriptSerializer With {.MaxJsonLength = Int32.MaxValue}

                        Dim xx As New ClosingMarketResult

                        Using reader As StreamReader = New StreamReader(request.GetResponse().GetResponseStream())
                            ' Read the content.
                            Dim responseFromServer As String = reader.ReadToEnd()

                            xx = j.Deserialize(Of ClosingMarketResult)(responseFromServer)
                        End Using

                        If xx.closingMarketTransactionIDField <> 0 Then
                        End If
                    Next

                End If

                ' Rows are unchecked only after every request has succeeded, so after an error the
                ' same rows are still selected for another attempt.
                For Each handledRow As Telerik.WinControls.UI.GridViewRowInfo In handledRows
                    handledRow.Cells(0).Value = 0
                Next
                Me.Close()

            Catch ex As Exception
                MessageBox.Show("Error submitting Documents." + vbCrLf + ex.Message)
            End Try
        End Using
    End Sub
    ''' <summary>
    ''' Returns an empty string for Nothing or empty input, and otherwise percent-encodes the value;
    ''' for example "A&amp;B" becomes "A%26B".
    ''' </summary>
    Private Shared Function QueryValue(value As String) As String
        If String.IsNullOrEmpty(value) Then
            Return String.Empty
        End If
        Return Uri.EscapeDataString(value)
    End Function

    ''' <summary>
    ''' Shows RadForm1 modally to upload the file, then looks the id up by bare file name, so
    ''' "C:\x\deed.pdf" is searched as "deed.pdf". It returns 0 after showing the error if anything
    ''' throws.
    ''' </summary>
    Private Function UploadDocument(docName As String) As Long
        Dim newDocId As Long = 0

        Try
            Using f As New RadForm1
                f.creds = creds
                f.uploadDocumentFullName = docName
                f.ccMasterId = ccMasterId
                f.clientId = clientId
                f.ShowDialog()
            End Using

            Dim fn As String = Path.GetFileName(docName)
            newDocId = APIFunctions.GetDocumentIdByName(args(0), args(1).Trim(), fn, creds.userName, creds.userPassword)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

        Return newDocId

    End Function

    Private Sub uxUploadDocumentsButton_Click(sender As Object, e As EventArgs) Handles uxUploadDocumentsButton.Click
        ' args(2) is joined without adding a separator, so it must already end in a backslash for
        ' the "Archive Documents" folder to land inside it.
        Dim docsPath As String = args(2) + "Archive Documents\" + HelperFunctions.ValidFileName(args(1).Trim())
        HelperFunctions.DocumentsBrowse(OpenFileDialog1, docsPath)
    End Sub

    Private Sub OpenFileDialog1_FileOk(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles OpenFileDialog1.FileOk
        ' The helper receives the current list together with the new picks, and its result becomes
        ' the new source.
        _docs = HelperFunctions.DocumentsSelected(OpenFileDialog1, _docs)

        With uxAttachDocumentsGridView
            .AutoGenerateColumns = False
            ' Clearing the source first forces the grid to rebind even if the helper hands back
            ' the same list object.
            .DataSource = Nothing
            .DataSource = _docs
            ' The guard matters because ChildRows(0) does not exist when the list is empty.
            If _docs.Count > 0 Then
                .ChildRows(0).IsCurrent = True
            End If
        End With

        HelperFunctions.ResizeGridColumns(uxAttachDocumentsGridView)
    End Sub

    Private Sub OldRepublicAddNotesDocs_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim orderNumber As String = args(1).Trim()
        Dim fileFolder As String = args(2)

        Me.Text = "Services Gateway - Title Search Notes - " + orderNumber

        ' The saved documents for this order come back as the list, and the grid is passed to the
        ' helper along with the cloud flag.
        _docs = HelperFunctions.GetSavedDocuments(clientId, ccMasterId, fileFolder, orderNumber, docsInCloud, uxAttachDocumentsGridView)
    End Sub

    ''' <summary>
    ''' Telerik reuses cell elements while scrolling, so cells outside DocName have their local
    ''' image settings cleared, which keeps file icons from appearing in other columns.
    ''' </summary>
    Private Sub uxAttachDocumentsGridView_CellFormatting(sender As Object, e As CellFormattingEventArgs) Handles uxAttachDocumentsGridView.CellFormatting
        If e.Column.Name = "DocName" Then
            Dim docText As String = e.CellElement.Text
            Dim ext As String = Path.GetExtension(docText)
            ' GetExtension returns "" for a name with no extension, so "readme" gets the key "."
            ' while "deed.pdf" keeps ".pdf".
            If ext.IndexOf(".") = -1 Then
                ext = "." & ext
            End If

            ' Icons are cached in ImageList1 by extension, so the system icon for each extension
            ' is fetched only once.
            If Not ImageList1.Images.ContainsKey(ext) Then
                ImageList1.Images.Add(ext, IconClass.GetSmallIconFromExtension(ext).ToBitmap())
            End If

            Dim vElem As Telerik.WinControls.UI.LightVisualElement = e.CellElement
            vElem.Image = ImageList1.Images(ext)
            vElem.ImageAlignment = ContentAlignment.MiddleLeft
            vElem.TextImageRelation = TextImageRelation.ImageBeforeText
        Else
            e.CellElement.ResetValue(Telerik.WinControls.UI.LightVisualElement.ImageProperty, Telerik.WinControls.ValueResetFlags.Local)
            e.CellElement.ResetValue(Telerik.WinControls.UI.LightVisualElement.ImageAlignmentProperty, Telerik.WinControls.ValueResetFlags.Local)
            e.CellElement.ResetValue(Telerik.WinControls.UI.LightVisualElement.TextImageRelationProperty, Telerik.WinControls.ValueResetFlags.Local)
        End If

    End Sub
End Class
