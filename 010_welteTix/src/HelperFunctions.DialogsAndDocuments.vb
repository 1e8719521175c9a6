Imports System.Drawing.Imaging
Imports System.Drawing.Printing
Imports System.IO
Imports System.Web.Script.Serialization
Imports Microsoft.Azure.Storage
Imports Microsoft.Azure.Storage.Blob
Imports Newtonsoft.Json
Imports Telerik.WinControls
Imports Telerik.WinControls.UI
Imports welteTix.Models.Credentials

''' <summary>
''' The part of welteTix.HelperFunctions that the forms call for their dialogs, grids and
''' drop-downs, the file's saved documents, the cloud document store and the back end's user and
''' notification calls.
''' </summary>
Partial Public Class HelperFunctions

    ' The extensions a file's archive folder counts as documents (as its uploads do).
    Private Shared ReadOnly DocumentExtensions As String() = {".BMP", ".DCX", ".DOC", ".DOCX", ".DXF", ".EPS", ".FPX", ".FMF", ".GIF", ".IMG", ".JPG", ".JPEG", ".JP2", ".PCD", ".PCX", ".PDF", ".PNG", ".RTF", ".TGA", ".TIF", ".TIFF", ".TXT", ".WMF", ".WPG", ".XML", ".EML", ".MSG"}

#Region "Dialogs, grids and drop-downs"

    ''' <summary>
    ''' Opens the form's file dialog on the file's archive folder for one or more documents; the
    ''' form's FileOk handler then takes them through DocumentsSelected.
    ''' </summary>
    Public Shared Sub DocumentsBrowse(ByVal dialog As OpenFileDialog, ByVal initialDirectory As String)
        dialog.Title = "Select Files to Attach"
        dialog.RestoreDirectory = True
        dialog.InitialDirectory = initialDirectory
        dialog.FileName = String.Empty
        dialog.Multiselect = True
        dialog.ShowDialog()
    End Sub

    ''' <summary>
    ''' Adds the files picked in the dialog to the attach list, checked, with their path and no
    ''' DocumentId (they are not in the cloud yet). A file already listed by path is checked
    ''' again, not added twice. A Nothing list starts a new one.
    ''' </summary>
    Public Shared Function DocumentsSelected(ByVal dialog As OpenFileDialog, ByVal docs As List(Of AttachDocuments)) As List(Of AttachDocuments)
        If docs Is Nothing Then docs = New List(Of AttachDocuments)
        For Each fileName As String In dialog.FileNames
            Dim doc As AttachDocuments = docs.FirstOrDefault(Function(d) String.Equals(d.Path, fileName, StringComparison.OrdinalIgnoreCase))
            If doc Is Nothing Then
                doc = New AttachDocuments With {.DocName = Path.GetFileName(fileName), .Path = fileName, .DocumentDate = File.GetLastWriteTime(fileName)}
                docs.Add(doc)
            End If
            doc.Selected = 1
        Next
        Return docs
    End Function

    ''' <summary>
    ''' The documents saved for a file, unchecked: in the cloud, the file's documents on record
    ''' (DocumentId set); otherwise the documents in dataPath's ARCHIVE DOCUMENTS\fileNo folder (Path
    ''' set). A grid that is passed is bound to the list, its first row made current.
    ''' </summary>
    Public Shared Function GetSavedDocuments(ByVal clientId As Integer, ByVal ccMasterId As Long, ByVal dataPath As String, ByVal fileNo As String, ByVal docsInCloud As Boolean, ByVal grid As RadGridView) As List(Of AttachDocuments)
        Dim docs As New List(Of AttachDocuments)
        If docsInCloud Then
            Using client As New ccLink.TelteNexClient()
                For Each d As ccLink.tblDocument In client.GetDocumentsByCCMasterID(ccMasterId, clientId, String.Empty)
                    docs.Add(New AttachDocuments With {.DocName = d.DocumentName, .DocumentId = d.DocumentID, .DocumentType = d.DocType,
                                                       .lkpDocumentType = d.lkpDocumentType, .DocumentDate = d.CreatedDateTime})
                Next
            End Using
        Else
            Dim folder As String = dataPath & "ARCHIVE DOCUMENTS\" & ValidFileName(fileNo)
            If Directory.Exists(folder) Then
                For Each f As FileInfo In New DirectoryInfo(folder).GetFiles()
                    If DocumentExtensions.Contains(f.Extension.ToUpper()) Then
                        docs.Add(New AttachDocuments With {.DocName = f.Name, .Path = f.FullName, .DocumentDate = f.LastWriteTime})
                    End If
                Next
            End If
        End If

        If grid IsNot Nothing Then
            grid.DataSource = docs
            If docs.Count > 0 Then grid.ChildRows(0).IsCurrent = True
            ResizeGridColumns(grid)
        End If
        Return docs
    End Function

    ''' <summary>
    ''' Best-fits every column to its content, then lets Fill spread them over the grid. Command,
    ''' check box and image columns keep their set width (as FileNumberInfo's own copy does).
    ''' </summary>
    Public Shared Sub ResizeGridColumns(ByVal grid As RadGridView)
        grid.AutoSizeColumnsMode = GridViewAutoSizeColumnsMode.None
        For Each column As GridViewDataColumn In grid.Columns
            Select Case column.RadObjectType.Name
                Case "GridViewCommandColumn", "GridViewCheckBoxColumn", "GridViewImageColumn"
                    column.MinWidth = column.Width
                    column.MaxWidth = column.Width
                Case Else
                    column.BestFit()
            End Select
        Next
        grid.AutoSizeColumnsMode = GridViewAutoSizeColumnsMode.Fill
    End Sub

    ''' <summary>
    ''' Widens the drop-down's popup to its widest item and returns that width, or 0 (nothing
    ''' changed) while the list is empty, so callers measure again once it is filled.
    ''' </summary>
    Public Shared Function ResizeDropDownWindow(ByVal dropDown As RadDropDownList) As Integer
        Return ResizeDropDownWindow(dropDown.DropDownListElement)
    End Function

    Public Shared Function ResizeDropDownWindow(ByVal element As RadDropDownListElement) As Integer
        Dim widest As Integer = 0
        For Each item As RadListDataItem In element.Items
            Dim font As Font = If(item.Font, If(element.Font, Control.DefaultFont))
            widest = Math.Max(widest, TextRenderer.MeasureText(item.Text, font).Width)
        Next
        If widest = 0 Then Return 0
        widest += SystemInformation.VerticalScrollBarWidth + 8
        element.DropDownWidth = widest
        Return widest
    End Function

    ''' <summary>
    ''' Shows the print dialog on the settings the caller filled in; the chosen settings, or
    ''' Nothing when cancelled. printAll (one dialog for several documents) offers no page range.
    ''' </summary>
    Public Shared Function ShowPrinterDialog(ByVal owner As IWin32Window, ByVal settings As PrinterSettings, ByVal printAll As Boolean) As PrinterSettings
        Using dialog As New PrintDialog()
            dialog.PrinterSettings = settings
            dialog.AllowSomePages = Not printAll
            dialog.UseEXDialog = True
            If dialog.ShowDialog(owner) = DialogResult.OK Then Return dialog.PrinterSettings
        End Using
        Return Nothing
    End Function

#End Region

#Region "Images to PDF"

    ''' <summary>
    ''' Writes the image file (every page of a TIFF) as a PDF with one page per image page, each
    ''' page the image's size at its own resolution.
    ''' </summary>
    Public Shared Sub ConvertImagetoPDF(ByVal imagePath As String, ByVal pdfPath As String)
        ' Read through a stream: Mono's GDI+ opens a file itself and knows no backslash paths.
        Using source As Image = Image.FromStream(New MemoryStream(File.ReadAllBytes(imagePath)))
            ImagePagesToPdf(source, pdfPath)
        End Using
    End Sub

    Public Shared Sub ConvertImagetoPDF(ByVal imageStream As Stream, ByVal pdfPath As String)
        imageStream.Position = 0
        Using source As Image = Image.FromStream(imageStream)
            ImagePagesToPdf(source, pdfPath)
        End Using
    End Sub

    Private Shared Sub ImagePagesToPdf(ByVal source As Image, ByVal pdfPath As String)
        Using document As New PdfSharp.Pdf.PdfDocument()
            For pageIndex As Integer = 0 To source.GetFrameCount(FrameDimension.Page) - 1
                source.SelectActiveFrame(FrameDimension.Page, pageIndex)
                Using png As New MemoryStream()
                    source.Save(png, ImageFormat.Png)
                    png.Position = 0
                    Using picture As PdfSharp.Drawing.XImage = PdfSharp.Drawing.XImage.FromStream(png)
                        Dim page As PdfSharp.Pdf.PdfPage = document.AddPage()
                        page.Width = PdfSharp.Drawing.XUnit.FromPoint(source.Width * 72.0 / If(source.HorizontalResolution > 0, source.HorizontalResolution, 96))
                        page.Height = PdfSharp.Drawing.XUnit.FromPoint(source.Height * 72.0 / If(source.VerticalResolution > 0, source.VerticalResolution, 96))
                        Using g As PdfSharp.Drawing.XGraphics = PdfSharp.Drawing.XGraphics.FromPdfPage(page)
                            g.DrawImage(picture, 0, 0, page.Width.Point, page.Height.Point)
                        End Using
                    End Using
                End Using
            Next
            document.Save(pdfPath)
        End Using
    End Sub

#End Region

#Region "Cloud documents"

    ''' <summary>
    ''' Copies a stored document (doc.DocumentName under fromClientId/fromCcMasterId, e.g. the
    ''' -1000/-1000 templates) into another client's file and records it there; returns its
    ''' DocumentID. A name already active in that file is updated instead of recorded twice.
    ''' </summary>
    Public Shared Function CopyDocumentToNewClient(ByVal fromClientId As Integer, ByVal fromCcMasterId As Long, ByVal toClientId As Integer, ByVal toCcMasterId As Long, ByVal doc As ccLink.tblDocument, ByVal userName As String) As Long
        Using client As New ccLink.TelteNexClient()
            Dim info As ccLink.tblCloudAccountInfo = client.GetAzureAccountInfo()
            Dim source As CloudBlockBlob = BlobFolder(info, info.cloudBlobContainer, fromClientId, fromCcMasterId).GetBlockBlobReference(doc.DocumentName)
            source.FetchAttributes()
            Dim target As CloudBlockBlob = BlobFolder(info, info.cloudBlobContainer, toClientId, toCcMasterId).GetBlockBlobReference(doc.DocumentName)
            target.StartCopy(source)
            BlobFolder(info, info.cloudBackupContainer, toClientId, toCcMasterId).GetBlockBlobReference(doc.DocumentName).StartCopy(source)

            doc.CCMasterId = toCcMasterId
            doc.CreatedBy = userName
            doc.FileSize = source.Properties.Length
            doc.CreatedDateTime = Now
            Return SaveDocumentRecord(client, doc, toClientId, toCcMasterId)
        End Using
    End Function

    ''' <summary>
    ''' Keeps a document that arrived as base64 text (a shipping label ...): writes it to the file's
    ''' archive folder (args(2) the data folder, args(1) the file number) and, when the client
    ''' keeps documents in the cloud, uploads it there without a progress dialog (the caller may be
    ''' off the UI thread), records it and deletes the local copy.
    ''' </summary>
    Public Shared Sub UploadDocumenToCloudSync(ByVal args As String(), ByVal clientId As Integer, ByVal ccMasterId As Long, ByVal creds As LinkCredentials, ByVal docName As String, ByVal docType As String, ByVal docBytes As String, ByVal docsInCloud As Boolean)
        Dim archivePath As String = args(2) & "ARCHIVE DOCUMENTS\" & ValidFileName(args(1).Trim)
        If Not Directory.Exists(archivePath) Then Directory.CreateDirectory(archivePath)
        Dim fullName As String = archivePath & "\" & docName
        Dim bytes As Byte() = Convert.FromBase64String(docBytes)
        File.WriteAllBytes(fullName, bytes)
        If Not docsInCloud OrElse clientId = 0 OrElse ccMasterId = 0 Then Return

        Using client As New ccLink.TelteNexClient()
            Dim info As ccLink.tblCloudAccountInfo = client.GetAzureAccountInfo()
            Dim blob As CloudBlockBlob = BlobFolder(info, info.cloudBlobContainer, clientId, ccMasterId).GetBlockBlobReference(docName)
            blob.UploadFromByteArray(bytes, 0, bytes.Length)
            BlobFolder(info, info.cloudBackupContainer, clientId, ccMasterId).GetBlockBlobReference(docName).StartCopy(blob)

            Dim doc As New ccLink.tblDocument With {
                .StorageID = 0, .DocumentName = docName, .CCMasterId = ccMasterId, .CreatedBy = creds.userName,
                .DocumentExtn = Path.GetExtension(docName).Replace(".", String.Empty).ToLower,
                .DocType = If(String.IsNullOrEmpty(docType), "Other", docType), .Active = True, .FileSize = bytes.Length,
                .CreatedDateTime = Now, .UploadedByUsername = UserDisplayName(creds.userName)}
            SaveDocumentRecord(client, doc, clientId, ccMasterId)
        End Using
        File.Delete(fullName)
    End Sub

    ' The client's folder of a cloud container, as RadForm1 addresses it: container/clientId/ccMasterId/.
    Private Shared Function BlobFolder(ByVal info As ccLink.tblCloudAccountInfo, ByVal container As String, ByVal clientId As Integer, ByVal ccMasterId As Long) As CloudBlobContainer
        Dim account As CloudStorageAccount = CloudStorageAccount.Parse("DefaultEndpointsProtocol=https;AccountName=" & info.cloudAccountName & ";AccountKey=" & info.cloudAccountKey)
        Return account.CreateCloudBlobClient().GetContainerReference(container & "/" & clientId & "/" & ccMasterId & "/")
    End Function

    ' Records an uploaded document as RadForm1 does: a name already active in the file gets its
    ' size and uploader updated, otherwise a new record is added. Returns the DocumentID.
    Private Shared Function SaveDocumentRecord(ByVal client As ccLink.TelteNexClient, ByVal doc As ccLink.tblDocument, ByVal clientId As Integer, ByVal ccMasterId As Long) As Long
        Dim existing As ccLink.tblDocument = client.GetDocumentByDocName(doc.DocumentName, clientId, ccMasterId)
        If existing IsNot Nothing AndAlso existing.Active.GetValueOrDefault Then
            client.UpdateDocumentByDocumentID(doc.FileSize.GetValueOrDefault, existing.DocumentID, clientId, doc.CreatedBy, doc.UploadedByUsername, DateTime.MinValue)
            Return existing.DocumentID
        End If
        Return client.AddDocumentMetaDataWithTimestamp(doc, clientId)
    End Function

    ' The user's name for "uploaded by", from the sign-in email; empty when the back end cannot say.
    Private Shared Function UserDisplayName(ByVal userEmail As String) As String
        Try
            Using web As New Net.WebClient()
                Return New JavaScriptSerializer().Deserialize(Of String)(web.DownloadString(APIFunctions.MakeRequestPath("user/getusernamebyuseremail?useremail=" & Uri.EscapeDataString(userEmail))))
            End Using
        Catch ex As Exception
            Return String.Empty
        End Try
    End Function

#End Region

#Region "Back end: users, notifications, sign-in failures"

    ''' <summary>
    ''' The back end's user record for an email address (OrderExpressOrders' own lookup); Nothing,
    ''' after a message, when it cannot be read.
    ''' </summary>
    Public Shared Function GetUserInfo(ByVal userEmail As String) As AspNetUser
        Dim retUser As AspNetUser = Nothing
        Try
            Dim request As Net.WebRequest = Net.WebRequest.Create(APIFunctions.MakeRequestPath($"user/getUserByEmail?useremailAddress={Uri.EscapeDataString(userEmail)}"))
            request.Method = "GET"
            request.Timeout = 60000
            request.ContentType = "application/json"

            Dim ser As New JavaScriptSerializer()
            ser.MaxJsonLength = Integer.MaxValue
            Using reader As New StreamReader(request.GetResponse.GetResponseStream)
                retUser = ser.Deserialize(Of AspNetUser)(reader.ReadToEnd)
            End Using
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Return retUser
    End Function

    ''' <summary>
    ''' ccData.IsUserClientAdmin for a caller that already has the client id. False, after a
    ''' message, when the check fails.
    ''' </summary>
    Public Shared Function IsUserClientAdmin(ByVal clientId As Integer, ByVal userName As String) As Boolean
        Dim result As Boolean = False
        Try
            result = APIFunctions.CallBrariZaAPI(WebMethods.GETMethod, "user/isUserClientAdministrator?emailAddress=" & Uri.EscapeDataString(userName) & "&ClientID=" & clientId.ToString, "")
        Catch ex As Exception
            MessageBox.Show("isClientAdmin" & vbNewLine & ex.Message)
        End Try
        Return result
    End Function

    ''' <summary>
    ''' Posts a notification for the file to the dashboard (as SytatoTitleSearch posts its own):
    ''' title, message and the kind of change ("Add", "Update", "Deleted").
    ''' </summary>
    Public Shared Sub SendNotification(ByVal message As String, ByVal title As String, ByVal ccMasterId As Long, ByVal notificationType As String, ByVal clientId As Integer)
        Dim notification = New With {.Title = title, .Message = message, .ClientID = clientId, .CreatedDatetime = Now, .ccMasterID = ccMasterId, .notificationType = notificationType}
        APIFunctions.CallBrariZaAPI(WebMethods.POSTMethod, "Notifications/sendMessage", JsonConvert.SerializeObject(notification))
    End Sub

    ''' <summary>
    ''' Tells the back end that a Closers' Link sign-in or account request failed for this user of
    ''' the client; message says why, where the caller knows.
    ''' </summary>
    Public Shared Sub SendFailedAuthentication(ByVal clientNo As String, ByVal userName As String, ByVal message As String)
        Dim failure = New With {.clientNo = clientNo, .emailAddress = userName, .message = message}
        APIFunctions.CallBrariZaAPI(WebMethods.POSTMethod, "user/SendFailedAuthentication", JsonConvert.SerializeObject(failure))
    End Sub

    ''' <summary>
    ''' Clears the failed sign-ins the back end holds for this user of the client (after a sign-in
    ''' succeeds or the account is made).
    ''' </summary>
    Public Shared Sub DeleteFailedAuthentication(ByVal clientNo As String, ByVal userName As String)
        Dim failure = New With {.clientNo = clientNo, .emailAddress = userName}
        APIFunctions.CallBrariZaAPI(WebMethods.POSTMethod, "user/DeleteFailedAuthentication", JsonConvert.SerializeObject(failure))
    End Sub

#End Region

End Class
