' Shows the documents for one order in a Telerik grid and lets the user open them one at a time or
' download the checked ones into an archive folder under args(2). The Load handler chooses a
' source by partnerName: a list the caller hands in (payoffDocuments, documents), Base64 entries
' parsed from titlepartnerResponseXML, or a web API call. Every source ends by binding a list to
' uxTitleSearchDocumentsGridView. Rows are Documentbyte objects, except for xChange clients, whose
' rows are document objects that may have no bytes and then exist only in Azure blob storage. The
' command-cell click and the Download button follow the same path: build the archive folder, look
' the document up by name through TelteNexClient, and then either pass its id to RadForm1 or
' decode its Base64 to disk, handing the file to RadForm1 for upload when docsInCloud is set. The
' caller must set args, creds, partnerName, isXChangeClient and the ids before the form loads,
' because Load reads them at once.
Imports Microsoft.WindowsAzure.Storage
Imports Microsoft.WindowsAzure.Storage.Blob
Imports Telerik.WinControls
Imports Telerik.WinControls.UI

Public Class JalsaLorDocuments
    ''' <summary>
    ''' Positional inputs. Index 0 is sent as the client number. Index 1 is trimmed and used both in
    ''' the caption and as the archive folder name. Index 2 is a root path joined directly to
    ''' "ARCHIVE DOCUMENTS\", so it must already end in a separator.
    ''' </summary>
    Public args() As String
    ''' <summary>
    ''' Only userName is read here: it goes into API requests and into new document records as
    ''' CreatedBy and UploadedByUsername. The whole object is passed on to RadForm1 and
    ''' CcDifferences.
    ''' </summary>
    Public creds As Models.Credentials.LinkCredentials = Nothing
    Public orderId As String = String.Empty
    ''' <summary>
    ''' Supplies the collaboration user name and password for the JSON body of the three
    ''' title-search POST requests. If it is Nothing, those methods drop into their catch block.
    ''' </summary>
    Public credsCollab As Models.Credentials.StoredCredentialResponse = Nothing
    ''' <summary>
    ''' Every branch in Load and in both save paths tests this string for an exact, case-sensitive
    ''' match.
    ''' </summary>
    Public partnerName As String = String.Empty
    ''' <summary>
    ''' Chooses the row type. True means rows are document objects, which may lack bytes and live in
    ''' blob storage. False means Documentbyte rows. The click and download handlers cast with
    ''' TryCast to match, so a mismatch makes every row get skipped.
    ''' </summary>
    Public isXChangeClient As Boolean
    ''' <summary>
    ''' Not used directly. It is passed through to the difference dialogs and to CritItemsDAL.
    ''' </summary>
    Public dbEngine As DbRoutines = Nothing
    ''' <summary>
    ''' Together with ccMasterId, it scopes document-name lookups and names the target blob folder
    ''' as container/clientId/ccMasterId/. It is also compared with 166 before the received date is
    ''' stamped.
    ''' </summary>
    Public clientId As Integer = 0
    Public ccMasterId As Long = 0
    ''' <summary>
    ''' Bound as-is when partnerName is "reQuire". No fetch happens for that partner.
    ''' </summary>
    Public payoffDocuments As List(Of Documentbyte)
    ''' <summary>
    ''' Parsed only for "OldRepublicTitleSearch". The code expects a root element with a Documents
    ''' child that holds DocumentData entries.
    ''' </summary>
    Public titlepartnerResponseXML As String
    ''' <summary>
    ''' When True, a decoded document written to the archive folder is also handed to RadForm1 for
    ''' upload. The local file is deleted once a document id comes back.
    ''' </summary>
    Public docsInCloud As Boolean
    ''' <summary>
    ''' Bound as-is for "Nexsys" and "DocuSign". Its docBytes are decoded to files on click or
    ''' download.
    ''' </summary>
    Public documents As List(Of Documentbyte)

    ''' <summary>
    ''' Sets the caption, fills the grid from the source that matches partnerName, and then sizes
    ''' the columns to the bound data. The branches that fetch over the network run inside a Using
    ''' WaitCursor block for the length of the call.
    ''' </summary>
    Private Sub JalsaLorDocuments_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Any partner name not matched by an earlier test falls into the final Else and is treated
        ' as a generic title-search partner.
        If partnerName = "reQuire" Then
            Text = "Services Gateway - Payoff Tracking Documents (" & partnerName & ") - " & args(1).Trim()
            ' Refresh repaints right away, so the new caption shows before any work that follows
            ' blocks the UI thread.
            Refresh()
            ' Columns come from the designer, so automatic generation is turned off before
            ' binding. Otherwise every public member of the row type would appear as a column.
            uxTitleSearchDocumentsGridView.AutoGenerateColumns = False
            uxTitleSearchDocumentsGridView.DataSource = payoffDocuments
            ' Makes the first row current. The Count check matters because ChildRows(0) on an
            ' empty grid would throw.
            If payoffDocuments IsNot Nothing AndAlso payoffDocuments.Count > 0 Then uxTitleSearchDocumentsGridView.ChildRows(0).IsCurrent = True
        ElseIf partnerName = "NotaryLoop" Then
            Text = "Services Gateway - NotaryLoop Documents" & " - " & args(1).Trim()
            Refresh()
            Using waitCursor As New WaitCursor()
                GetNotaryLoopDocuments()
            End Using
        ElseIf partnerName = "OldRepublicTitleSearch" Then
            ' Builds the rows from titlepartnerResponseXML alone; this branch makes no network
            ' call and leaves the caption unchanged.
            OldRepublicTitleSearchDocuments()
        ElseIf partnerName = "Nexsys" OrElse partnerName = "DocuSign" Then
            uxTitleSearchDocumentsGridView.AutoGenerateColumns = False
            uxTitleSearchDocumentsGridView.DataSource = documents
            If documents IsNot Nothing AndAlso documents.Count > 0 Then uxTitleSearchDocumentsGridView.ChildRows(0).IsCurrent = True
        Else
            Text = "Services Gateway - Title Search Documents" & " (" & partnerName & ") - " & args(1).Trim()
            Refresh()
            Using waitCursor As New WaitCursor()
                ' xChange clients fetch through the TitlePlant endpoint and get document rows.
                ' Everyone else uses the title-search API.
                If isXChangeClient Then
                    GetxChangeDocuments()
                Else
                    GetTitleSearchDocuments()
                End If
            End Using
        End If
        ' Runs after every branch has bound its data, so the widths fit the names that were
        ' loaded.
        HelperFunctions.ResizeGridColumns(uxTitleSearchDocumentsGridView)
    End Sub


    ''' <summary>
    ''' Builds Documentbyte rows from the DocumentData entries in titlepartnerResponseXML and binds
    ''' them. When the XML is empty or has no Documents element, it does nothing and the grid stays
    ''' unbound.
    ''' </summary>
    Private Sub OldRepublicTitleSearchDocuments()

        If Not String.IsNullOrEmpty(titlepartnerResponseXML) Then
            Dim xdocument As New Xml.XmlDocument()
            xdocument.LoadXml(titlepartnerResponseXML)
            ' Only a direct child of the root named exactly Documents is read, because a bare name
            ' in SelectSingleNode is a relative child path.
            Dim documentsNode As System.Xml.XmlNode = xdocument.DocumentElement.SelectSingleNode("Documents")
            Dim listOfDocumentBytes As New List(Of Documentbyte)

            If documentsNode IsNot Nothing Then
                For Each node As Xml.XmlNode In documentsNode.ChildNodes
                    ' The element name is compared case-insensitively, so documentdata and
                    ' DocumentData both match. Other children are ignored.
                    If node.Name.ToUpper = "DOCUMENTDATA" Then
                        ' An entry without FileName is skipped entirely, because the name is the
                        ' only key later used to look the document up.
                        Dim nameNode As Xml.XmlNode = node.SelectSingleNode("FileName")
                        If nameNode IsNot Nothing Then
                            Dim documentName As String = nameNode.InnerText
                            Dim descNode As Xml.XmlNode = node.SelectSingleNode("Description")
                            ' Description replaces the base name but keeps the extension from
                            ' FileName. For example, FileName "a17.pdf" with Description "Title
                            ' Commitment" becomes "Title Commitment.pdf".
                            If descNode IsNot Nothing Then
                                Dim desc As String = descNode.InnerText
                                Dim ext As String = System.IO.Path.GetExtension(documentName)
                                documentName = desc & ext
                            End If

                            'Clean the document name of any invalid characters.
                            documentName = String.Join("-", documentName.Split(System.IO.Path.GetInvalidFileNameChars()))

                            ' At this point the name has every invalid file-name character
                            ' replaced by a hyphen, so "Deed: A/B.pdf" splits into "Deed", " A"
                            ' and "B.pdf" and joins to "Deed- A-B.pdf". If one entry fails, a
                            ' message is shown and the loop moves on to the next entry.
                            Try
                                Dim docBytesNode As Xml.XmlNode = node.SelectSingleNode("DocumentBase64")
                                If docBytesNode IsNot Nothing Then
                                    ' The Base64 text is stored without decoding. It is decoded
                                    ' only when the user opens or downloads the row, after double
                                    ' quotes are stripped for this partner.
                                    Dim docBytes As String = docBytesNode.InnerText
                                    Dim docBytesObj As New Documentbyte
                                    docBytesObj.docBytes = docBytes
                                    docBytesObj.documentName = documentName

                                    listOfDocumentBytes.Add(docBytesObj)
                                End If
                            Catch ex As Exception
                                MsgBox("Error getting documents : " & ex.Message, MsgBoxStyle.Critical, Text)
                            End Try
                        End If
                    End If
                Next
                ' Binding happens whenever a Documents element exists, even if none of its entries
                ' produced a row.
                uxTitleSearchDocumentsGridView.AutoGenerateColumns = False
                uxTitleSearchDocumentsGridView.DataSource = listOfDocumentBytes
                If listOfDocumentBytes IsNot Nothing AndAlso listOfDocumentBytes.Count > 0 Then uxTitleSearchDocumentsGridView.ChildRows(0).IsCurrent = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Lists NotaryLoop documents by name only. Each returned document becomes a Documentbyte with
    ''' documentName set and docBytes left empty, so these rows carry no content to decode. Any
    ''' failure is written to the console and leaves the grid unbound.
    ''' </summary>
    Private Sub GetNotaryLoopDocuments()

        Try
            ' A GET with both ids in the query string and no body.
            Dim request As System.Net.WebRequest = System.Net.WebRequest.Create(welteTix.APIFunctions.MakeRequestPath("NotaryLoop/GetNLResponseDocuments?NLOrderID=" & orderId & "&ccMasterID=" & ccMasterId))

            'Prepare the return result...
            request.Method = "GET"
            ' Timeout is in milliseconds, so the call gives up after 60 seconds.
            request.Timeout = 60000 'Set it to the timeout value needed.

            ' The serializer's default length limit is much smaller than a document payload can
            ' be. Raising it to Integer.MaxValue keeps large responses from being rejected.
            Dim javascriptSerializer As New System.Web.Script.Serialization.JavaScriptSerializer() With
               {
                   .MaxJsonLength = Integer.MaxValue
               }
            Dim xChangeResponseList As List(Of document)
            Dim jsonData As String = "[]"

            request.ContentType = "application/json"

            Dim response As System.Net.WebResponse = request.GetResponse()
            Using dataStream As System.IO.Stream = response.GetResponseStream()
                ' Open the stream using a StreamReader for easy access.
                Using sreader As New System.IO.StreamReader(dataStream)
                    ' Read the content.
                    jsonData = sreader.ReadToEnd()
                    ' Deserializing into List(Of document) expects a JSON array at the top level,
                    ' so an object or an error body throws into the catch block.
                    xChangeResponseList = javascriptSerializer.Deserialize(Of List(Of document))(jsonData)
                End Using
            End Using

            Dim listOfDocumentBytes As New List(Of Documentbyte)

            For Each doc In xChangeResponseList
                Dim docByteObj As New Documentbyte()
                docByteObj.documentName = doc.DocumentName
                listOfDocumentBytes.Add(docByteObj)
            Next

            uxTitleSearchDocumentsGridView.AutoGenerateColumns = False
            uxTitleSearchDocumentsGridView.DataSource = listOfDocumentBytes
            ' The list is never Nothing here, so only the Count check is needed before selecting
            ' the first row.
            If listOfDocumentBytes.Count > 0 Then uxTitleSearchDocumentsGridView.ChildRows(0).IsCurrent = True
        Catch ex As Exception
            Console.WriteLine(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Posts a TitleSearchDocumentsRequest through CallBrariZaAPI and binds the returned documents
    ''' list. For "Holly's Title" it then opens HollysTitleDifference modally with the partner
    ''' responses for ccMasterId and clientId. Any exception, including a Nothing response, is
    ''' written to the console.
    ''' </summary>
    Private Sub GetTitleSearchDocuments()
        Try

            Dim request As New TitleSearchDocumentsRequest
            request.TitleSearchOrderID = orderId
            request.ClientNo = args(0)
            request.fileNo = args(1).Trim
            request.emailID = creds.userName
            request.partnerName = String.Empty
            ' Uses Newtonsoft.Json for both the request body and the reply, unlike the other
            ' fetches, which use JavaScriptSerializer.
            Dim response As TitleSearchDocumentsResponse = Newtonsoft.Json.JsonConvert.DeserializeObject(Of TitleSearchDocumentsResponse)(APIFunctions.CallBrariZaAPI(WebMethods.POSTMethod, "TelteNexApi/getTitleSearchDocumentsByTitleOrderID", Newtonsoft.Json.JsonConvert.SerializeObject(request)))

            uxTitleSearchDocumentsGridView.AutoGenerateColumns = False
            uxTitleSearchDocumentsGridView.DataSource = response.documents
            If response.documents IsNot Nothing AndAlso response.documents.Count > 0 Then uxTitleSearchDocumentsGridView.ChildRows(0).IsCurrent = True

            ' Runs after binding, so the grid is already filled behind the modal dialog.
            ' ShowDialog holds up Load until the user closes it.
            Select Case partnerName
                Case "Holly's Title"
                    Dim titlePartnerResponses() As welteTix.ccLink.tblTitlePartnerResponse = Nothing
                    ' The service client is in a Using block, so it is disposed as soon as the
                    ' responses have been read.
                    Using ws As New welteTix.ccLink.TelteNexClient()
                        titlePartnerResponses = ws.GetTitlePartnerResponseByCCMasterID(ccMasterId, clientId)
                    End Using

                    Using diffForm As New HollysTitleDifference
                        diffForm.args = args
                        diffForm.responses = titlePartnerResponses
                        diffForm.dbEngine = dbEngine
                        diffForm.ShowDialog()
                    End Using
            End Select

        Catch ex As Exception
            Console.WriteLine(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Posts the order, client and file numbers to the TitlePlant endpoint and binds the returned
    ''' documents. Then, for each document whose extension contains "xml", it updates the order's
    ''' received date and opens a CcDifferences dialog. These dialogs open one after another in list
    ''' order, and each blocks until it is closed.
    ''' </summary>
    Private Sub GetxChangeDocuments()
        Try
            Dim request As System.Net.WebRequest = System.Net.WebRequest.Create(welteTix.APIFunctions.MakeRequestPath("TitlePlant/GetCompletedOrderDocumentsForXchangeOrder"))
            Dim requestDetails As New CompletedOrderDocsRequest
            requestDetails.orderNumber = orderId
            requestDetails.clientNo = args(0)
            requestDetails.fileNo = args(1).Trim()
            requestDetails.emailID = creds.userName

            Dim javascriptSerializer As New System.Web.Script.Serialization.JavaScriptSerializer() With
               {
                   .MaxJsonLength = Integer.MaxValue
               }
            ' The request object becomes the JSON body that is written below.
            Dim jsonData As String = javascriptSerializer.Serialize(requestDetails)

            'Prepare the return result...
            request.Method = "POST"
            request.Timeout = 60000 'Set it to the timeout value needed.
            request.ContentType = "application/json"

            Dim postBytes As Byte() = System.Text.Encoding.UTF8.GetBytes(jsonData)
            ' ContentLength uses the UTF-8 byte count, not the string length, and is set before
            ' GetRequestStream. For example, "é" is one character but two bytes, so a non-ASCII
            ' value would make the two counts differ.
            request.ContentLength = postBytes.Length

            Using requestStream As IO.Stream = request.GetRequestStream()
                requestStream.Write(postBytes, 0, postBytes.Length)
            End Using

            Dim xChangeResponse As CompletedOrderDocsXchangeOrderResponse

            ' GetResponse throws a WebException for an error HTTP status, and that ends up in the
            ' catch block below.
            Dim response As System.Net.WebResponse = request.GetResponse()
            Using dataStream As System.IO.Stream = response.GetResponseStream()
                'Open the stream using a StreamReader for easy access.
                Using sreader As New System.IO.StreamReader(dataStream)

                    ' Read the content.
                    Dim responseFromServer As String = sreader.ReadToEnd()
                    xChangeResponse = javascriptSerializer.Deserialize(Of CompletedOrderDocsXchangeOrderResponse)(responseFromServer)
                End Using
            End Using

            uxTitleSearchDocumentsGridView.AutoGenerateColumns = False
            uxTitleSearchDocumentsGridView.DataSource = xChangeResponse.documents
            ' Binding comes before the XML loop, so the rows are in place behind the dialogs it
            ' opens.
            If xChangeResponse.documents IsNot Nothing AndAlso xChangeResponse.documents.Count > 0 Then uxTitleSearchDocumentsGridView.ChildRows(0).IsCurrent = True

            'Check if there is a Policy Update...
            If xChangeResponse.documents IsNot Nothing Then
                For Each doc In xChangeResponse.documents
                    ' A missing extn is filled in from the name, so "Policy Update.xml" gets
                    ' ".xml". The document object is changed in place.
                    If doc.extn Is Nothing Then doc.extn = System.IO.Path.GetExtension(doc.DocumentName)
                    If doc.extn IsNot Nothing Then
                        ' This uses Contains, not equality, so any extension that has "xml"
                        ' anywhere in it matches.
                        If doc.extn.Contains("xml") Then
                            ' A new data-access object is built from the root path in args(2) for
                            ' each matching document.
                            Dim critItems As New CritItemsDAL(args(2), dbEngine)

                            ' The received date is stamped with the current local time once for
                            ' each matching document, except when clientId is 166, where only the
                            ' dialog opens.
                            If clientId <> 166 Then critItems.UpdateRecordReceivedDate(orderId, Now, args(1).Trim())
                            Using form As New CcDifferences
                                form.args = args
                                form.DbEngine = dbEngine
                                form.OrderId = orderId
                                form.PartnerName = partnerName
                                form.CcMasterId = ccMasterId
                                form.ClientId = clientId
                                form.Creds = creds
                                ' docBytes holds Base64, which is decoded and read as UTF-8 text;
                                ' for example, "PGE+" becomes "<a>". When docBytes is Nothing,
                                ' Response is left unset.
                                If doc.docBytes IsNot Nothing Then
                                    Dim bytes() As Byte = Convert.FromBase64String(doc.docBytes)
                                    form.Response = System.Text.Encoding.UTF8.GetString(bytes)
                                End If
                                form.ShowDialog()
                            End Using
                        End If
                    End If
                Next
            End If

        Catch ex As Exception
            Console.WriteLine(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the clicked row's document. If a record exists under clientId and ccMasterId, its id
    ''' goes to RadForm1 and the file is then opened from the archive folder if it is there.
    ''' Unmatched Documentbyte rows from Old Republic, Nexsys or DocuSign are decoded to disk
    ''' instead. xChange rows without bytes are first copied blob-to-blob into this order's
    ''' container and registered. Any exception is shown in a message box.
    ''' </summary>
    Private Sub uxTitleSearchDocumentsGridView_CommandCellClick(sender As Object, e As GridViewCellEventArgs) Handles uxTitleSearchDocumentsGridView.CommandCellClick
        Dim destinationPath As String = String.Empty

        ' The cloud objects are locals, so the account info is fetched again on every click that
        ' needs it.
        Dim cloudAccountInfo As ccLink.tblCloudAccountInfo = Nothing
        Dim blobClient As CloudBlobClient = Nothing
        Dim blobContainer As CloudBlobContainer = Nothing
        Dim ccBlobContainer As CloudBlobContainer = Nothing
        Dim masterDocId As Long

        Using waitCursor As New WaitCursor()
            ' One service client handles every lookup and insert for this click and is disposed at
            ' the end.
            Using ds As New ccLink.TelteNexClient
                Try

                    If Not isXChangeClient Then
                        Dim selectedDocument As Documentbyte = TryCast(e.Row.DataBoundItem, Documentbyte)
                        ' A row of a different type, or one with no data item, ends the handler.
                        If selectedDocument Is Nothing Then Return

                        If destinationPath = String.Empty Then
                            ' For example, args(2) "D:\Data\" and file number " 12/34 " give
                            ' "D:\Data\ARCHIVE DOCUMENTS\" followed by ValidFileName("12/34").
                            destinationPath = args(2) & "ARCHIVE DOCUMENTS\" & HelperFunctions.ValidFileName(args(1).Trim())

                            If Not System.IO.Directory.Exists(destinationPath) Then
                                System.IO.Directory.CreateDirectory(destinationPath)
                            End If
                        End If

                        If Not System.IO.Directory.Exists(destinationPath) Then
                            MessageBox.Show("Path does not exist." & vbCrLf & vbCrLf & destinationPath)
                            Return
                        End If

                        ' The lookup is by document name within clientId and ccMasterId. A match
                        ' means the document is already recorded, so nothing is decoded from the
                        ' row.
                        Dim documentDetails As ccLink.tblDocument = ds.GetDocumentByDocName(selectedDocument.documentName, clientId, ccMasterId)

                        If documentDetails IsNot Nothing Then
                            Using rform1 As New RadForm1()
                                rform1.creds = creds
                                rform1.docId = documentDetails.DocumentID
                                ' archivePath gets a trailing backslash here, unlike
                                ' destinationPath.
                                rform1.archivePath = args(2) & "ARCHIVE DOCUMENTS\" & HelperFunctions.ValidFileName(args(1).Trim()) & "\"
                                rform1.ccMasterId = ccMasterId
                                rform1.clientId = clientId
                                rform1.ShowDialog()
                                ' The file is opened by the record's DocumentName, which can
                                ' differ from the row's name. ResolveDocumentPath throws for a
                                ' name that would leave the folder, and the outer catch reports
                                ' it.
                                Dim doc As String = ResolveDocumentPath(args(2) & "ARCHIVE DOCUMENTS\" & HelperFunctions.ValidFileName(args(1).Trim()), documentDetails.DocumentName)
                                If IO.File.Exists(doc) Then
                                    ' Process.Start on a file path opens the file with the
                                    ' application registered for its extension.
                                    Process.Start(doc)
                                End If
                            End Using
                        Else
                            ' Only these partners write a file when no record exists. For any
                            ' other partner, the click does nothing more.
                            Select Case partnerName
                                Case "OldRepublicTitleSearch"
                                    If Not System.IO.Directory.Exists(destinationPath) Then
                                        System.IO.Directory.CreateDirectory(destinationPath)
                                    End If

                                    If System.IO.Directory.Exists(destinationPath) Then
                                        Dim documentPath As String = ResolveDocumentPath(destinationPath, selectedDocument.documentName)
                                        ' Double quotes are stripped from this partner's Base64
                                        ' before decoding, because a quote is not a Base64
                                        ' character and would make FromBase64String throw.
                                        Dim documentContent = selectedDocument.docBytes.Replace("""", String.Empty)
                                        ' WriteAllBytes overwrites any file of the same name
                                        ' already in the folder.
                                        System.IO.File.WriteAllBytes(documentPath, Convert.FromBase64String(documentContent))

                                        ' With docsInCloud, the local file is only a staging copy.
                                        ' RadForm1 receives its path, and the file is deleted once
                                        ' that dialog closes with the document recorded.
                                        If docsInCloud Then
                                            Using form As New RadForm1
                                                form.creds = creds
                                                form.uploadDocumentFullName = documentPath
                                                form.uploadDocumentName = selectedDocument.documentName
                                                form.ccMasterId = ccMasterId
                                                form.clientId = clientId
                                                form.orderId = orderId
                                                form.ShowDialog()
                                                If form.documentIDCreated > 0 Then System.IO.File.Delete(documentPath)
                                            End Using
                                        End If

                                    End If
                                ' Same staging flow as above, except the Base64 is decoded
                                ' unchanged.
                                Case "Nexsys", "DocuSign"
                                    If Not System.IO.Directory.Exists(destinationPath) Then
                                        System.IO.Directory.CreateDirectory(destinationPath)
                                    End If

                                    If System.IO.Directory.Exists(destinationPath) Then
                                        Dim documentPath As String = ResolveDocumentPath(destinationPath, selectedDocument.documentName)
                                        Dim documentContent = selectedDocument.docBytes
                                        System.IO.File.WriteAllBytes(documentPath, Convert.FromBase64String(documentContent))
                                        ' Same hand-off and delete-on-success rule as the Old
                                        ' Republic branch.
                                        If docsInCloud Then

                                            Using form As New RadForm1
                                                form.creds = creds
                                                form.uploadDocumentFullName = documentPath
                                                form.uploadDocumentName = selectedDocument.documentName
                                                form.ccMasterId = ccMasterId
                                                form.clientId = clientId
                                                form.orderId = orderId
                                                form.ShowDialog()
                                                If form.documentIDCreated > 0 Then System.IO.File.Delete(documentPath)
                                            End Using
                                        End If

                                    End If
                            End Select
                        End If


                    Else
                        ' xChange rows are document objects. An empty or missing docBytes marks a
                        ' document that exists only in blob storage.
                        Dim selectedDocument As document = TryCast(e.Row.DataBoundItem, document)
                        If selectedDocument Is Nothing Then Return

                        If selectedDocument.docBytes Is Nothing OrElse selectedDocument.docBytes = String.Empty Then

                            If cloudAccountInfo Is Nothing Then
                                cloudAccountInfo = ds.GetAzureAccountInfo()
                                ' The connection string is built over HTTPS from the stored
                                ' account name and key.
                                Dim cloudstorage As CloudStorageAccount = CloudStorageAccount.Parse("DefaultEndpointsProtocol=https;" & "AccountName=" & cloudAccountInfo.cloudAccountName & ";AccountKey=" & cloudAccountInfo.cloudAccountKey)
                                blobClient = cloudstorage.CreateCloudBlobClient()
                                ' The source folder comes from the row's own clientid and
                                ' ccmasterid, and the target folder from this form's ids. Both are
                                ' the container name from the account info followed by the ids as
                                ' path segments.
                                blobContainer = blobClient.GetContainerReference(cloudAccountInfo.cloudBlobContainer & "/" & selectedDocument.clientid.ToString & "/" & selectedDocument.ccmasterid.ToString & "/")
                                ccBlobContainer = blobClient.GetContainerReference(cloudAccountInfo.cloudBlobContainer & "/" & clientId.ToString & "/" & ccMasterId.ToString & "/")
                            End If

                            Dim blob As CloudBlockBlob = blobContainer.GetBlockBlobReference(selectedDocument.DocumentName)
                            Dim ccBlob As CloudBlockBlob = ccBlobContainer.GetBlockBlobReference(selectedDocument.DocumentName)

                            ' Starts a server-side copy from the source blob to a target blob of
                            ' the same name in this order's folder; a target blob of that name is
                            ' overwritten.
                            ccBlob.StartCopy(blob, Nothing, Nothing, Nothing, Nothing)

                            masterDocId = 0
                            ' Checks for an existing record before inserting, so clicking the same
                            ' row twice still leaves a single record.
                            Dim ccDocumentRecord As ccLink.tblDocument = ds.GetDocumentByDocName(selectedDocument.DocumentName, clientId, ccMasterId)

                            If ccDocumentRecord Is Nothing Then
                                Dim docrecord As New ccLink.tblDocument
                                docrecord.StorageID = 0
                                docrecord.DocumentName = selectedDocument.DocumentName
                                docrecord.DocumentExtn = selectedDocument.extn
                                docrecord.CCMasterId = ccMasterId
                                docrecord.CreatedBy = creds.userName
                                docrecord.DocType = 0
                                docrecord.Active = True
                                ' Size and timestamp are read from the target blob, so
                                ' FetchAttributes must run first. Without it, Length and
                                ' LastModified are not populated.
                                ccBlob.FetchAttributes()
                                docrecord.FileSize = ccBlob.Properties.Length
                                docrecord.UploadedByUsername = creds.userName
                                docrecord.CreatedDateTime = ccBlob.Properties.LastModified.Value.DateTime
                                ' The id returned here is the one RadForm1 receives below.
                                masterDocId = ds.AddDocumentMetaDataWithTimestamp(docrecord, clientId)
                            Else
                                masterDocId = ccDocumentRecord.DocumentID
                            End If

                            ' Cloud-only documents go to a Downloads subfolder, with a trailing
                            ' backslash, rather than to the archive folder itself.
                            destinationPath = args(2) & "ARCHIVE DOCUMENTS\" & HelperFunctions.ValidFileName(args(1).Trim()) & "\Downloads\"
                            Using rform1 As New RadForm1()
                                rform1.creds = creds
                                rform1.docId = masterDocId
                                rform1.archivePath = destinationPath
                                rform1.ccMasterId = ccMasterId
                                rform1.clientId = clientId
                                rform1.ShowDialog()
                            End Using

                            ' The path is resolved under Downloads using the row's name. A name
                            ' that would leave that folder makes ResolveDocumentPath throw.
                            Process.Start(ResolveDocumentPath(destinationPath, selectedDocument.DocumentName))
                        Else
                            If destinationPath = String.Empty Then
                                destinationPath = args(2) & "ARCHIVE DOCUMENTS\" & HelperFunctions.ValidFileName(args(1).Trim())

                                If Not System.IO.Directory.Exists(destinationPath) Then
                                    System.IO.Directory.CreateDirectory(destinationPath)
                                End If
                            End If

                            If System.IO.Directory.Exists(destinationPath) Then

                                ' Resolved before the lookup, so a name that escapes the folder
                                ' throws before any service call.
                                Dim documentPath As String = ResolveDocumentPath(destinationPath, selectedDocument.DocumentName)

                                Dim docDetails As ccLink.tblDocument = ds.GetDocumentByDocName(selectedDocument.DocumentName, clientId, ccMasterId)

                                ' Only a recorded document is opened. This branch never decodes
                                ' docBytes.
                                If docDetails IsNot Nothing Then
                                    Using rform1 As New RadForm1()
                                        rform1.creds = creds
                                        rform1.docId = docDetails.DocumentID
                                        rform1.archivePath = args(2) & "ARCHIVE DOCUMENTS\" & HelperFunctions.ValidFileName(args(1).Trim()) & "\"
                                        rform1.ccMasterId = ccMasterId
                                        rform1.clientId = clientId
                                        rform1.ShowDialog()

                                        If IO.File.Exists(documentPath) Then
                                            Process.Start(documentPath)
                                        End If
                                    End Using
                                End If
                            Else
                                MessageBox.Show("Path does not exist." & vbCrLf & vbCrLf & destinationPath)
                                Return
                            End If
                        End If
                    End If

                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Column 0 is the selection checkbox that uxDownload_Click reads. This ticks it on every row.
    ''' </summary>
    Private Sub uxSelectAll_Click(sender As Object, e As EventArgs) Handles uxSelectAll.Click
        For Each row As GridViewRowInfo In uxTitleSearchDocumentsGridView.Rows
            row.Cells(0).Value = True
        Next
    End Sub

    ''' <summary>
    ''' Clears the same checkbox column on every row.
    ''' </summary>
    Private Sub uxUnselectAll_Click(sender As Object, e As EventArgs) Handles uxUnselectAll.Click
        For Each row As GridViewRowInfo In uxTitleSearchDocumentsGridView.Rows
            row.Cells(0).Value = False
        Next
    End Sub


    ''' <summary>
    ''' Handles every checked row, reports a count, opens the archive folder if any row went through
    ''' it, and then closes the form whether or not an error occurred. The Try wraps the whole loop,
    ''' so the first exception stops the remaining rows and skips the count message.
    ''' </summary>
    Private Sub uxDownload_Click(sender As Object, e As EventArgs) Handles uxDownload.Click

        Dim destinationPath As String = String.Empty
        Dim cloudAccountInfo As ccLink.tblCloudAccountInfo = Nothing
        Dim blobClient As CloudBlobClient = Nothing
        Dim blobContainer As CloudBlobContainer = Nothing
        Dim ccBlobContainer As CloudBlobContainer = Nothing
        ' Counts rows handled, not files written. A row whose lookup finds no record and whose
        ' partner has no write branch still counts.
        Dim numDocsDownloaded As Integer = 0
        ' Set only by rows that go through the local archive folder. Cloud-only copies leave it
        ' False, so a batch of only those shows the count but opens no folder.
        Dim openPath As Boolean = False
        Using waitCursor As New WaitCursor()
            Using ds As New ccLink.TelteNexClient
                Try
                    For Each row As GridViewDataRowInfo In uxTitleSearchDocumentsGridView.Rows
                        ' Only rows whose first cell holds True are processed.
                        If row.Cells(0).Value = True Then
                            If isXChangeClient Then
                                Dim selectedDocument As document = TryCast(row.DataBoundItem, document)
                                If selectedDocument Is Nothing Then Continue For

                                If selectedDocument.docBytes Is Nothing OrElse selectedDocument.docBytes = String.Empty Then

                                    ' The account and this file's container are built once, from
                                    ' the first row without bytes, and reused for the rest of the
                                    ' loop. Each row is read from its own clientid and ccmasterid
                                    ' folder.
                                    If cloudAccountInfo Is Nothing Then
                                        cloudAccountInfo = ds.GetAzureAccountInfo()
                                        Dim cloudstorage As CloudStorageAccount = CloudStorageAccount.Parse("DefaultEndpointsProtocol=https;" & "AccountName=" & cloudAccountInfo.cloudAccountName & ";AccountKey=" & cloudAccountInfo.cloudAccountKey)
                                        blobClient = cloudstorage.CreateCloudBlobClient()
                                        ccBlobContainer = blobClient.GetContainerReference(cloudAccountInfo.cloudBlobContainer & "/" & clientId.ToString & "/" & ccMasterId.ToString & "/")
                                    End If
                                    blobContainer = blobClient.GetContainerReference(cloudAccountInfo.cloudBlobContainer & "/" & selectedDocument.clientid.ToString & "/" & selectedDocument.ccmasterid.ToString & "/")

                                    Dim blob As CloudBlockBlob = blobContainer.GetBlockBlobReference(selectedDocument.DocumentName)
                                    Dim ccBlob As CloudBlockBlob = ccBlobContainer.GetBlockBlobReference(selectedDocument.DocumentName)

                                    ' Copies into this order's container. Unlike the click
                                    ' handler, no dialog opens and nothing is saved locally.
                                    ccBlob.StartCopy(blob, Nothing, Nothing, Nothing, Nothing)

                                    ' Checking for an existing record before inserting keeps
                                    ' repeated downloads from adding duplicate records.
                                    Dim ccDocumentRecord As ccLink.tblDocument = ds.GetDocumentByDocName(selectedDocument.DocumentName, clientId, ccMasterId)

                                    If ccDocumentRecord Is Nothing Then
                                        Dim docrecord As New ccLink.tblDocument
                                        docrecord.StorageID = 0
                                        docrecord.DocumentName = selectedDocument.DocumentName
                                        docrecord.DocumentExtn = selectedDocument.extn
                                        docrecord.CCMasterId = ccMasterId
                                        docrecord.CreatedBy = creds.userName
                                        docrecord.DocType = 0

                                        ccBlob.FetchAttributes()
                                        docrecord.FileSize = ccBlob.Properties.Length
                                        docrecord.CreatedDateTime = ccBlob.Properties.LastModified.Value.DateTime
                                        docrecord.Active = True
                                        docrecord.UploadedByUsername = creds.userName
                                        ' The returned id is not used here; only the record itself
                                        ' is needed.
                                        ds.AddDocumentMetaDataWithTimestamp(docrecord, clientId)
                                    End If
                                    numDocsDownloaded += 1
                                Else
                                    openPath = True
                                    If destinationPath = String.Empty Then
                                        destinationPath = args(2) & "ARCHIVE DOCUMENTS\" & HelperFunctions.ValidFileName(args(1).Trim())

                                        If Not System.IO.Directory.Exists(destinationPath) Then
                                            System.IO.Directory.CreateDirectory(destinationPath)
                                        End If
                                    End If

                                    If System.IO.Directory.Exists(destinationPath) Then
                                        Dim documentPath As String = destinationPath & "\" & selectedDocument.DocumentName
                                        Dim documentDetails As ccLink.tblDocument = ds.GetDocumentByDocName(selectedDocument.DocumentName, clientId, ccMasterId)

                                        If documentDetails IsNot Nothing Then
                                            Using rform1 As New RadForm1()
                                                rform1.creds = creds
                                                rform1.docId = documentDetails.DocumentID
                                                rform1.archivePath = args(2) & "ARCHIVE DOCUMENTS\" & HelperFunctions.ValidFileName(args(1).Trim()) & "\"
                                                rform1.ccMasterId = ccMasterId
                                                rform1.clientId = clientId
                                                ' RadForm1 receives the record's id. Nothing is
                                                ' opened afterwards in the batch; only the folder
                                                ' may open at the end.
                                                rform1.ShowDialog()

                                            End Using
                                        End If
                                        ' Counted whether or not a record matched.
                                        numDocsDownloaded += 1
                                    Else
                                        MessageBox.Show("Path does not exist." & vbCrLf & vbCrLf & destinationPath)
                                    End If
                                End If
                            Else
                                Dim selectedDocument As Documentbyte = TryCast(row.DataBoundItem, Documentbyte)
                                If selectedDocument Is Nothing Then Continue For

                                openPath = True
                                If destinationPath = String.Empty Then
                                    destinationPath = args(2) & "ARCHIVE DOCUMENTS\" & HelperFunctions.ValidFileName(args(1).Trim())

                                    If Not System.IO.Directory.Exists(destinationPath) Then
                                        System.IO.Directory.CreateDirectory(destinationPath)
                                    End If
                                End If

                                If System.IO.Directory.Exists(destinationPath) Then
                                    ' Same name lookup as the click handler, scoped by clientId
                                    ' and ccMasterId.
                                    Dim documentDetails As ccLink.tblDocument = ds.GetDocumentByDocName(selectedDocument.documentName, clientId, ccMasterId)

                                    If documentDetails IsNot Nothing Then
                                        Using rform1 As New RadForm1()
                                            rform1.creds = creds
                                            rform1.docId = documentDetails.DocumentID
                                            rform1.archivePath = args(2) & "ARCHIVE DOCUMENTS\" & HelperFunctions.ValidFileName(args(1).Trim()) & "\"
                                            rform1.ccMasterId = ccMasterId
                                            rform1.clientId = clientId
                                            rform1.ShowDialog()
                                            Dim doc As String = args(2) & "ARCHIVE DOCUMENTS\" & HelperFunctions.ValidFileName(args(1).Trim()) & "\" & documentDetails.DocumentName

                                        End Using
                                    Else
                                        ' Same partner rules as the click handler: only Old
                                        ' Republic, Nexsys and DocuSign rows without a record are
                                        ' decoded to disk.
                                        Select Case partnerName
                                            Case "OldRepublicTitleSearch"
                                                If Not System.IO.Directory.Exists(destinationPath) Then
                                                    System.IO.Directory.CreateDirectory(destinationPath)
                                                End If

                                                If System.IO.Directory.Exists(destinationPath) Then
                                                    Dim documentPath As String = ResolveDocumentPath(destinationPath, selectedDocument.documentName)
                                                    ' Double quotes are stripped before decoding, as in
                                                    ' the click handler, or FromBase64String would throw
                                                    ' and end the whole batch.
                                                    Dim documentContent = selectedDocument.docBytes.Replace("""", String.Empty)
                                                    System.IO.File.WriteAllBytes(documentPath, Convert.FromBase64String(documentContent))
                                                    If docsInCloud Then
                                                        Using form As New RadForm1
                                                            form.creds = creds
                                                            form.uploadDocumentFullName = documentPath
                                                            form.uploadDocumentName = selectedDocument.documentName
                                                            form.ccMasterId = ccMasterId
                                                            form.clientId = clientId
                                                            form.orderId = orderId
                                                            form.ShowDialog()
                                                            ' The staged file is removed only when RadForm1
                                                            ' reports a created document id above zero.
                                                            If form.documentIDCreated > 0 Then System.IO.File.Delete(documentPath)
                                                        End Using
                                                    End If
                                                End If
                                            Case "Nexsys", "DocuSign"
                                                If Not System.IO.Directory.Exists(destinationPath) Then
                                                    System.IO.Directory.CreateDirectory(destinationPath)
                                                End If

                                                If System.IO.Directory.Exists(destinationPath) Then
                                                    Dim documentPath As String = ResolveDocumentPath(destinationPath, selectedDocument.documentName)
                                                    Dim documentContent = selectedDocument.docBytes
                                                    ' Decoded unchanged for these partners.
                                                    System.IO.File.WriteAllBytes(documentPath, Convert.FromBase64String(documentContent))
                                                    If docsInCloud Then
                                                        Using form As New RadForm1
                                                            form.creds = creds
                                                            form.uploadDocumentFullName = documentPath
                                                            form.uploadDocumentName = selectedDocument.documentName
                                                            form.ccMasterId = ccMasterId
                                                            form.clientId = clientId
                                                            form.orderId = orderId
                                                            form.ShowDialog()
                                                            If form.documentIDCreated > 0 Then System.IO.File.Delete(documentPath)
                                                        End Using
                                                    End If
                                                End If
                                        End Select
                                    End If
                                    ' Counted even when neither the record branch nor a partner
                                    ' branch acted on the row.
                                    numDocsDownloaded += 1
                                Else
                                    MessageBox.Show("Path does not exist." & vbCrLf & vbCrLf & destinationPath)
                                End If
                            End If
                        End If
                    Next

                    ' For example, three checked rows, one cloud-only and two with bytes, give "3
                    ' documents have been downloaded." Because openPath is True, the archive
                    ' folder then opens.
                    If numDocsDownloaded > 0 Then
                        MessageBox.Show(numDocsDownloaded.ToString() & " documents have been downloaded.")
                        ' Process.Start on a folder path opens it in the shell. The path is
                        ' rebuilt here instead of read from destinationPath.
                        If openPath Then Process.Start(args(2) & "ARCHIVE DOCUMENTS\" & HelperFunctions.ValidFileName(args(1).Trim()))
                    End If
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            End Using
        End Using

        ' Runs after the Using blocks, so the form closes even when the loop failed.
        Close()
    End Sub

    ''' <summary>
    ''' Fetches Old Republic documents with a POST. The query carries the ids and the escaped user
    ''' e-mail, and the JSON body carries the collaboration credentials. The results are bound as
    ''' Documentbyte rows with both a name and Base64 content. Failures are written to the console
    ''' and leave the grid unbound.
    ''' </summary>
    Private Sub GetTitleSearchDocumentsOldRepublic()

        Try

            ' Only the e-mail passes through Uri.EscapeDataString, so "a+b@x" is sent as
            ' "a%2Bb%40x" and keeps its plus sign.
            Dim request As System.Net.WebRequest = System.Net.WebRequest.Create(welteTix.APIFunctions.MakeRequestPath("TitleSearch/oldRepublic/getOrderDocumentsForOldRepublicTitleSearchOrder?" & "ClientID=" & clientId.ToString() _
                                                                                       & "&CCMasterID=" & ccMasterId _
                                                                                       & "&orderID=" & orderId _
                                                                                       & "&telteNexEmailID=" & Uri.EscapeDataString(creds.userName)))

            'Prepare the return result...
            request.Method = "POST"
            request.Timeout = 60000 'Set it to the timeout value needed.

            Dim javascriptSerializer As New System.Web.Script.Serialization.JavaScriptSerializer() With
               {
                   .MaxJsonLength = Integer.MaxValue
               }
            Dim xChangeResponseList As List(Of OldRepublicTitleSearchDocuments)
            Dim jsonData As String = "[]"

            request.ContentType = "application/json"
            ' WriteJsonBody receives the credentials as an anonymous object. The body has to be
            ' written before GetResponse sends the request.
            welteTix.APIFunctions.WriteJsonBody(request, New With {.emailID = credsCollab.Credential.CollabUserName, .password = credsCollab.Credential.CollabPassword})

            Dim response As System.Net.WebResponse = request.GetResponse()
            Using dataStream As System.IO.Stream = response.GetResponseStream()
                ' Open the stream using a StreamReader for easy access.
                Using sreader As New System.IO.StreamReader(dataStream)
                    ' Read the content.
                    jsonData = sreader.ReadToEnd()
                    ' Expects a top-level JSON array of document entries.
                    xChangeResponseList = javascriptSerializer.Deserialize(Of List(Of OldRepublicTitleSearchDocuments))(jsonData)
                End Using
            End Using

            Dim listOfDocumentBytes As New List(Of Documentbyte)

            For Each doc In xChangeResponseList
                Dim docByteObj As New Documentbyte()
                ' fileNameField and documentBase64Field map to documentName and docBytes, so the
                ' save paths can decode these rows.
                docByteObj.documentName = doc.fileNameField
                docByteObj.docBytes = doc.documentBase64Field
                listOfDocumentBytes.Add(docByteObj)
            Next

            uxTitleSearchDocumentsGridView.AutoGenerateColumns = False
            uxTitleSearchDocumentsGridView.DataSource = listOfDocumentBytes
            If listOfDocumentBytes.Count > 0 Then uxTitleSearchDocumentsGridView.ChildRows(0).IsCurrent = True
        Catch ex As Exception
            Console.WriteLine(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Same flow as the Old Republic fetch, against the FirstNational endpoint. It deserializes
    ''' into the same OldRepublicTitleSearchDocuments type, so the response must use the same field
    ''' names.
    ''' </summary>
    Private Sub GetTitleSearchDocumentsFirstNational()
        Try

            Dim request As System.Net.WebRequest = System.Net.WebRequest.Create(welteTix.APIFunctions.MakeRequestPath("TitleSearch/FirstNational/getOrderDocumentsForFirstNationalTitleSearchOrder?" & "ClientID=" & clientId.ToString() _
                                                                                       & "&CCMasterID=" & ccMasterId _
                                                                                       & "&orderID=" & orderId _
                                                                                       & "&telteNexEmailID=" & Uri.EscapeDataString(creds.userName)))

            'Prepare the return result...
            request.Method = "POST"
            request.Timeout = 60000 'Set it to the timeout value needed.

            Dim javascriptSerializer As New System.Web.Script.Serialization.JavaScriptSerializer() With
               {
                   .MaxJsonLength = Integer.MaxValue
               }
            Dim xChangeResponseList As List(Of OldRepublicTitleSearchDocuments)
            Dim jsonData As String = "[]"

            request.ContentType = "application/json"
            welteTix.APIFunctions.WriteJsonBody(request, New With {.emailID = credsCollab.Credential.CollabUserName, .password = credsCollab.Credential.CollabPassword})

            Dim response As System.Net.WebResponse = request.GetResponse()
            Using dataStream As System.IO.Stream = response.GetResponseStream()
                ' Open the stream using a StreamReader for easy access.
                Using sreader As New System.IO.StreamReader(dataStream)
                    ' Read the content.
                    jsonData = sreader.ReadToEnd()
                    xChangeResponseList = javascriptSerializer.Deserialize(Of List(Of OldRepublicTitleSearchDocuments))(jsonData)
                End Using
            End Using

            Dim listOfDocumentBytes As New List(Of Documentbyte)

            For Each doc In xChangeResponseList
                Dim docByteObj As New Documentbyte()
                docByteObj.documentName = doc.fileNameField
                docByteObj.docBytes = doc.documentBase64Field
                listOfDocumentBytes.Add(docByteObj)
            Next

            uxTitleSearchDocumentsGridView.AutoGenerateColumns = False
            uxTitleSearchDocumentsGridView.DataSource = listOfDocumentBytes
            If listOfDocumentBytes.Count > 0 Then uxTitleSearchDocumentsGridView.ChildRows(0).IsCurrent = True
        Catch ex As Exception
            Console.WriteLine(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Same flow against the independence endpoint, with IndependenceTitleSearchDocuments as the
    ''' element type. Its fileNameField and documentBase64Field fill the rows.
    ''' </summary>
    Private Sub GetTitleSearchDocumentsIndependence()

        Try

            Dim request As System.Net.WebRequest = System.Net.WebRequest.Create(welteTix.APIFunctions.MakeRequestPath("TitleSearch/independence/getOrderDocumentsForIndependenceTitleSearchOrder?" & "ClientID=" & clientId.ToString() _
                                                                                       & "&CCMasterID=" & ccMasterId _
                                                                                       & "&orderID=" & orderId _
                                                                                       & "&telteNexEmailID=" & Uri.EscapeDataString(creds.userName)))

            'Prepare the return result...
            request.Method = "POST"
            request.Timeout = 60000 'Set it to the timeout value needed.

            Dim javascriptSerializer As New System.Web.Script.Serialization.JavaScriptSerializer() With
               {
                   .MaxJsonLength = Integer.MaxValue
               }
            Dim xChangeResponseList As List(Of IndependenceTitleSearchDocuments)
            Dim jsonData As String = "[]"

            request.ContentType = "application/json"
            welteTix.APIFunctions.WriteJsonBody(request, New With {.emailID = credsCollab.Credential.CollabUserName, .password = credsCollab.Credential.CollabPassword})

            Dim response As System.Net.WebResponse = request.GetResponse()
            Using dataStream As System.IO.Stream = response.GetResponseStream()
                ' Open the stream using a StreamReader for easy access.
                Using sreader As New System.IO.StreamReader(dataStream)
                    ' Read the content.
                    jsonData = sreader.ReadToEnd()
                    xChangeResponseList = javascriptSerializer.Deserialize(Of List(Of IndependenceTitleSearchDocuments))(jsonData)
                End Using
            End Using

            Dim listOfDocumentBytes As New List(Of Documentbyte)

            For Each doc In xChangeResponseList
                Dim docByteObj As New Documentbyte()
                docByteObj.documentName = doc.fileNameField
                docByteObj.docBytes = doc.documentBase64Field
                listOfDocumentBytes.Add(docByteObj)
            Next

            uxTitleSearchDocumentsGridView.AutoGenerateColumns = False
            uxTitleSearchDocumentsGridView.DataSource = listOfDocumentBytes
            If listOfDocumentBytes.Count > 0 Then uxTitleSearchDocumentsGridView.ChildRows(0).IsCurrent = True
        Catch ex As Exception
            Console.WriteLine(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Puts a file-type icon beside names in the DocumentName column. One bitmap per extension is
    ''' cached in ImageList1, so the icon lookup runs once per extension.
    ''' </summary>
    Private Sub uxTitleSearchDocumentsGridView_CellFormatting(sender As Object, e As CellFormattingEventArgs) Handles uxTitleSearchDocumentsGridView.CellFormatting
        If e.Column.Name = "DocumentName" Then
            Dim extension As String = System.IO.Path.GetExtension(e.CellElement.Text)
            ' GetExtension returns "" for a name with no extension and a dotted value such as
            ' ".pdf" otherwise. This line therefore only fires for the empty case, which gives the
            ' key ".".
            If extension.IndexOf(".") = -1 Then extension = "." & extension

            If Not ImageList1.Images.ContainsKey(extension) Then
                ' First sight of an extension adds its icon under that key, and later cells reuse
                ' the cached bitmap.
                ImageList1.Images.Add(extension, IconClass.GetSmallIconFromExtension(extension).ToBitmap)
            End If

            CType(e.CellElement, LightVisualElement).Image = ImageList1.Images(extension)
            CType(e.CellElement, LightVisualElement).ImageAlignment = ContentAlignment.MiddleLeft
            CType(e.CellElement, LightVisualElement).TextImageRelation = TextImageRelation.ImageBeforeText
        Else
            ' The grid reuses cell elements while scrolling, so other columns must have their
            ' image settings reset locally. Otherwise an icon from a DocumentName cell could
            ' appear in the wrong cell.
            e.CellElement.ResetValue(LightVisualElement.ImageProperty, ValueResetFlags.Local)
            e.CellElement.ResetValue(LightVisualElement.ImageAlignmentProperty, ValueResetFlags.Local)
            e.CellElement.ResetValue(LightVisualElement.TextImageRelationProperty, ValueResetFlags.Local)
        End If
    End Sub

    ''' <summary>
    ''' Joins a folder and a file name and returns the full path. Throws IOException when the result
    ''' would fall outside the folder.
    ''' </summary>
    Private Shared Function ResolveDocumentPath(folder As String, fileName As String) As String
        ' Trailing slashes are trimmed and exactly one separator is added, so "C:\A\B\" and
        ' "C:\A\B" both become "C:\A\B\". The trailing separator also keeps "C:\A\B2\x" from
        ' passing as inside "C:\A\B".
        Dim baseFull As String = System.IO.Path.GetFullPath(folder).TrimEnd("\"c, "/"c) & System.IO.Path.DirectorySeparatorChar
        ' GetFullPath collapses ".." segments. Path.Combine returns the second argument as-is when
        ' it is rooted, so an absolute name fails the check below.
        Dim fullPath As String = System.IO.Path.GetFullPath(System.IO.Path.Combine(baseFull, fileName))
        ' For example, folder "C:\A\B" with "..\y.pdf" resolves to "C:\A\y.pdf", which does not
        ' start with "C:\A\B\", so it throws. "x.pdf" gives "C:\A\B\x.pdf", which is returned. The
        ' comparison ignores case, as Windows paths do.
        If Not fullPath.StartsWith(baseFull, StringComparison.OrdinalIgnoreCase) Then
            Throw New System.IO.IOException("Invalid document name: " & fileName)
        End If
        Return fullPath
    End Function

End Class
