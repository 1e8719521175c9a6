' Lets the user pick cloud documents for the current client and file and hands the choice back
' through SelectedDocs. The caller sets AllowMultipleDocs, CallingPage and docExtn before the form
' loads. CloudDocs_Load lists matching documents with their sizes. On send, only a SpeedText
' caller gets a result: the first checked item's content is fetched as a Base64 string and wrapped
' in a Document.
Imports Newtonsoft.Json
Imports System.Text
Imports Telerik.WinControls.UI
Public Class CloudDocs

    Public AllowMultipleDocs As Boolean = False
    Public CallingPage As String = ""

    Public SelectedDocs As List(Of Document)

    ''' <summary>
    ''' Entries must be lowercase and have no dot, such as "pdf", because the load filter compares
    ''' them with DocumentExtn lowercased and with its dots removed.
    ''' </summary>
    Public docExtn As New List(Of String)

    Private Sub btnSend_Click(sender As Object, e As EventArgs) Handles btnSend.Click
        Dim selectedItems = From i In lstCloudDocs.Items
         Where i.CheckState = Telerik.WinControls.Enumerations.ToggleState.On
        ' Keys come from each item's Value (the DocumentID) and values from its display text,
        ' which still carries the size suffix; a repeated ID would make ToDictionary throw.
        Dim dictSelectedDocs = selectedItems.ToDictionary(Function(i) Convert.ToInt64(i.Value), Function(i) i.Text)
        Dim strOutput As String
        If CallingPage = "SpeedText" Then
            If dictSelectedDocs IsNot Nothing AndAlso dictSelectedDocs.Count > 0 Then

                Dim objGetDocumentBytesRequest As New CALMENO.DAL.EDMX.Models.GetDocumentBytesRequest
                With objGetDocumentBytesRequest
                    .ClientNo = FileInfo.Instance.ClientNo
                    .FileNo = FileInfo.Instance.CurrentFileNo
                    ' Only the first checked document is fetched, even when AllowMultipleDocs let
                    ' the user check more.
                    .documentID = dictSelectedDocs.Keys(0)
                    .documentName = dictSelectedDocs(objGetDocumentBytesRequest.documentID)
                End With
                strOutput = Helper.SendBrariZaWebRequest(WebMethods.POSTMethod, "User/documents/GetDocumentBytes", JsonConvert.SerializeObject(objGetDocumentBytesRequest))
                ' The response arrives as a JSON string literal, so stripping the quotes leaves
                ' the bare Base64 text.
                strOutput = strOutput.Replace("""", "")
                ' The limit applies to the byte count of the Base64 text, 20,000,000 bytes, not to
                ' the size of the decoded file.
                If New UTF8Encoding().GetBytes(strOutput).Length > 20000000 Then
                    MsgBox("This file Is more than 20MB. File size limit Is 20MB for attachments.",
                                 MsgBoxStyle.Information, "Attach File:")
                    strOutput = ""
                Else
                    Dim strName As String = objGetDocumentBytesRequest.documentName
                    ' Cuts off the "  (size)" suffix added in CloudDocs_Load, so "a.pdf  (2.5 MB)"
                    ' becomes "a.pdf".
                    strName = strName.Substring(0, strName.IndexOf("  ("))
                    SelectedDocs = New List(Of Document)
                    Dim objDocument As New Document
                    objDocument.documentID = objGetDocumentBytesRequest.documentID
                    objDocument.documentName = strName
                    objDocument.documentBase64 = strOutput
                    objDocument.fromCloud = True
                    SelectedDocs.Add(objDocument)
                End If
            End If
        End If

        ' SelectedDocs stays Nothing when nothing is checked, when the caller is not SpeedText or
        ' when the file is over the limit.
        Me.Close()
    End Sub

    Private Function ConvertoMB(size As Long?) As String
        If Not size.HasValue Then Return " Size not known "
        Dim size2 As Long = size.Value
        ' Sizes above 125000 bytes are shown in MB and smaller ones in KB, rounded to two places:
        ' 2621440 gives "2.5 MB" and 51200 gives "50 KB".
        If size > 125000 Then
            Return Math.Round(size2 / 1024.0F / 1024.0F, 2).ToString & " MB"
        Else
            Return Math.Round(size2 / 1024.0F, 2).ToString & " KB"
        End If
    End Function
    Private Sub CloudDocs_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim objGetDocumentListRequest As New CALMENO.DAL.EDMX.Models.GetDocumentListRequest

        objGetDocumentListRequest.ClientNo = FileInfo.Instance.ClientNo
        objGetDocumentListRequest.FileNo = FileInfo.Instance.CurrentFileNo

        Dim listOfDocs As New List(Of CALMENO.DAL.EDMX.tblDocument)
        Dim strOutput = Helper.SendBrariZaWebRequest(WebMethods.POSTMethod, "documents/GetDocuments", JsonConvert.SerializeObject(objGetDocumentListRequest))
        listOfDocs = JsonConvert.DeserializeObject(Of List(Of CALMENO.DAL.EDMX.tblDocument))(strOutput)
        For Each objDocument In listOfDocs
            ' Names are changed before filtering, so every listed item shows its size.
            objDocument.DocumentName = objDocument.DocumentName & "  (" & ConvertoMB(objDocument.FileSize) & ")"
        Next
        lstCloudDocs.DataSource = listOfDocs.Where(Function(i) (docExtn.Contains(i.DocumentExtn.ToLower.Replace(".", "")))).ToList
        lstCloudDocs.DisplayMember = "DocumentName"
        lstCloudDocs.ValueMember = "DocumentID"
        If AllowMultipleDocs Then
            lstCloudDocs.MultiSelect = True
        Else
            lstCloudDocs.MultiSelect = False
        End If
    End Sub
End Class
Public Class Document
    Public documentID As Int64
    Public documentBase64 As String
    Public documentName As String
    Public fromCloud As Boolean = False
End Class
