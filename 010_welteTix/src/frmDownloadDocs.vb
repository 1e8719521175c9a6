Imports Newtonsoft.Json
Imports welteTix.Models.Credentials

''' <summary>
''' Downloads the cloud documents of the typed file numbers (separated by commas) into a folder,
''' one subfolder per file: by default the company's ARCHIVE DOCUMENTS folder when the caller gives
''' _dataPaths (011), else My Documents (009). Each document goes through RadForm1's progress
''' window. Written from its callers (009's and 011's Download menus); it stood nowhere.
''' </summary>
Public Class frmDownloadDocs
    Inherits Telerik.WinControls.UI.RadForm

    Public _ClientID As Integer
    Public _ClientNo As String
    Public _dataPaths As DataPaths
    Public creds As LinkCredentials

    Private ReadOnly uxFileNumbers As New TextBox With {.Location = New Point(100, 12), .Width = 330}
    Private ReadOnly uxFolder As New TextBox With {.Location = New Point(100, 42), .Width = 250}
    Private ReadOnly uxBrowse As New Telerik.WinControls.UI.RadButton With {.Text = "Browse", .Location = New Point(356, 41), .Size = New Size(75, 24)}
    Private ReadOnly uxDownload As New Telerik.WinControls.UI.RadButton With {.Text = "Download", .Location = New Point(275, 226), .Size = New Size(75, 24)}
    Private ReadOnly uxClose As New Telerik.WinControls.UI.RadButton With {.Text = "Close", .Location = New Point(356, 226), .Size = New Size(75, 24), .DialogResult = DialogResult.Cancel}
    Private ReadOnly uxLog As New ListBox With {.Location = New Point(12, 74), .Size = New Size(419, 144)}

    Public Sub New()
        Text = "Download Documents from the Cloud"
        ClientSize = New Size(443, 262)
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False
        Controls.AddRange(New Control() {New Label With {.Text = "File numbers", .Location = New Point(12, 15), .AutoSize = True}, uxFileNumbers,
                                         New Label With {.Text = "Save to", .Location = New Point(12, 45), .AutoSize = True}, uxFolder, uxBrowse, uxLog, uxDownload, uxClose})
        CancelButton = uxClose
        AddHandler Load, Sub() uxFolder.Text = If(_dataPaths IsNot Nothing, _dataPaths.DatabasesPath & "ARCHIVE DOCUMENTS\", Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\")
        AddHandler uxBrowse.Click, AddressOf uxBrowse_Click
        AddHandler uxDownload.Click, AddressOf uxDownload_Click
    End Sub

    Private Sub uxBrowse_Click(sender As Object, e As EventArgs)
        Using dlg As New FolderBrowserDialog With {.SelectedPath = uxFolder.Text}
            If dlg.ShowDialog() = DialogResult.OK Then uxFolder.Text = dlg.SelectedPath.TrimEnd("\"c) & "\"
        End Using
    End Sub

    Private Sub uxDownload_Click(sender As Object, e As EventArgs)
        If creds Is Nothing AndAlso _dataPaths IsNot Nothing Then creds = Classes.Credentials.GetLinkCredentials(_dataPaths.DatabasesPath)
        For Each fileNo In uxFileNumbers.Text.Split(","c).Select(Function(f) f.Trim().ToUpper()).Where(Function(f) f <> String.Empty)
            Try
                Dim ccMasterId As Long
                Using client As New ccLink.TelteNexClient
                    ccMasterId = client.GetCCMasterIdByClientIdAndFileNo(_ClientID, fileNo)
                End Using
                Dim docs = JsonConvert.DeserializeObject(Of List(Of ccLink.tblDocument))(
                    APIFunctions.CallBrariZaAPI(WebMethods.POSTMethod, "documents/GetDocuments", JsonConvert.SerializeObject(New With {.ClientNo = _ClientNo, .FileNo = fileNo})))
                If docs Is Nothing OrElse ccMasterId = 0 Then
                    uxLog.Items.Add(fileNo & ": no documents in the cloud")
                    Continue For
                End If
                Dim folder As String = uxFolder.Text & HelperFunctions.ValidFileName(fileNo) & "\"
                IO.Directory.CreateDirectory(folder)
                For Each doc In docs
                    Using frm As New RadForm1 With {.creds = creds, .docId = doc.DocumentID, .archivePath = folder, .ccMasterId = ccMasterId, .clientId = _ClientID}
                        frm.ShowDialog(Me)
                    End Using
                Next
                uxLog.Items.Add(fileNo & ": " & docs.Count & " document(s) to " & folder)
            Catch ex As Exception
                uxLog.Items.Add(fileNo & ": " & ex.Message)
            End Try
        Next
    End Sub

End Class
