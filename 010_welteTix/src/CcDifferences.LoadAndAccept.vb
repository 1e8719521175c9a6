' Compares a title partner's XML reply with the file the service holds, lists each difference in a
' grid for the user to tick, and writes the ticked values back. The Load handler fetches the file
' into ccFile and reads the reply from Response or from a file the user picks. It stores the
' reply's documents in the file's ARCHIVE DOCUMENTS folder, or uploads them, and then walks
' CC_File to fill differences, parcels, properties, Deeds, ExistMtgs, Judgments, buyerInfo,
' sellerInfo and the font and tab settings. uxAcceptChanges_Click reads only those fields and the
' grid, so it depends on Load having run to the end; each row's Code and Description are the keys
' it uses, through SetField, to find the record and field to set. When Response is empty for the
' one partner name Load tests first, ImportDocuments takes a shorter path and the form closes.
' args supplies the client ID, the file number and the data folder, which must end in a path
' separator because names are appended to it directly.
Imports welteTix.HelperFunctions

Partial Public Class CcDifferences
    Inherits Telerik.WinControls.UI.RadForm

    ''' <summary>
    ''' Runs once when the form opens and fills every field the accept handler later reads. All of
    ''' the work sits in one Try, so the first exception stops the rest of the load, shows its
    ''' message and leaves the grid unbound. That exception can come from a service call, a file
    ''' write, a download, or a number or date that will not parse.
    ''' </summary>
    Private Sub CcDifferences_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Dim strSelected As String = String.Empty

        Dim diff As DataDifferences = Nothing

        Dim strField As String = String.Empty

        ' Index of the PROPERTY section being read. It starts at -1 so that the first PROPERTY
        ' section raises it to 0, the index of the first entry in ccFile.Property; section n of
        ' the reply is therefore compared with entry n-1.
        Dim propCount As Integer = -1

        ' The caption ends with the trimmed file number from args(1), the same value used for the
        ' service lookup and for the archive folder name.
        Text = "Services Gateway - Title Search Accept Changes (Closers' Choice) - " & args(1).Trim
        ' Repaints the form so the new caption is visible before the long work below holds the UI
        ' thread.
        Me.Refresh()
        Using New WaitCursor()

            Try

                Dim parsedDoc As New System.Xml.XmlDocument
                ' With XmlResolver set to Nothing, the document does not fetch any external DTD or
                ' entity a reply refers to. Both Load and LoadXml below go through this instance.
                parsedDoc.XmlResolver = Nothing
                Dim ccFileDir As String
                Dim partnerFile As String
                Dim ccNode, docNode As System.Xml.XmlNode
                Dim startIndex, tabSize As Integer

                Dim nodes As System.Xml.XmlNodeList
                Using client As New ccLink.TelteNexClient

                    ' ccFile is the file as the service holds it now. Its CCMaster, Property,
                    ' TiCommit, TiLender, TiOwner and BSInfo members are the current values every
                    ' difference is compared against, and the accept handler writes the ticked
                    ' values into these same objects.
                    ccFile = client.GetFullFileInfoByClientIDAndFileNo(args(0), args(1).Trim)

                End Using

                ' Read once per load. It decides whether the saved reply and each document are
                ' uploaded, and also whether names already used in the cloud force a rename.
                _docsInCloud = APIFunctions.AreDocsInCloudForAClient(args(0))

                ' With no reply text and this one partner name, nothing is compared. The stored
                ' responses for the file are fetched and their documents imported, and then the
                ' form closes. The Return still passes through the enclosing Using blocks, so the
                ' wait cursor object is disposed.
                If Response = String.Empty AndAlso PartnerName = "Sytato" Then
                    Dim docrsp As ccLink.tblTitlePartnerResponse() = Nothing
                    Using client As New ccLink.TelteNexClient
                        ' Fetched by CcMasterId and ClientId; ImportDocuments returns at once if
                        ' the service gives back Nothing.
                        docrsp = client.GetTitlePartnerResponseByCCMasterID(CcMasterId, ClientId)
                    End Using
                    ImportDocuments(docrsp)


                    ' The message appears even when no response held a document, because
                    ' ImportDocuments reports nothing back.
                    MsgBox("Documents from Sytato Title search has been imported")
                    Me.Close()
                    Return

                End If

                Dim xmlDialog As OpenFileDialog

                ' Without reply text the user picks a saved reply from disk. With reply text, the
                ' text is parsed directly and no dialog appears.
                If Response = String.Empty Then
                    Using OpenFileDialog1

                        xmlDialog = OpenFileDialog1

                        With xmlDialog
                            .Title = "Select XML"
                            .RestoreDirectory = True
                            .InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)
                            ' FileName is cleared before ShowDialog, so a cancelled dialog leaves
                            ' it empty. The check below treats that as no reply.
                            .FileName = String.Empty
                            .Multiselect = False
                            .DefaultExt = "xml"
                            ' Only .xml files are offered, and only one can be chosen; the dialog
                            ' opens on the desktop, and RestoreDirectory puts the process's
                            ' working folder back afterwards.
                            .Filter = "XML files (*.xml)|*.xml"
                            .ShowDialog()

                            If .FileName <> String.Empty Then
                                ' Reads the chosen file from disk. A file that is not well-formed
                                ' XML throws, and the Catch at the end shows the parser's message.
                                parsedDoc.Load(.FileName)
                            Else
                                ' Leaves the form open with no rows in the grid and nothing
                                ' collected for the accept handler.
                                Return
                            End If

                        End With
                    End Using
                Else
                    ' LoadXml throws on text that is not well-formed XML, and the load then ends
                    ' through the Catch.
                    parsedDoc.LoadXml(Response)

                End If

                ' args(2) is used as a prefix with no separator added, so it must end in one. With
                ' args(2) = D:\CC\FILES\ the folder is D:\CC\FILES\ARCHIVE DOCUMENTS\ followed by
                ' ValidFileName applied to the trimmed file number.
                ccFileDir = String.Concat(args(2), "ARCHIVE DOCUMENTS\", ValidFileName(args(1).Trim))
                ' Keeps one saved copy per partner: the file is named after the partner followed
                ' by _Response.xml, so a later reply from the same partner replaces it.
                partnerFile = String.Concat(ccFileDir & "\", PartnerName, "_Response.xml")
                If Not IO.Directory.Exists(ccFileDir) Then IO.Directory.CreateDirectory(ccFileDir)


                ' Tests for the folder again, so the whole save-and-extract block is skipped if
                ' creation did not leave one. The field comparison further down still runs either
                ' way.
                If IO.Directory.Exists(ccFileDir) = True Then

                    If IO.File.Exists(partnerFile) = True Then
                        ' Removes the earlier reply from this partner before the new one is saved
                        ' under the same name.
                        IO.File.Delete(partnerFile)

                    End If

                    ' Saves the parsed document, so the archive holds the reply as XmlDocument
                    ' writes it, not a byte copy of the original file or text.
                    parsedDoc.Save(partnerFile)
                    If _docsInCloud Then
                        ' Uploading needs both IDs. If either is 0, the local copy stays in the
                        ' folder.
                        If CcMasterId <> 0 AndAlso ClientId <> 0 Then
                            Using uploadDialog As New RadForm1
                                uploadDialog.creds = Creds
                                ' The dialog is given the full path to read from and the short
                                ' name the uploaded document is stored under.
                                uploadDialog.uploadDocumentFullName = partnerFile
                                uploadDialog.uploadDocumentName = PartnerName & "_Response.xml"
                                uploadDialog.ccMasterId = CcMasterId
                                uploadDialog.clientId = ClientId
                                uploadDialog.orderId = OrderId

                                ' The upload dialog is modal, so the load waits for the upload to
                                ' finish before going on.
                                uploadDialog.ShowDialog()
                                ' A created document ID means the upload succeeded. The local copy
                                ' is then removed, so cloud clients keep the reply only in the
                                ' cloud.
                                If uploadDialog.documentIDCreated > 0 Then IO.File.Delete(partnerFile)
                            End Using
                        End If
                    End If

                    ' Each Documentbyte collects one document's name, type, extension, inline
                    ' content and link from the reply before anything is written.
                    Dim documents As New List(Of Documentbyte)
                    Dim doc As Documentbyte

                    ' The two reply layouts differ in nesting. For this partner, each DOCUMENT
                    ' element sits directly under CC_File and is one document. For the others, a
                    ' single DOCUMENTS element holds one child per document.
                    If PartnerName = "CATIC" Then

                        ' This is an absolute XPath, so the reply's root must be CC_Export. With
                        ' no match the list is empty and no documents are written.
                        nodes = parsedDoc.DocumentElement.SelectNodes("/CC_Export/CC_File/DOCUMENT")

                        For Each ccNode In nodes
                            ' A Documentbyte is added for each DOCUMENT element, even if none of
                            ' its children has a recognized name.
                            doc = New Documentbyte
                            For Each prop As System.Xml.XmlNode In ccNode.ChildNodes

                                ' Child element names are upper-cased before matching, so Url, URL
                                ' and url are read alike.
                                Select Case prop.Name.ToUpper
                                    Case "URL"
                                        ' The link is only used later, when the inline content is
                                        ' blank.
                                        doc.docLink = prop.InnerText

                                    ' LINKCAPTION, NAME and FILENAME each overwrite documentName.
                                    ' When a document carries several of them, the one that comes
                                    ' last in the XML is the name used.
                                    Case "LINKCAPTION"
                                        doc.documentName = prop.InnerText

                                    Case "BASE64"
                                        ' BASE64 and CONTENT fill the same member, so whichever
                                        ' comes last in the XML is the content kept.
                                        doc.docBytes = prop.InnerText
                                        If PartnerName = "TitleWrite" Then
                                            If doc.documentName.ToUpper = "BUNDLE.PDF" Then
                                                doc.documentName = "IMAGES.PDF"
                                            End If

                                        End If
                                    Case "NAME"
                                        doc.documentName = prop.InnerText
                                        If PartnerName = "TitleWrite" Then
                                            If doc.documentName.ToUpper = "BUNDLE.PDF" Then
                                                doc.documentName = "IMAGES.PDF"
                                            End If

                                        End If
                                    Case "FILENAME"
                                        doc.documentName = prop.InnerText
                                        If PartnerName = "TitleWrite" Then
                                            If doc.documentName.ToUpper = "BUNDLE.PDF" Then
                                                doc.documentName = "IMAGES.PDF"
                                            End If

                                        End If
                                    Case "DOCUMENTTYPE"
                                        ' The type is compared with the cloud's stored document
                                        ' types when deciding whether a name is already taken.
                                        doc.docType = prop.InnerText

                                    Case "CONTENT"

                                        doc.docBytes = prop.InnerText

                                    Case "DOCUMENTEXTENSION"
                                        doc.docExtension = prop.InnerText
                                        ' An extension element that is present but empty means
                                        ' html. A document with no such element gets its extension
                                        ' from its file name further down.
                                        If doc.docExtension = String.Empty Then doc.docExtension = "html"

                                End Select


                            Next
                            documents.Add(doc)

                        Next


                    Else

                        ' SelectSingleNode yields Nothing when the reply has no DOCUMENTS element,
                        ' and the If below then skips extraction.
                        docNode = parsedDoc.DocumentElement.SelectSingleNode("/CC_Export/CC_File/DOCUMENTS")

                        If Not docNode Is Nothing Then
                            ' Each child of DOCUMENTS is one document, whatever its element name;
                            ' only that child's own children are read.
                            For Each docDet As System.Xml.XmlNode In docNode.ChildNodes

                                doc = New Documentbyte
                                For Each docItem As System.Xml.XmlNode In docDet.ChildNodes

                                    Select Case docItem.Name.ToUpper
                                        Case "URL"
                                            doc.docLink = docItem.InnerText

                                        Case "LINKCAPTION"
                                            doc.documentName = docItem.InnerText

                                        Case "BASE64"
                                            doc.docBytes = docItem.InnerText
                                            ' For the partner named here, a document called
                                            ' BUNDLE.PDF, in any letter case, is stored as
                                            ' IMAGES.PDF. The test is repeated in each name case
                                            ' because the name and the content can come in either
                                            ' order. This case applies the rename when the name
                                            ' came before BASE64, and NAME or FILENAME apply it
                                            ' when they come after.
                                            If PartnerName = "TitleWrite" Then
                                                If doc.documentName.ToUpper = "BUNDLE.PDF" Then
                                                    doc.documentName = "IMAGES.PDF"
                                                End If

                                            End If
                                        Case "NAME"
                                            doc.documentName = docItem.InnerText
                                            If PartnerName = "TitleWrite" Then
                                                If doc.documentName.ToUpper = "BUNDLE.PDF" Then
                                                    doc.documentName = "IMAGES.PDF"
                                                End If

                                            End If
                                        Case "FILENAME"
                                            doc.documentName = docItem.InnerText
                                            If PartnerName = "TitleWrite" Then
                                                If doc.documentName.ToUpper = "BUNDLE.PDF" Then
                                                    doc.documentName = "IMAGES.PDF"
                                                End If

                                            End If
                                        Case "DOCUMENTTYPE"
                                            doc.docType = docItem.InnerText

                                        Case "CONTENT"

                                            doc.docBytes = docItem.InnerText

                                        Case "DOCUMENTEXTENSION"
                                            doc.docExtension = docItem.InnerText
                                            If doc.docExtension = String.Empty Then doc.docExtension = "html"
                                    End Select


                                Next
                                ' Every child becomes a document even if it carried no name. Such
                                ' a document is skipped later, because IsWithinFolder rejects an
                                ' empty name.
                                documents.Add(doc)

                            Next

                        End If


                    End If

                    Dim cloudDocs As New List(Of ccLink.tblDocument)
                    Using client As New ccLink.TelteNexClient
                        ' The file's documents already in the cloud, fetched once for every
                        ' duplicate check below. They are fetched even for clients who keep
                        ' documents locally, but are only consulted when _docsInCloud is set.
                        cloudDocs = client.GetDocumentsByCCMasterID(CcMasterId, ClientId, String.Empty).ToList()
                    End Using

                    If documents.Count > 0 Then

                        For Each drg As Documentbyte In documents
                            ' Derives a missing extension from the name: "deed.PDF" gives ".PDF"
                            ' and then "PDF". The Select below lower-cases it.
                            If drg.docExtension = String.Empty Then drg.docExtension = System.IO.Path.GetExtension(drg.documentName).Replace(".", String.Empty)
                            ' A name already present in the archive folder gets a suffix instead
                            ' of overwriting the earlier file.
                            If IO.File.Exists(String.Concat(ccFileDir, "\", drg.documentName)) = True Then
                                ' Regex.Replace removes every case-insensitive match of a pattern
                                ' made of a dot and the extension, and then the suffix is added.
                                ' For example, "deed.pdf" with extension "pdf" becomes "deed", and
                                ' then deed_UpdateTSR_ followed by today's date as MMddyyyy and
                                ' ".pdf". The dot in the pattern matches any character.
                                drg.documentName = System.Text.RegularExpressions.Regex.Replace(drg.documentName, "." & drg.docExtension, "", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
                                drg.documentName = String.Concat(drg.documentName, "_UpdateTSR_", Date.Today.ToString("MMddyyyy"), ".", drg.docExtension)
                            End If

                            If _docsInCloud Then
                                If Not cloudDocs Is Nothing Then
                                    ' A cloud document counts as the same only when both its type
                                    ' and its name match. The same suffix rule then applies, so a
                                    ' name already suffixed for the folder can be suffixed again
                                    ' here if the cloud holds that suffixed name.
                                    If cloudDocs.Exists(Function(p) p.DocType = drg.docType And p.documentName = drg.documentName) Then
                                        drg.documentName = System.Text.RegularExpressions.Regex.Replace(drg.documentName, "." & drg.docExtension, "", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
                                        drg.documentName = String.Concat(drg.documentName, "_UpdateTSR_", Date.Today.ToString("MMddyyyy"), ".", drg.docExtension)

                                    End If
                                End If
                            End If

                            ' IsWithinFolder rejects empty names, and names such as ..\x.pdf that
                            ' would resolve outside the archive folder. A document rejected here
                            ' is neither written nor uploaded.
                            If Not IsWithinFolder(ccFileDir, drg.documentName) Then Continue For

                            ' The extension, lower-cased, decides how the bytes are obtained. Html
                            ' is followed to the document it links to; pdf and every other
                            ' extension are written from base64 content, or downloaded from the
                            ' link.
                            Select Case drg.docExtension.ToLower
                                Case "pdf"
                                    ' Blank inline content means the reply only linked to the
                                    ' file. The downloaded bytes are encoded to base64 so that the
                                    ' single write below serves both cases.
                                    If drg.docBytes.Trim = String.Empty Then
                                        drg.docBytes = Convert.ToBase64String(GetDocBytes(drg.docLink))
                                    End If
                                    ' Writes or overwrites the file under the name as possibly
                                    ' suffixed above. FromBase64String throws on content that is
                                    ' not valid base64, and that ends the load through the Catch.
                                    IO.File.WriteAllBytes(String.Concat(ccFileDir, "\", drg.documentName), Convert.FromBase64String(drg.docBytes))

                                Case "html"

                                    ' The html content is decoded from base64 with the system's
                                    ' default code page, and only its first anchor is used.
                                    Dim htmlBody As String = System.Text.Encoding.Default.GetString(Convert.FromBase64String(drg.docBytes))
                                    ' Finds the first anchor opening. The next steps skip its
                                    ' eight characters up to and including href=, keep the text up
                                    ' to the next closing angle bracket and strip double quotes.
                                    ' So an anchor whose href is "U" yields U, which is downloaded
                                    ' straight into the archive under the document's name.
                                    Dim strindex As Integer = htmlBody.IndexOf("<a href=")

                                    ' With no anchor, or no closing bracket after it, nothing is
                                    ' written for this document, and the upload step below finds
                                    ' no file and skips it.
                                    If strindex = -1 Then Exit Select
                                    htmlBody = htmlBody.Substring(strindex + 8)
                                    Dim nextQuote As Integer = htmlBody.IndexOf(">")

                                    If nextQuote = -1 Then Exit Select
                                    Dim paths As String = htmlBody.Substring(0, nextQuote).Replace("""", String.Empty)
                                    Dim webClient As New System.Net.WebClient
                                    ' DownloadFile overwrites the target and throws on a failed
                                    ' request, which ends the load through the Catch.
                                    webClient.DownloadFile(paths, String.Concat(ccFileDir, "\", drg.documentName))

                                Case Else
                                    If drg.docBytes.Trim = String.Empty Then
                                        drg.docBytes = Convert.ToBase64String(GetDocBytes(drg.docLink))
                                    End If
                                    IO.File.WriteAllBytes(String.Concat(ccFileDir, "\", drg.documentName), Convert.FromBase64String(drg.docBytes))


                            End Select

                            If _docsInCloud Then
                                'upload document to cloud
                                If CcMasterId <> 0 AndAlso ClientId <> 0 Then
                                    ' The existence test matters for html documents, which may not
                                    ' have been written. Both tests use the same possibly renamed
                                    ' name that the write used.
                                    If IsWithinFolder(ccFileDir, drg.documentName) AndAlso IO.File.Exists(String.Concat(ccFileDir, "\", drg.documentName)) Then
                                        Using uploadDialog As New RadForm1
                                            uploadDialog.creds = Creds
                                            uploadDialog.uploadDocumentFullName = String.Concat(ccFileDir, "\", drg.documentName)
                                            uploadDialog.uploadDocumentName = drg.documentName
                                            uploadDialog.ccMasterId = CcMasterId
                                            uploadDialog.clientId = ClientId
                                            ' OrderId ties each upload to this form's order, as
                                            ' for the saved reply.
                                            uploadDialog.orderId = OrderId

                                            uploadDialog.ShowDialog()
                                            ' The local copy is removed only after the upload
                                            ' dialog reports a created document ID, so a failed
                                            ' upload leaves the file in the folder.
                                            If uploadDialog.documentIDCreated > 0 AndAlso IO.File.Exists(String.Concat(ccFileDir, "\", drg.documentName)) Then IO.File.Delete(String.Concat(ccFileDir, "\", drg.documentName))
                                        End Using

                                    End If
                                End If
                            End If
                        Next

                    End If


                End If

                Dim cpsDoc As New System.Xml.XmlDocument
                ' Options.xml is read from the folder above args(2): the path is upper-cased and
                ' its last six characters are dropped. So D:\CC\FILES\ (12 characters) becomes
                ' D:\CC, and then D:\CC\Options.xml. This relies on args(2) ending in a
                ' five-character folder name and a separator.
                cpsDoc.Load(args(2).ToUpper.Substring(0, args(2).Length - 6) & "\Options.xml")
                ' Its FontsMargins children give the text font, size and tab stops used when plain
                ' parcel text is converted to RTF on accept. If the node is missing, the loop
                ' below throws and the Catch ends the load.
                Dim cpsNode As System.Xml.XmlNode = cpsDoc.DocumentElement.SelectSingleNode("/CompanyOptions/FontsMargins")


                'get font and size
                For Each prop As System.Xml.XmlNode In cpsNode.ChildNodes

                    Select Case prop.Name
                        Case "TextFontName"
                            fontName = prop.InnerText
                        Case "TextFontSize"
                            ' Kept as text; the accept handler uses it only when IsNumeric accepts
                            ' it.
                            fontSize = prop.InnerText
                        Case "TextTabStops"
                            tabs = prop.InnerText
                    End Select

                Next

                startIndex = 0
                tabSize = 0

                ' An empty setting means a tab every half inch.
                If tabs = String.Empty Then tabs = ".5"

                ' The setting is in inches and is multiplied by 1440 twips per inch, so ".5" gives
                ' 720. The string is converted to a number under the current culture, and the
                ' product is stored as an Integer.
                tabSize = tabs * 1440

                ' Fourteen stops at equal spacing; with 720 they fall at 720, 1440 and so on up to
                ' 10080. tabStops is not cleared here, so it holds one set of stops per load of
                ' the form.
                For i As Integer = 1 To 14

                    startIndex += tabSize
                    tabStops.Add(startIndex)

                Next

                ' The reply's CC_File children are handled by element name, and any section name
                ' not listed is ignored. A reply without CC_File produces no field differences but
                ' still reaches the party comparison.
                ccNode = parsedDoc.DocumentElement.SelectSingleNode("/CC_Export/CC_File")
                If Not ccNode Is Nothing Then
                    For Each fileSection As System.Xml.XmlNode In ccNode

                        Select Case fileSection.Name
                            ' Single values of the file's master record. A row is added only when
                            ' the reply's value is not blank and differs from the current value
                            ' ignoring case, so a reply can never propose clearing a field. Code
                            ' holds the bare element name, which SetField later uses as the
                            ' property name.
                            Case "CCMASTER"
                                'FileNo Data
                                For Each ccFilePiece As System.Xml.XmlNode In fileSection.ChildNodes
                                    Select Case ccFilePiece.Name
                                        Case "BNAMES"
                                            ' String.Equals returns False when the current value
                                            ' is Nothing and the reply text is not, so a field
                                            ' that is empty in the file always shows as a
                                            ' difference.
                                            If ccFilePiece.InnerText.Trim = String.Empty OrElse String.Equals(ccFilePiece.InnerText, ccFile.CCMaster.BNAMES, StringComparison.CurrentCultureIgnoreCase) Then Continue For
                                            diff = New DataDifferences
                                            diff.Code = ccFilePiece.Name
                                            diff.Name = ccFilePiece.Name
                                            diff.NewValue = ccFilePiece.InnerText
                                            diff.CurrentValue = ccFile.CCMaster.BNAMES
                                            ' Description is only the grid label. The accept
                                            ' handler sends any code that is not a party, a policy
                                            ' field or a property row to CCMaster.
                                            diff.Description = "Buyer Names"
                                            differences.Add(diff)
                                        Case "BNAMESAKA"
                                            If ccFilePiece.InnerText.Trim = String.Empty OrElse String.Equals(ccFilePiece.InnerText, ccFile.CCMaster.BNAMESAKA, StringComparison.CurrentCultureIgnoreCase) Then Continue For
                                            diff = New DataDifferences
                                            diff.Code = ccFilePiece.Name
                                            diff.Name = ccFilePiece.Name
                                            diff.NewValue = ccFilePiece.InnerText
                                            diff.CurrentValue = ccFile.CCMaster.BNAMESAKA
                                            diff.Description = "Buyer Names Aka"
                                            differences.Add(diff)
                                        Case "BPROACKNOW"
                                            If ccFilePiece.InnerText.Trim = String.Empty OrElse String.Equals(ccFilePiece.InnerText, ccFile.CCMaster.BPROACKNOW, StringComparison.CurrentCultureIgnoreCase) Then Continue For
                                            diff = New DataDifferences
                                            diff.Code = ccFilePiece.Name
                                            diff.Name = ccFilePiece.Name
                                            diff.NewValue = ccFilePiece.InnerText
                                            diff.CurrentValue = ccFile.CCMaster.BPROACKNOW
                                            diff.Description = "Buyer Pronoun"
                                            differences.Add(diff)
                                        Case "SNAMES"
                                            If ccFilePiece.InnerText.Trim = String.Empty OrElse String.Equals(ccFilePiece.InnerText, ccFile.CCMaster.SNAMES, StringComparison.CurrentCultureIgnoreCase) Then Continue For
                                            diff = New DataDifferences
                                            diff.Code = ccFilePiece.Name
                                            diff.Name = ccFilePiece.Name
                                            diff.NewValue = ccFilePiece.InnerText
                                            diff.CurrentValue = ccFile.CCMaster.SNAMES
                                            diff.Description = "Seller Names"
                                            differences.Add(diff)
                                        Case "SNAMESAKA"
                                            If ccFilePiece.InnerText.Trim = String.Empty OrElse String.Equals(ccFilePiece.InnerText, ccFile.CCMaster.SNAMESAKA, StringComparison.CurrentCultureIgnoreCase) Then Continue For
                                            diff = New DataDifferences
                                            diff.Code = ccFilePiece.Name
                                            diff.Name = ccFilePiece.Name
                                            diff.NewValue = ccFilePiece.InnerText
                                            diff.CurrentValue = ccFile.CCMaster.SNAMESAKA
                                            diff.Description = "Seller Names Aka"
                                            differences.Add(diff)
                                        Case "SPROACKNOW"
                                            If ccFilePiece.InnerText.Trim = String.Empty OrElse String.Equals(ccFilePiece.InnerText, ccFile.CCMaster.SPROACKNOW, StringComparison.CurrentCultureIgnoreCase) Then Continue For
                                            diff = New DataDifferences
                                            diff.Code = ccFilePiece.Name
                                            diff.Name = ccFilePiece.Name
                                            diff.NewValue = ccFilePiece.InnerText
                                            diff.CurrentValue = ccFile.CCMaster.SPROACKNOW
                                            diff.Description = "Seller Pronoun"
                                            differences.Add(diff)
                                        ' Amounts are compared as formatted text rather than as
                                        ' numbers. CDec parses with the current culture, and both
                                        ' sides are shown as ###,###,###.00, so "250000" and a
                                        ' stored 250000.00 both read "250,000.00" and match.
                                        Case "LOANAMOUNT"
                                            Dim docItem As Decimal = 0
                                            Dim docNo As Decimal = 0
                                            If ccFilePiece.InnerText <> String.Empty Then docItem = CDec(ccFilePiece.InnerText)
                                            If ccFile.CCMaster.LOANAMOUNT IsNot Nothing Then docNo = CDec(ccFile.CCMaster.LOANAMOUNT)
                                            ' A reply of zero or a blank reply formats as ".00"
                                            ' and is skipped like a blank text field. Reply text
                                            ' that CDec cannot parse throws and ends the load.
                                            If (docItem.ToString("###,###,###.00") = ".00" OrElse String.Equals(docItem.ToString("###,###,###.00"), docNo.ToString("###,###,###.00"), StringComparison.CurrentCultureIgnoreCase)) Then Continue For
                                            diff = New DataDifferences
                                            diff.Code = ccFilePiece.Name
                                            diff.Name = ccFilePiece.Name
                                            ' The grid shows the formatted amount; SetField later
                                            ' parses that text, separators included, back into a
                                            ' number.
                                            diff.NewValue = docItem.ToString("###,###,###.00")
                                            diff.CurrentValue = docNo.ToString("###,###,###.00")
                                            diff.Description = "Loan Amount"
                                            differences.Add(diff)
                                        Case "SALESPRICE"
                                            Dim docItem As Decimal = 0
                                            Dim docNo As Decimal = 0
                                            If ccFilePiece.InnerText <> String.Empty Then docItem = CDec(ccFilePiece.InnerText)
                                            If ccFile.CCMaster.SALESPRICE IsNot Nothing Then docNo = CDec(ccFile.CCMaster.SALESPRICE)
                                            If (docItem.ToString("###,###,###.00") = ".00" OrElse String.Equals(docItem.ToString("###,###,###.00"), docNo.ToString("###,###,###.00"), StringComparison.CurrentCultureIgnoreCase)) Then Continue For
                                            diff = New DataDifferences
                                            diff.Code = ccFilePiece.Name
                                            diff.Name = ccFilePiece.Name
                                            diff.NewValue = docItem.ToString("###,###,###.00")
                                            diff.CurrentValue = docNo.ToString("###,###,###.00")
                                            diff.Description = "Sales Price"
                                            differences.Add(diff)
                                        Case "LENDINSURE"
                                            ' Text fields are compared whole, so values that
                                            ' differ only in inner spacing or punctuation still
                                            ' show as a difference.
                                            If ccFilePiece.InnerText.Trim = String.Empty OrElse String.Equals(ccFilePiece.InnerText, ccFile.CCMaster.LENDINSURE, StringComparison.CurrentCultureIgnoreCase) Then Continue For
                                            diff = New DataDifferences
                                            diff.Code = ccFilePiece.Name
                                            diff.Name = ccFilePiece.Name
                                            diff.NewValue = ccFilePiece.InnerText
                                            diff.CurrentValue = ccFile.CCMaster.LENDINSURE
                                            diff.Description = "Lender Insured"
                                            differences.Add(diff)
                                        Case "LENDATTMNT"
                                            If ccFilePiece.InnerText.Trim = String.Empty OrElse String.Equals(ccFilePiece.InnerText, ccFile.CCMaster.LENDATTMNT, StringComparison.CurrentCultureIgnoreCase) Then Continue For
                                            diff = New DataDifferences
                                            diff.Code = ccFilePiece.Name
                                            diff.Name = ccFilePiece.Name
                                            diff.NewValue = ccFilePiece.InnerText
                                            diff.CurrentValue = ccFile.CCMaster.LENDATTMNT
                                            diff.Description = "Lender Attachment"
                                            differences.Add(diff)
                                        Case "TITLEVEST"
                                            If ccFilePiece.InnerText.Trim = String.Empty OrElse String.Equals(ccFilePiece.InnerText, ccFile.CCMaster.TITLEVEST, StringComparison.CurrentCultureIgnoreCase) Then Continue For
                                            diff = New DataDifferences
                                            diff.Code = ccFilePiece.Name
                                            diff.Name = ccFilePiece.Name
                                            diff.NewValue = ccFilePiece.InnerText
                                            diff.CurrentValue = ccFile.CCMaster.TITLEVEST
                                            diff.Description = "Title Vested"
                                            differences.Add(diff)
                                        Case "TYPEESTATE"
                                            ' A missing estate type is set to -1 on ccFile itself
                                            ' so that it can be turned into text. That -1 stays on
                                            ' the record and is written back with CCMaster if any
                                            ' master-field row is accepted.
                                            If ccFile.CCMaster.TYPEESTATE Is Nothing Then ccFile.CCMaster.TYPEESTATE = -1
                                            ' The reply text is compared with the number's
                                            ' ToString form, so "02" differs from a stored 2.
                                            If (ccFilePiece.InnerText.Trim = String.Empty OrElse String.Equals(ccFilePiece.InnerText, ccFile.CCMaster.TYPEESTATE.ToString, StringComparison.CurrentCultureIgnoreCase)) Then Continue For
                                            diff = New DataDifferences
                                            diff.Code = ccFilePiece.Name
                                            diff.Name = ccFilePiece.Name
                                            diff.NewValue = ccFilePiece.InnerText
                                            diff.CurrentValue = ccFile.CCMaster.TYPEESTATE.ToString
                                            diff.Description = "Policy Type"
                                            differences.Add(diff)
                                        Case "BNAMESJOIN"
                                            If ccFilePiece.InnerText.Trim = String.Empty OrElse String.Equals(ccFilePiece.InnerText, ccFile.CCMaster.BNAMESJOIN, StringComparison.CurrentCultureIgnoreCase) Then Continue For
                                            diff = New DataDifferences
                                            diff.Code = ccFilePiece.Name
                                            diff.Name = ccFilePiece.Name
                                            diff.NewValue = ccFilePiece.InnerText
                                            diff.CurrentValue = ccFile.CCMaster.BNAMESJOIN
                                            diff.Description = "Buyer Names Joined"
                                            differences.Add(diff)
                                        Case "SNAMESJOIN"
                                            If ccFilePiece.InnerText.Trim = String.Empty OrElse String.Equals(ccFilePiece.InnerText, ccFile.CCMaster.SNAMESJOIN, StringComparison.CurrentCultureIgnoreCase) Then Continue For
                                            diff = New DataDifferences
                                            diff.Code = ccFilePiece.Name
                                            diff.Name = ccFilePiece.Name
                                            diff.NewValue = ccFilePiece.InnerText
                                            diff.CurrentValue = ccFile.CCMaster.SNAMESJOIN
                                            diff.Description = "Seller Names Joined"
                                            differences.Add(diff)
                                        Case "LOANNO"
                                            If ccFilePiece.InnerText.Trim = String.Empty OrElse String.Equals(ccFilePiece.InnerText, ccFile.CCMaster.LOANNO, StringComparison.CurrentCultureIgnoreCase) Then Continue For
                                            diff = New DataDifferences
                                            diff.Code = ccFilePiece.Name
                                            diff.Name = ccFilePiece.Name
                                            diff.NewValue = ccFilePiece.InnerText
                                            diff.CurrentValue = ccFile.CCMaster.LOANNO
                                            diff.Description = "Loan Number"
                                            differences.Add(diff)
                                        Case "LENDNAME"

                                            If (ccFilePiece.InnerText.Trim = String.Empty) OrElse String.Equals(ccFilePiece.InnerText, ccFile.CCMaster.LENDNAME, StringComparison.CurrentCultureIgnoreCase) Then Continue For
                                            diff = New DataDifferences
                                            diff.Code = ccFilePiece.Name
                                            diff.Name = ccFilePiece.Name
                                            diff.NewValue = ccFilePiece.InnerText
                                            diff.CurrentValue = ccFile.CCMaster.LENDNAME
                                            diff.Description = "Lender Name"
                                            differences.Add(diff)

                                    End Select
                                Next


                            Case "PROPERTY"
                                ' Counts PROPERTY sections in document order. The reply's n-th
                                ' section is matched with the file's n-th property, not by any
                                ' identifier in the XML.
                                propCount += 1

                                ' Sections beyond the number of properties the file already has
                                ' are skipped entirely, together with their parcels, deeds and
                                ' mortgages.
                                If propCount <= ccFile.Property.Count - 1 Then

                                    ' prop collects the reply's values for this property and is
                                    ' added to properties at the end of the section.
                                    Dim prop As New ccLink.PROPERTY

                                    prop.CCMasterID = ccFile.CCMaster.CCMasterID

                                    If propCount > ccFile.Property.Count - 1 Then

                                        propExtra -= 1
                                        prop.PROPIDENT = propExtra

                                        Dim propArray As List(Of ccLink.PROPERTY)
                                        propArray = ccFile.Property.ToList
                                        propArray.Add(prop)
                                        ccFile.Property = propArray.ToArray


                                    Else
                                        ' prop takes the existing property's PROPIDENT, so the
                                        ' parcels, deeds and mortgages read under this section are
                                        ' tied to that property.
                                        prop.PROPIDENT = ccFile.Property(propCount).PROPIDENT

                                    End If


                                    For Each propItem As System.Xml.XmlNode In fileSection.ChildNodes
                                        Select Case propItem.Name
                                            Case "PROPSTREET"
                                                ' Each field is copied into prop trimmed, before the
                                                ' comparison, so prop holds the reply value even
                                                ' when no row is added. The comparison and the row's
                                                ' new value use the untrimmed text.
                                                prop.PROPSTREET = propItem.InnerText.Trim
                                                If (propItem.InnerText.Trim = String.Empty) OrElse String.Equals(propItem.InnerText, ccFile.Property(propCount).PROPSTREET, StringComparison.CurrentCultureIgnoreCase) Then Continue For
                                                diff = New DataDifferences
                                                ' Code appends the property's 1-based number to the
                                                ' element name, and Description starts with
                                                ' "Property " and the same number. The accept
                                                ' handler splits the description to recover the
                                                ' number and strips it from the code, so both shapes
                                                ' must stay in step.
                                                diff.Code = propItem.Name & (propCount + 1).ToString
                                                diff.Name = propItem.Name
                                                diff.NewValue = propItem.InnerText
                                                diff.CurrentValue = ccFile.Property(propCount).PROPSTREET
                                                diff.Description = "Property " & (propCount + 1).ToString & " Street"
                                                differences.Add(diff)

                                            Case "PROPCITY"
                                                prop.PROPCITY = propItem.InnerText.Trim
                                                If (propItem.InnerText.Trim = String.Empty) OrElse String.Equals(propItem.InnerText, ccFile.Property(propCount).PROPCITY, StringComparison.CurrentCultureIgnoreCase) Then Continue For
                                                diff = New DataDifferences
                                                diff.Code = propItem.Name & (propCount + 1).ToString
                                                diff.Name = propItem.Name
                                                diff.NewValue = propItem.InnerText
                                                diff.CurrentValue = ccFile.Property(propCount).PROPCITY
                                                diff.Description = "Property " & (propCount + 1).ToString & " City"
                                                differences.Add(diff)

                                            Case "PROPSTATE"
                                                prop.PROPSTATE = propItem.InnerText.Trim
                                                If (propItem.InnerText.Trim = String.Empty) OrElse String.Equals(propItem.InnerText, ccFile.Property(propCount).PROPSTATE, StringComparison.CurrentCultureIgnoreCase) Then Continue For
                                                diff = New DataDifferences
                                                diff.Code = propItem.Name & (propCount + 1).ToString
                                                diff.Name = propItem.Name
                                                diff.NewValue = propItem.InnerText
                                                diff.CurrentValue = ccFile.Property(propCount).PROPSTATE
                                                diff.Description = "Property " & (propCount + 1).ToString & " State"
                                                differences.Add(diff)

                                            Case "PROPZIP"
                                                prop.PROPZIP = propItem.InnerText.Trim
                                                If (propItem.InnerText.Trim = String.Empty) OrElse String.Equals(propItem.InnerText, ccFile.Property(propCount).PROPZIP, StringComparison.CurrentCultureIgnoreCase) Then Continue For
                                                diff = New DataDifferences
                                                diff.Code = propItem.Name & (propCount + 1).ToString
                                                diff.Name = propItem.Name
                                                diff.NewValue = propItem.InnerText
                                                diff.CurrentValue = ccFile.Property(propCount).PROPZIP
                                                diff.Description = "Property " & (propCount + 1).ToString & " Zip"
                                                differences.Add(diff)

                                            Case "PROPCOUNTY"
                                                prop.PROPCOUNTY = propItem.InnerText.Trim
                                                If (propItem.InnerText.Trim = String.Empty) OrElse String.Equals(propItem.InnerText, ccFile.Property(propCount).PROPCOUNTY, StringComparison.CurrentCultureIgnoreCase) Then Continue For
                                                diff = New DataDifferences
                                                diff.Code = propItem.Name & (propCount + 1).ToString
                                                diff.Name = propItem.Name
                                                diff.NewValue = propItem.InnerText
                                                diff.CurrentValue = ccFile.Property(propCount).PROPCOUNTY
                                                diff.Description = "Property " & (propCount + 1).ToString & " County"
                                                differences.Add(diff)

                                            Case "PARCELID"
                                                prop.PARCELID = propItem.InnerText.Trim
                                                If (propItem.InnerText.Trim = String.Empty) OrElse String.Equals(propItem.InnerText, ccFile.Property(propCount).PARCELID, StringComparison.CurrentCultureIgnoreCase) Then Continue For
                                                diff = New DataDifferences
                                                diff.Code = propItem.Name & (propCount + 1).ToString
                                                diff.Name = propItem.Name
                                                diff.NewValue = propItem.InnerText
                                                diff.CurrentValue = ccFile.Property(propCount).PARCELID
                                                diff.Description = "Property " & (propCount + 1).ToString & " Parcel Id"
                                                differences.Add(diff)
                                            Case "SHORTLEGAL"
                                                prop.SHORTLEGAL = propItem.InnerText.Trim
                                                If (propItem.InnerText.Trim = String.Empty) OrElse String.Equals(propItem.InnerText, ccFile.Property(propCount).SHORTLEGAL, StringComparison.CurrentCultureIgnoreCase) Then Continue For
                                                diff = New DataDifferences
                                                diff.Code = propItem.Name & (propCount + 1).ToString
                                                diff.Name = propItem.Name
                                                diff.NewValue = propItem.InnerText
                                                diff.CurrentValue = ccFile.Property(propCount).SHORTLEGAL
                                                diff.Description = "Property " & (propCount + 1).ToString & " Short Legal"
                                                differences.Add(diff)

                                            Case "SUBDCONDO"
                                                prop.SUBDCONDO = propItem.InnerText.Trim
                                                If (propItem.InnerText.Trim = String.Empty) OrElse String.Equals(propItem.InnerText, ccFile.Property(propCount).SUBDCONDO, StringComparison.CurrentCultureIgnoreCase) Then Continue For
                                                diff = New DataDifferences
                                                diff.Code = propItem.Name & (propCount + 1).ToString
                                                diff.Name = propItem.Name
                                                diff.NewValue = propItem.InnerText
                                                diff.CurrentValue = ccFile.Property(propCount).SUBDCONDO
                                                diff.Description = "Property " & (propCount + 1).ToString & " Subdivision Name"
                                                differences.Add(diff)

                                            Case "LOTNO"
                                                prop.LOTNO = propItem.InnerText.Trim
                                                If (propItem.InnerText.Trim = String.Empty) OrElse String.Equals(propItem.InnerText, ccFile.Property(propCount).LOTNO, StringComparison.CurrentCultureIgnoreCase) Then Continue For
                                                diff = New DataDifferences
                                                diff.Code = propItem.Name & (propCount + 1).ToString
                                                diff.Name = propItem.Name
                                                diff.NewValue = propItem.InnerText
                                                diff.CurrentValue = ccFile.Property(propCount).LOTNO
                                                diff.Description = "Property " & (propCount + 1).ToString & " Lot Number"
                                                differences.Add(diff)

                                            Case "BLOCKNO"
                                                prop.BLOCKNO = propItem.InnerText.Trim
                                                If (propItem.InnerText.Trim = String.Empty) OrElse String.Equals(propItem.InnerText, ccFile.Property(propCount).BLOCKNO, StringComparison.CurrentCultureIgnoreCase) Then Continue For
                                                diff = New DataDifferences
                                                diff.Code = propItem.Name & (propCount + 1).ToString
                                                diff.Name = propItem.Name
                                                diff.NewValue = propItem.InnerText
                                                diff.CurrentValue = ccFile.Property(propCount).BLOCKNO
                                                diff.Description = "Property " & (propCount + 1).ToString & " Block Number"
                                                differences.Add(diff)

                                            Case "UNITNO"
                                                prop.UNITNO = propItem.InnerText.Trim
                                                If (propItem.InnerText.Trim = String.Empty) OrElse String.Equals(propItem.InnerText, ccFile.Property(propCount).UNITNO, StringComparison.CurrentCultureIgnoreCase) Then Continue For
                                                diff = New DataDifferences
                                                diff.Code = propItem.Name & (propCount + 1).ToString
                                                diff.Name = propItem.Name
                                                diff.NewValue = propItem.InnerText
                                                diff.CurrentValue = ccFile.Property(propCount).UNITNO
                                                diff.Description = "Property " & (propCount + 1).ToString & " Unit Number"
                                                differences.Add(diff)

                                            Case "WEEKNO"
                                                prop.WEEKNO = propItem.InnerText.Trim
                                                If (propItem.InnerText.Trim = String.Empty) OrElse String.Equals(propItem.InnerText, ccFile.Property(propCount).WEEKNO, StringComparison.CurrentCultureIgnoreCase) Then Continue For
                                                diff = New DataDifferences
                                                diff.Code = propItem.Name & (propCount + 1).ToString
                                                diff.Name = propItem.Name
                                                diff.NewValue = propItem.InnerText
                                                diff.CurrentValue = ccFile.Property(propCount).WEEKNO
                                                diff.Description = "Property " & (propCount + 1).ToString & " Week Number"
                                                differences.Add(diff)

                                            Case "BOOKNO"
                                                prop.BOOKNO = propItem.InnerText.Trim
                                                If (propItem.InnerText.Trim = String.Empty) OrElse String.Equals(propItem.InnerText, ccFile.Property(propCount).BOOKNO, StringComparison.CurrentCultureIgnoreCase) Then Continue For
                                                diff = New DataDifferences
                                                diff.Code = propItem.Name & (propCount + 1).ToString
                                                diff.Name = propItem.Name
                                                diff.NewValue = propItem.InnerText
                                                diff.CurrentValue = ccFile.Property(propCount).BOOKNO
                                                diff.Description = "Property " & (propCount + 1).ToString & " Book Number"
                                                differences.Add(diff)

                                            Case "PAGENO"
                                                prop.PAGENO = propItem.InnerText.Trim
                                                If (propItem.InnerText.Trim = String.Empty) OrElse String.Equals(propItem.InnerText, ccFile.Property(propCount).PAGENO, StringComparison.CurrentCultureIgnoreCase) Then Continue For
                                                diff = New DataDifferences
                                                diff.Code = propItem.Name & (propCount + 1).ToString
                                                diff.Name = propItem.Name
                                                diff.NewValue = propItem.InnerText
                                                diff.CurrentValue = ccFile.Property(propCount).PAGENO
                                                diff.Description = "Property " & (propCount + 1).ToString & " Page Number"
                                                differences.Add(diff)

                                            Case "SECTION"
                                                prop.SECTION = propItem.InnerText.Trim
                                                If (propItem.InnerText.Trim = String.Empty) OrElse String.Equals(propItem.InnerText, ccFile.Property(propCount).SECTION, StringComparison.CurrentCultureIgnoreCase) Then Continue For
                                                diff = New DataDifferences
                                                diff.Code = propItem.Name & (propCount + 1).ToString
                                                diff.Name = propItem.Name
                                                diff.NewValue = propItem.InnerText
                                                diff.CurrentValue = ccFile.Property(propCount).SECTION
                                                ' From here the grid labels differ from the element
                                                ' names: SECTION is shown as Range, LANDLOT as
                                                ' Section and DISTRICT as Township. Only the code
                                                ' decides which field is set on accept.
                                                diff.Description = "Property " & (propCount + 1).ToString & " Range"
                                                differences.Add(diff)

                                            Case "LANDLOT"
                                                prop.LANDLOT = propItem.InnerText.Trim
                                                If (propItem.InnerText.Trim = String.Empty) OrElse String.Equals(propItem.InnerText, ccFile.Property(propCount).LANDLOT, StringComparison.CurrentCultureIgnoreCase) Then Continue For
                                                diff = New DataDifferences
                                                diff.Code = propItem.Name & (propCount + 1).ToString
                                                diff.Name = propItem.Name
                                                diff.NewValue = propItem.InnerText
                                                diff.CurrentValue = ccFile.Property(propCount).LANDLOT
                                                diff.Description = "Property " & (propCount + 1).ToString & " Section"
                                                differences.Add(diff)

                                            Case "DISTRICT"
                                                prop.DISTRICT = propItem.InnerText.Trim
                                                If (propItem.InnerText.Trim = String.Empty) OrElse String.Equals(propItem.InnerText, ccFile.Property(propCount).DISTRICT, StringComparison.CurrentCultureIgnoreCase) Then Continue For
                                                diff = New DataDifferences
                                                diff.Code = propItem.Name & (propCount + 1).ToString
                                                diff.Name = propItem.Name
                                                diff.NewValue = propItem.InnerText
                                                diff.CurrentValue = ccFile.Property(propCount).DISTRICT
                                                diff.Description = "Property " & (propCount + 1).ToString & " Township"
                                                differences.Add(diff)

                                            Case "PROPTYPE"
                                                prop.PROPTYPE = propItem.InnerText.Trim
                                                If (propItem.InnerText.Trim = String.Empty) OrElse String.Equals(propItem.InnerText, ccFile.Property(propCount).PROPTYPE, StringComparison.CurrentCultureIgnoreCase) Then Continue For
                                                diff = New DataDifferences
                                                diff.Code = propItem.Name & (propCount + 1).ToString
                                                diff.Name = propItem.Name
                                                diff.NewValue = propItem.InnerText
                                                diff.CurrentValue = ccFile.Property(propCount).PROPTYPE
                                                diff.Description = "Property " & (propCount + 1).ToString & " Type"
                                                differences.Add(diff)

                                            Case "PARCELS"
                                                ' A PARCELS section holds several parcels. Each
                                                ' child that has children of its own becomes one
                                                ' PARCEL, tied to this property's PROPIDENT and to
                                                ' the file's master ID.
                                                If propItem.ChildNodes.Count > 0 Then
                                                    For Each parcel As System.Xml.XmlNode In propItem.ChildNodes
                                                        If parcel.ChildNodes.Count > 0 Then
                                                            Dim parcels0 As New ccLink.PARCEL
                                                            parcels0.CCMasterID = prop.CCMasterID
                                                            parcels0.PROPID = prop.PROPIDENT
                                                            ' TEXT starts empty rather than Nothing so the joins
                                                            ' below can append to it. For the same reason, the
                                                            ' Nothing test further down always passes.
                                                            parcels0.TEXT = String.Empty

                                                            For Each parcel_Det As System.Xml.XmlNode In parcel.ChildNodes

                                                                Select Case parcel_Det.Name
                                                                    Case "TYPECODE"
                                                                        ' Trimmed because the accept handler matches the
                                                                        ' type code exactly against the codes its checkboxes
                                                                        ' select.
                                                                        parcels0.TYPECODE = parcel_Det.InnerText.Trim

                                                                    Case "TEXT"
                                                                        ' Several TEXT children of one parcel are joined
                                                                        ' with a line break between them.
                                                                        If parcels0.TEXT <> String.Empty Then parcels0.TEXT &= vbNewLine
                                                                        parcels0.TEXT &= parcel_Det.InnerText.Trim
                                                                        ' For the partner named here, each carriage return
                                                                        ' in the joined text is replaced by a carriage
                                                                        ' return and line feed.
                                                                        If PartnerName = "TitleWrite" Then
                                                                            Dim test = parcels0.TEXT.IndexOf(ControlChars.Lf)
                                                                            parcels0.TEXT = parcels0.TEXT.Replace(vbCr, vbNewLine)
                                                                            test = parcels0.TEXT.IndexOf(ControlChars.Lf)
                                                                        End If

                                                                End Select
                                                            Next

                                                            If Not parcels0.TEXT Is Nothing Then
                                                                ' Parcels whose text is blank after trimming are
                                                                ' dropped. The rest go into parcels whatever their
                                                                ' type; the checkboxes choose which types are saved
                                                                ' on accept.
                                                                If parcels0.TEXT.Trim <> String.Empty Then parcels.Add(parcels0)

                                                            End If
                                                        End If
                                                    Next
                                                End If

                                            Case "PARCEL"
                                                ' A single PARCEL element is one parcel, and its
                                                ' details are its own children.
                                                If propItem.ChildNodes.Count > 0 Then
                                                    Dim parcels1 As New ccLink.PARCEL
                                                    parcels1.CCMasterID = prop.CCMasterID
                                                    parcels1.PROPID = prop.PROPIDENT
                                                    parcels1.TEXT = String.Empty
                                                    Dim stringData As String = String.Empty
                                                    For Each parcel_Det As System.Xml.XmlNode In propItem.ChildNodes

                                                        Select Case parcel_Det.Name
                                                            Case "TYPECODE"
                                                                parcels1.TYPECODE = parcel_Det.InnerText.Trim

                                                            Case "TEXT"
                                                                ' For the partner named here, each TEXT child
                                                                ' becomes its own clause. Unless it starts with NOTE
                                                                ' in any case, it gets [#] and a tab in front and a
                                                                ' blank line after. So "Taxes due" becomes [#], a
                                                                ' tab, Taxes due and two line breaks; NOTE text and
                                                                ' blank text are appended as they are.
                                                                If PartnerName = "CATIC" Then
                                                                    stringData = parcel_Det.InnerText.Trim
                                                                    ' The length test keeps Substring from throwing on
                                                                    ' text shorter than four characters.
                                                                    If stringData.Trim <> String.Empty AndAlso Not (stringData.Length >= 4 AndAlso stringData.Substring(0, 4).ToUpper = "NOTE") Then
                                                                        stringData = String.Concat("[#]", vbTab, stringData, vbNewLine, vbNewLine)
                                                                    End If
                                                                    ' Clauses are concatenated with no further
                                                                    ' separator, since each one carries its own line
                                                                    ' breaks.
                                                                    parcels1.TEXT &= stringData

                                                                Else
                                                                    ' Other partners' TEXT children are joined with one
                                                                    ' line break, as in the PARCELS case.
                                                                    If parcels1.TEXT <> String.Empty Then parcels1.TEXT &= vbNewLine
                                                                    parcels1.TEXT &= parcel_Det.InnerText.Trim
                                                                    If PartnerName = "TitleWrite" Then
                                                                        Dim test = parcels1.TEXT.IndexOf(ControlChars.Lf)
                                                                        parcels1.TEXT = parcels1.TEXT.Replace(vbCr, vbNewLine)
                                                                        test = parcels1.TEXT.IndexOf(ControlChars.Lf)
                                                                    End If

                                                                End If

                                                        End Select
                                                    Next

                                                    If Not parcels1.TEXT Is Nothing Then
                                                        If parcels1.TEXT.Trim <> String.Empty Then parcels.Add(parcels1)

                                                    End If

                                                End If


                                            Case "EXISTMTGS"
                                                ' The EXISTMTGS form holds several mortgages, one
                                                ' per child that has children. The EXISTMTG case
                                                ' below reads the single-mortgage form, whose fields
                                                ' are direct children.
                                                If propItem.ChildNodes.Count > 0 Then
                                                    'mutiple mtgs

                                                    For Each mtge As System.Xml.XmlNode In propItem.ChildNodes
                                                        If mtge.ChildNodes.Count > 0 Then
                                                            Dim emtg As New ccLink.EXISTMTG
                                                            emtg.CCMasterID = ccFile.CCMaster.CCMasterID
                                                            ' Each mortgage is tied to the file and, through
                                                            ' EMTGPROPID, to the matched property. The accept
                                                            ' handler deletes by that property ID before adding
                                                            ' these.
                                                            emtg.EMTGPROPID = prop.PROPIDENT

                                                            For Each mtgeDetail As System.Xml.XmlNode In mtge.ChildNodes
                                                                Select Case mtgeDetail.Name
                                                                    Case "EMTGIDENT"
                                                                        emtg.EMTGIDENT = mtgeDetail.InnerText
                                                                    Case "MTGENAME"
                                                                        emtg.MTGENAME = mtgeDetail.InnerText
                                                                    Case "MTGESTREET"
                                                                        emtg.MTGESTREET = mtgeDetail.InnerText
                                                                    Case "MTGECITY"
                                                                        emtg.MTGECITY = mtgeDetail.InnerText
                                                                    Case "MTGESTATE"
                                                                        emtg.MTGESTATE = mtgeDetail.InnerText
                                                                    Case "MTGEZIP"
                                                                        emtg.MTGEZIP = mtgeDetail.InnerText
                                                                    Case "MTGRNAME"
                                                                        emtg.MTGRNAME = mtgeDetail.InnerText
                                                                    Case "MTGRSTREET"
                                                                        emtg.MTGRSTREET = mtgeDetail.InnerText
                                                                    Case "MTGRCITY"
                                                                        emtg.MTGRCITY = mtgeDetail.InnerText
                                                                    Case "MTGRSTATE"
                                                                        emtg.MTGRSTATE = mtgeDetail.InnerText
                                                                    Case "MTGRZIP"
                                                                        emtg.MTGRZIP = mtgeDetail.InnerText
                                                                    Case "MTGDATE"
                                                                        ' When the reply sends an empty date, or the blank
                                                                        ' mask of spaces and slashes, Continue For moves to
                                                                        ' the next detail element and leaves the date unset.
                                                                        ' Any other text is assigned to the date property,
                                                                        ' and the assignment throws if the text cannot be
                                                                        ' converted.
                                                                        If mtgeDetail.InnerText.ToString = String.Empty OrElse mtgeDetail.InnerText.ToString = "  /  /    " Then Continue For
                                                                        emtg.MTGDATE = mtgeDetail.InnerText
                                                                    Case "MTGRECDATE"
                                                                        If mtgeDetail.InnerText.ToString = String.Empty OrElse mtgeDetail.InnerText.ToString = "  /  /    " Then Continue For
                                                                        emtg.MTGRECDATE = mtgeDetail.InnerText
                                                                    Case "MTGAMOUNT"
                                                                        ' An empty amount is left unset rather than
                                                                        ' assigned.
                                                                        If mtgeDetail.InnerText.ToString = String.Empty Then Continue For
                                                                        emtg.MTGAMOUNT = mtgeDetail.InnerText
                                                                    Case "MTGBOOKNO"
                                                                        emtg.MTGBOOKNO = mtgeDetail.InnerText
                                                                    Case "MTGPAGENO"
                                                                        emtg.MTGPAGENO = mtgeDetail.InnerText
                                                                    Case "MTGACCTNO"
                                                                        emtg.MTGACCTNO = mtgeDetail.InnerText
                                                                    Case "MTGOPENEND"
                                                                        If mtgeDetail.InnerText = String.Empty Then Continue For
                                                                        ' Only the exact text T means open-ended; any other
                                                                        ' non-empty text, including lower-case t, sets
                                                                        ' False.
                                                                        If mtgeDetail.InnerText = "T" Then emtg.MTGOPENEND = True Else emtg.MTGOPENEND = False
                                                                    Case "MTGASSIGN"
                                                                        emtg.MTGASSIGN = mtgeDetail.InnerText
                                                                    Case "MTGOTHER"
                                                                        emtg.MTGOTHER = mtgeDetail.InnerText
                                                                    Case "MTGSAT"
                                                                        emtg.MTGSAT = mtgeDetail.InnerText
                                                                    Case "EMTGCRITN"
                                                                        ' An empty value leaves the new record's default in
                                                                        ' place.
                                                                        If mtgeDetail.InnerText <> String.Empty Then emtg.EMTGCRITN = mtgeDetail.InnerText
                                                                End Select
                                                            Next

                                                            ' Added whether or not any detail name matched, as
                                                            ' long as the mortgage element had children.
                                                            ExistMtgs.Add(emtg)

                                                        End If

                                                    Next

                                                End If
                                            ' Same field handling as the EXISTMTGS case, for one
                                            ' mortgage written directly under the property.
                                            Case "EXISTMTG"
                                                If propItem.ChildNodes.Count > 0 Then

                                                    Dim emtg As New ccLink.EXISTMTG
                                                    emtg.CCMasterID = ccFile.CCMaster.CCMasterID
                                                    emtg.EMTGPROPID = prop.PROPIDENT

                                                    For Each mtge As System.Xml.XmlNode In propItem.ChildNodes
                                                        Select Case mtge.Name
                                                            Case "EMTGIDENT"
                                                                emtg.EMTGIDENT = mtge.InnerText
                                                            Case "MTGENAME"
                                                                emtg.MTGENAME = mtge.InnerText
                                                            Case "MTGESTREET"
                                                                emtg.MTGESTREET = mtge.InnerText
                                                            Case "MTGECITY"
                                                                emtg.MTGECITY = mtge.InnerText
                                                            Case "MTGESTATE"
                                                                emtg.MTGESTATE = mtge.InnerText
                                                            Case "MTGEZIP"
                                                                emtg.MTGEZIP = mtge.InnerText
                                                            Case "MTGRNAME"
                                                                emtg.MTGRNAME = mtge.InnerText
                                                            Case "MTGRSTREET"
                                                                emtg.MTGRSTREET = mtge.InnerText
                                                            Case "MTGRCITY"
                                                                emtg.MTGRCITY = mtge.InnerText
                                                            Case "MTGRSTATE"
                                                                emtg.MTGRSTATE = mtge.InnerText
                                                            Case "MTGRZIP"
                                                                emtg.MTGRZIP = mtge.InnerText
                                                            Case "MTGDATE"
                                                                If mtge.InnerText.ToString = String.Empty OrElse mtge.InnerText.ToString = "  /  /    " Then Continue For
                                                                emtg.MTGDATE = mtge.InnerText
                                                            Case "MTGRECDATE"
                                                                If mtge.InnerText.ToString = String.Empty OrElse mtge.InnerText.ToString = "  /  /    " Then Continue For
                                                                emtg.MTGRECDATE = mtge.InnerText
                                                            Case "MTGAMOUNT"
                                                                If mtge.InnerText.ToString = String.Empty Then Continue For
                                                                emtg.MTGAMOUNT = mtge.InnerText
                                                            Case "MTGBOOKNO"
                                                                emtg.MTGBOOKNO = mtge.InnerText
                                                            Case "MTGPAGENO"
                                                                emtg.MTGPAGENO = mtge.InnerText
                                                            Case "MTGACCTNO"
                                                                emtg.MTGACCTNO = mtge.InnerText
                                                            Case "MTGOPENEND"
                                                                If mtge.InnerText = String.Empty Then Continue For
                                                                If mtge.InnerText = "T" Then emtg.MTGOPENEND = True Else emtg.MTGOPENEND = False
                                                            Case "MTGASSIGN"
                                                                emtg.MTGASSIGN = mtge.InnerText
                                                            Case "MTGOTHER"
                                                                emtg.MTGOTHER = mtge.InnerText
                                                            Case "MTGSAT"
                                                                emtg.MTGSAT = mtge.InnerText
                                                            Case "EMTGCRITN"
                                                                If mtge.InnerText <> String.Empty Then emtg.EMTGCRITN = mtge.InnerText

                                                        End Select

                                                    Next

                                                    ExistMtgs.Add(emtg)

                                                End If
                                            Case "DEEDS"
                                                If propItem.ChildNodes.Count > 0 Then


                                                    ' DEEDS comes in two shapes. When its first child is
                                                    ' a DEED element, every child is one deed; otherwise
                                                    ' the children of DEEDS are the fields of a single
                                                    ' deed. Only the first child's name decides, so a
                                                    ' mixed list is read as the first shape.
                                                    If propItem.FirstChild.Name = "DEED" Then
                                                        For Each deedNode As System.Xml.XmlNode In propItem.ChildNodes
                                                            Dim deed As New ccLink.DEED
                                                            deed.CCMasterID = ccFile.CCMaster.CCMasterID
                                                            deed.PROPID = prop.PROPIDENT

                                                            ' A DEED element with no children is skipped, so no
                                                            ' empty deed is collected.
                                                            If deedNode.ChildNodes.Count > 0 Then
                                                                For Each deedDid As System.Xml.XmlNode In deedNode.ChildNodes

                                                                    Select Case deedDid.Name
                                                                        Case "IDENTIFY"
                                                                            deed.IDENTIFY = deedDid.InnerText
                                                                        Case "GRANTEE"
                                                                            deed.GRANTEE = deedDid.InnerText
                                                                        Case "GRANTOR"
                                                                            deed.GRANTOR = deedDid.InnerText
                                                                        Case "TYPEOFDEED"
                                                                            deed.TYPEOFDEED = deedDid.InnerText
                                                                        Case "INSTRDATE"
                                                                            ' Empty and masked dates are skipped, as for
                                                                            ' mortgages, so only other text reaches the date
                                                                            ' assignment.
                                                                            If deedDid.InnerText.ToString = String.Empty OrElse deedDid.InnerText.ToString = "  /  /    " Then Continue For
                                                                            deed.INSTRDATE = deedDid.InnerText
                                                                        Case "MANOFTITLE"
                                                                            deed.MANOFTITLE = deedDid.InnerText
                                                                        Case "RECDATE"
                                                                            If deedDid.InnerText.ToString = String.Empty OrElse deedDid.InnerText.ToString = "  /  /    " Then Continue For
                                                                            deed.RECDATE = deedDid.InnerText
                                                                        Case "BOOKPAGE"
                                                                            deed.BOOKPAGE = deedDid.InnerText
                                                                        Case "DOCNUMBER"
                                                                            deed.DOCNUMBER = deedDid.InnerText
                                                                        Case "CONSIDER"
                                                                            If deedDid.InnerText = String.Empty Then Continue For
                                                                            deed.CONSIDER = deedDid.InnerText
                                                                        Case "ADDRESS"
                                                                            deed.ADDRESS = deedDid.InnerText
                                                                        Case "OTHERINFO"
                                                                            deed.OTHERINFO = deedDid.InnerText
                                                                        Case "PAGENO"
                                                                            deed.PAGENO = deedDid.InnerText

                                                                    End Select
                                                                Next

                                                                Deeds.Add(deed)

                                                            End If
                                                        Next
                                                    ElseIf propItem.ChildNodes.Count > 0 Then

                                                        Dim deed As New ccLink.DEED
                                                        deed.CCMasterID = ccFile.CCMaster.CCMasterID
                                                        deed.PROPID = prop.PROPIDENT

                                                        For Each deedDid As System.Xml.XmlNode In propItem.ChildNodes
                                                            Select Case deedDid.Name
                                                                Case "IDENTIFY"
                                                                    deed.IDENTIFY = deedDid.InnerText
                                                                Case "GRANTEE"
                                                                    deed.GRANTEE = deedDid.InnerText
                                                                Case "GRANTOR"
                                                                    deed.GRANTOR = deedDid.InnerText
                                                                Case "TYPEOFDEED"
                                                                    deed.TYPEOFDEED = deedDid.InnerText
                                                                Case "INSTRDATE"
                                                                    If deedDid.InnerText.ToString = String.Empty OrElse deedDid.InnerText.ToString = "  /  /    " Then Continue For
                                                                    deed.INSTRDATE = deedDid.InnerText
                                                                Case "MANOFTITLE"
                                                                    deed.MANOFTITLE = deedDid.InnerText
                                                                Case "RECDATE"
                                                                    If deedDid.InnerText.ToString = String.Empty OrElse deedDid.InnerText.ToString = "  /  /    " Then Continue For
                                                                    deed.RECDATE = deedDid.InnerText
                                                                Case "BOOKPAGE"
                                                                    deed.BOOKPAGE = deedDid.InnerText
                                                                Case "DOCNUMBER"
                                                                    deed.DOCNUMBER = deedDid.InnerText
                                                                Case "CONSIDER"
                                                                    If deedDid.InnerText = String.Empty Then Continue For
                                                                    deed.CONSIDER = deedDid.InnerText
                                                                Case "ADDRESS"
                                                                    deed.ADDRESS = deedDid.InnerText
                                                                Case "OTHERINFO"
                                                                    deed.OTHERINFO = deedDid.InnerText
                                                                Case "PAGENO"
                                                                    deed.PAGENO = deedDid.InnerText

                                                            End Select

                                                        Next

                                                        Deeds.Add(deed)


                                                    End If

                                                End If

                                        End Select

                                    Next
                                    ' properties receives one entry per matched PROPERTY section,
                                    ' in the file's property order.
                                    properties.Add(prop)
                                End If
                            Case "JUDGMENTS"

                                ' Judgments belong to the file, not to a property. Each child of
                                ' JUDGMENTS with children becomes one record carrying only the
                                ' master ID, and on accept all of the file's judgments are
                                ' replaced.
                                If fileSection.ChildNodes.Count > 0 Then

                                    For Each judge As System.Xml.XmlNode In fileSection.ChildNodes

                                        If judge.ChildNodes.Count > 0 Then

                                            Dim judgement As New ccLink.JUDGMENT
                                            judgement.CCMasterID = ccFile.CCMaster.CCMasterID

                                            For Each judgeDet As System.Xml.XmlNode In judge.ChildNodes

                                                Select Case judgeDet.Name
                                                    Case "JUDGIDENT"
                                                        judgement.JUDGIDENT = judgeDet.InnerText
                                                    Case "JUDGPLAIN"
                                                        judgement.JUDGPLAIN = judgeDet.InnerText
                                                    Case "JUDGDEFEND"
                                                        judgement.JUDGDEFEND = judgeDet.InnerText
                                                    Case "JUDGTYPE"
                                                        judgement.JUDGTYPE = judgeDet.InnerText
                                                    Case "JUDGAMOUNT"
                                                        judgement.JUDGAMOUNT = judgeDet.InnerText
                                                    Case "JUDGBKPG"
                                                        judgement.JUDGBKPG = judgeDet.InnerText
                                                    Case "JUDGDATE"
                                                        If judgeDet.InnerText.ToString = String.Empty OrElse judgeDet.InnerText.ToString = "  /  /    " Then Continue For
                                                        judgement.JUDGDATE = judgeDet.InnerText
                                                    Case "JUDGRECDAT"
                                                        If judgeDet.InnerText.ToString = String.Empty OrElse judgeDet.InnerText.ToString = "  /  /    " Then Continue For
                                                        judgement.JUDGRECDAT = judgeDet.InnerText
                                                    Case "JUDGNUMBER"
                                                        judgement.JUDGNUMBER = judgeDet.InnerText
                                                    Case "JUDGINFO"
                                                        judgement.JUDGINFO = judgeDet.InnerText
                                                    Case "JUDGPAGE"
                                                        judgement.JUDGPAGE = judgeDet.InnerText
                                                End Select
                                            Next

                                            ' Added whether or not any detail name matched, as
                                            ' long as the judgment element had children.
                                            Judgments.Add(judgement)
                                        End If

                                    Next

                                End If

                            Case "TICOMMITS"
                                ' Commitment fields. The same element names appear under TILENDERS
                                ' and TIOWNERS, which is why each Description starts with the
                                ' section's word: the accept handler chooses the record from that
                                ' word.
                                If fileSection.ChildNodes.Count > 0 Then
                                    For Each ticom As System.Xml.XmlNode In fileSection.ChildNodes
                                        Select Case ticom.Name
                                            Case "COMMITNO"
                                                ' Unlike the master fields, only an exactly empty
                                                ' reply is skipped here, so text made only of spaces
                                                ' can become a row.
                                                If ticom.InnerText = String.Empty OrElse String.Equals(ticom.InnerText, ccFile.TiCommit.COMMITNO, StringComparison.CurrentCultureIgnoreCase) Then Continue For
                                                diff = New DataDifferences
                                                diff.Code = ticom.Name
                                                diff.Name = ticom.Name
                                                diff.NewValue = ticom.InnerText
                                                diff.CurrentValue = ccFile.TiCommit.COMMITNO
                                                diff.Description = "Commitment Number"
                                                differences.Add(diff)
                                            Case "ISSUEDATE"
                                                Dim DiffCurrentValue As String = String.Empty
                                                Dim newValue As String = String.Empty
                                                ' Both dates are reduced to MM/dd/yyyy text before
                                                ' they are compared, so a time of day on either
                                                ' value does not make them differ.
                                                Dim docValue As Date
                                                If ccFile.TiCommit.ISSUEDATE IsNot Nothing Then
                                                    docValue = ccFile.TiCommit.ISSUEDATE
                                                    DiffCurrentValue = docValue.ToString("MM/dd/yyyy")
                                                End If
                                                If ticom.InnerText <> String.Empty AndAlso ticom.InnerText <> "  /  /    " Then
                                                    ' The reply is parsed with the invariant culture,
                                                    ' which reads numeric dates month first. Text it
                                                    ' cannot parse throws and ends the load.
                                                    docValue = Date.Parse(ticom.InnerText, Globalization.CultureInfo.InvariantCulture)
                                                    ' ToString with this format uses the current
                                                    ' culture's date separator for the slash, and
                                                    ' SetField parses with the same culture, so the text
                                                    ' round-trips on accept.
                                                    newValue = docValue.ToString("MM/dd/yyyy")
                                                End If

                                                ' An empty reply date, or one equal to the stored
                                                ' date, makes no row. A blank stored date with a
                                                ' reply date makes a row whose current value is
                                                ' empty.
                                                If newValue = String.Empty OrElse String.Equals(DiffCurrentValue, newValue, StringComparison.CurrentCultureIgnoreCase) Then Continue For
                                                diff = New DataDifferences
                                                diff.Code = ticom.Name
                                                diff.Name = ticom.Name
                                                diff.NewValue = newValue
                                                diff.CurrentValue = DiffCurrentValue
                                                diff.Description = "Commitment Issue Date"
                                                differences.Add(diff)
                                            Case "ISSUETIME"
                                                Dim DiffCurrentValue As String = String.Empty
                                                Dim newValue As String = String.Empty
                                                If ccFile.TiCommit.ISSUETIME IsNot Nothing Then
                                                    ' The stored time is a number of the form hhmmss:
                                                    ' 93000 is padded to 093000 and shown as 09:30:00.
                                                    ' The values 0 and -1 mean no time and become empty.
                                                    DiffCurrentValue = ccFile.TiCommit.ISSUETIME.ToString
                                                    If DiffCurrentValue = "0" OrElse DiffCurrentValue = "-1" OrElse DiffCurrentValue = String.Empty Then
                                                        DiffCurrentValue = String.Empty
                                                    Else
                                                        If DiffCurrentValue.Length < 6 Then DiffCurrentValue = DiffCurrentValue.PadLeft(6, "0"c)
                                                        DiffCurrentValue = Mid(DiffCurrentValue, 1, 2) & ":" & Mid(DiffCurrentValue, 3, 2) & ":" & Mid(DiffCurrentValue, 5)
                                                    End If
                                                End If

                                                newValue = ticom.InnerText
                                                If newValue = "0" OrElse newValue = "-1" OrElse newValue = String.Empty Then
                                                    newValue = String.Empty
                                                Else
                                                    ' Reply times are brought to six digits. Four digits
                                                    ' are read as hhmm and get 00 seconds, so 1430
                                                    ' becomes 14:30:00; five digits get a leading zero,
                                                    ' so 93000 becomes 09:30:00. Mid counts from 1, and
                                                    ' the last part takes whatever follows the fourth
                                                    ' character.
                                                    If newValue.Length = 4 Then newValue = newValue & "00"
                                                    If newValue.Length < 6 Then newValue = "0" & newValue
                                                    newValue = Mid(newValue, 1, 2) & ":" & Mid(newValue, 3, 2) & ":" & Mid(newValue, 5)
                                                End If

                                                ' An empty reply time never makes a row. On accept,
                                                ' SetField strips the colons and stores 09:30:00 as
                                                ' the number 93000.
                                                If newValue = String.Empty OrElse String.Equals(DiffCurrentValue, newValue, StringComparison.CurrentCultureIgnoreCase) Then Continue For
                                                diff = New DataDifferences
                                                diff.Code = ticom.Name
                                                diff.Name = ticom.Name
                                                diff.NewValue = newValue
                                                diff.CurrentValue = DiffCurrentValue
                                                diff.Description = "Commitment Issue Time"
                                                differences.Add(diff)
                                            Case "EFFDATE"
                                                Dim DiffCurrentValue As String = String.Empty
                                                Dim newValue As String = String.Empty
                                                Dim docValue As Date
                                                If ccFile.TiCommit.EFFDATE IsNot Nothing Then
                                                    docValue = ccFile.TiCommit.EFFDATE
                                                    DiffCurrentValue = docValue.ToString("MM/dd/yyyy")
                                                End If
                                                If ticom.InnerText <> String.Empty AndAlso ticom.InnerText <> "  /  /    " Then
                                                    docValue = Date.Parse(ticom.InnerText, Globalization.CultureInfo.InvariantCulture)
                                                    newValue = docValue.ToString("MM/dd/yyyy")
                                                End If

                                                If newValue = String.Empty OrElse String.Equals(DiffCurrentValue, newValue, StringComparison.CurrentCultureIgnoreCase) Then Continue For
                                                diff = New DataDifferences
                                                diff.Code = ticom.Name
                                                diff.Name = ticom.Name
                                                diff.NewValue = newValue
                                                diff.CurrentValue = DiffCurrentValue
                                                diff.Description = "Commitment Effective Date"
                                                differences.Add(diff)
                                            Case "EFFTIME"
                                                Dim DiffCurrentValue As String = String.Empty
                                                Dim newValue As String = String.Empty
                                                If ccFile.TiCommit.EFFTIME IsNot Nothing Then
                                                    DiffCurrentValue = ccFile.TiCommit.EFFTIME.ToString
                                                    If DiffCurrentValue = "0" OrElse DiffCurrentValue = "-1" OrElse DiffCurrentValue = String.Empty Then
                                                        DiffCurrentValue = String.Empty
                                                    Else
                                                        If DiffCurrentValue.Length < 6 Then DiffCurrentValue = DiffCurrentValue.PadLeft(6, "0"c)
                                                        DiffCurrentValue = Mid(DiffCurrentValue, 1, 2) & ":" & Mid(DiffCurrentValue, 3, 2) & ":" & Mid(DiffCurrentValue, 5)
                                                    End If
                                                End If

                                                ' For effective times an AM or PM marker is replaced
                                                ' by 00 before padding, so 0930AM becomes 093000 and
                                                ' then 09:30:00.
                                                newValue = ticom.InnerText.Replace("AM", "00")
                                                newValue = newValue.Replace("PM", "00")
                                                If newValue = "0" OrElse newValue = "-1" OrElse newValue = String.Empty Then
                                                    newValue = String.Empty
                                                Else
                                                    If newValue.Length = 4 Then newValue = newValue & "00"
                                                    If newValue.Length < 6 Then newValue = "0" & newValue
                                                    newValue = Mid(newValue, 1, 2) & ":" & Mid(newValue, 3, 2) & ":" & Mid(newValue, 5)
                                                End If

                                                ' The same skip rule as the other fields, written as
                                                ' a positive test.
                                                If newValue <> String.Empty AndAlso Not String.Equals(DiffCurrentValue, newValue, StringComparison.CurrentCultureIgnoreCase) Then
                                                    diff = New DataDifferences
                                                    diff.Code = ticom.Name
                                                    diff.Name = ticom.Name
                                                    diff.NewValue = newValue
                                                    diff.CurrentValue = DiffCurrentValue
                                                    diff.Description = "Commitment Effective Time"
                                                    differences.Add(diff)
                                                End If
                                        End Select
                                    Next
                                End If

                            Case "TILENDERS"
                                If fileSection.ChildNodes.Count > 0 Then
                                    For Each lender As System.Xml.XmlNode In fileSection.ChildNodes
                                        Select Case lender.Name
                                            Case "POLICYNO"
                                                ' Lender-policy fields, compared against
                                                ' ccFile.TiLender. Every Description here begins
                                                ' with Lender, so the accept handler writes these
                                                ' rows to that record.
                                                If lender.InnerText = String.Empty OrElse String.Equals(lender.InnerText, ccFile.TiLender.POLICYNO, StringComparison.CurrentCultureIgnoreCase) Then Continue For
                                                diff = New DataDifferences
                                                diff.Code = lender.Name
                                                diff.Name = lender.Name
                                                diff.NewValue = lender.InnerText
                                                diff.CurrentValue = ccFile.TiLender.POLICYNO
                                                diff.Description = "Lender Policy Number"
                                                differences.Add(diff)
                                            Case "ESTATETYP"
                                                If lender.InnerText = String.Empty OrElse String.Equals(lender.InnerText, ccFile.TiLender.ESTATETYP, StringComparison.CurrentCultureIgnoreCase) Then Continue For
                                                diff = New DataDifferences
                                                diff.Code = lender.Name
                                                diff.Name = lender.Name
                                                diff.NewValue = lender.InnerText
                                                diff.CurrentValue = ccFile.TiLender.ESTATETYP
                                                diff.Description = "Lender Estate Type"
                                                differences.Add(diff)
                                            Case "COVERAGE"
                                                ' Coverage uses the same formatted-amount comparison
                                                ' as the loan amount; zero or blank coverage in the
                                                ' reply is skipped.
                                                Dim docItem As Decimal = 0
                                                Dim docNo As Decimal = 0
                                                If lender.InnerText <> String.Empty Then docItem = CDec(lender.InnerText)
                                                If ccFile.TiLender.COVERAGE IsNot Nothing Then docNo = CDec(ccFile.TiLender.COVERAGE)
                                                If docItem.ToString("###,###,###.00") = ".00" OrElse String.Equals(docItem.ToString("###,###,###.00"), docNo.ToString("###,###,###.00"), StringComparison.CurrentCultureIgnoreCase) Then Continue For
                                                diff = New DataDifferences
                                                diff.Code = lender.Name
                                                diff.Name = lender.Name
                                                diff.NewValue = docItem.ToString("###,###,###.00")
                                                diff.CurrentValue = docNo.ToString("###,###,###.00")
                                                diff.Description = "Lender Policy Coverage"

                                                differences.Add(diff)
                                            Case "ISSUEDATE"
                                                Dim DiffCurrentValue As String = String.Empty
                                                Dim newValue As String = String.Empty
                                                Dim docValue As Date
                                                If ccFile.TiLender.ISSUEDATE IsNot Nothing Then
                                                    docValue = ccFile.TiLender.ISSUEDATE
                                                    DiffCurrentValue = docValue.ToString("MM/dd/yyyy")
                                                End If
                                                If lender.InnerText <> String.Empty AndAlso lender.InnerText <> "  /  /    " Then
                                                    docValue = Date.Parse(lender.InnerText, Globalization.CultureInfo.InvariantCulture)
                                                    newValue = docValue.ToString("MM/dd/yyyy")
                                                End If

                                                If newValue = String.Empty OrElse String.Equals(DiffCurrentValue, newValue, StringComparison.CurrentCultureIgnoreCase) Then Continue For
                                                diff = New DataDifferences
                                                diff.Code = lender.Name
                                                diff.Name = lender.Name
                                                diff.NewValue = newValue
                                                diff.CurrentValue = DiffCurrentValue
                                                diff.Description = "Lender Policy Issue Date"
                                                differences.Add(diff)
                                            Case "ISSUETIME"
                                                Dim DiffCurrentValue As String = String.Empty
                                                Dim newValue As String = String.Empty
                                                If ccFile.TiLender.ISSUETIME IsNot Nothing Then
                                                    DiffCurrentValue = ccFile.TiLender.ISSUETIME.ToString
                                                    If DiffCurrentValue = "0" OrElse DiffCurrentValue = "-1" OrElse DiffCurrentValue = String.Empty Then
                                                        DiffCurrentValue = String.Empty
                                                    Else
                                                        If DiffCurrentValue.Length < 6 Then DiffCurrentValue = DiffCurrentValue.PadLeft(6, "0"c)
                                                        DiffCurrentValue = Mid(DiffCurrentValue, 1, 2) & ":" & Mid(DiffCurrentValue, 3, 2) & ":" & Mid(DiffCurrentValue, 5)
                                                    End If
                                                End If

                                                ' Issue times here, unlike the commitment's, also
                                                ' drop AM and PM markers before padding.
                                                newValue = lender.InnerText
                                                newValue = newValue.Replace("AM", "00")
                                                newValue = newValue.Replace("PM", "00")

                                                If newValue = "0" OrElse newValue = "-1" OrElse newValue = String.Empty Then
                                                    newValue = String.Empty
                                                Else
                                                    If newValue.Length = 4 Then newValue = newValue & "00"
                                                    If newValue.Length < 6 Then newValue = "0" & newValue
                                                    newValue = Mid(newValue, 1, 2) & ":" & Mid(newValue, 3, 2) & ":" & Mid(newValue, 5)
                                                End If

                                                If newValue = String.Empty OrElse String.Equals(DiffCurrentValue, newValue, StringComparison.CurrentCultureIgnoreCase) Then Continue For
                                                diff = New DataDifferences
                                                diff.Code = lender.Name
                                                diff.Name = lender.Name
                                                diff.NewValue = newValue
                                                diff.CurrentValue = DiffCurrentValue
                                                diff.Description = "Lender Policy Issue Time"
                                                differences.Add(diff)
                                            Case "EFFDATE"
                                                Dim DiffCurrentValue As String = String.Empty
                                                Dim newValue As String = String.Empty
                                                Dim docValue As Date
                                                If ccFile.TiLender.EFFDATE IsNot Nothing Then
                                                    docValue = ccFile.TiLender.EFFDATE
                                                    DiffCurrentValue = docValue.ToString("MM/dd/yyyy")
                                                End If
                                                If lender.InnerText <> String.Empty AndAlso lender.InnerText <> "  /  /    " Then
                                                    docValue = Date.Parse(lender.InnerText, Globalization.CultureInfo.InvariantCulture)
                                                    newValue = docValue.ToString("MM/dd/yyyy")
                                                End If

                                                If newValue = String.Empty OrElse String.Equals(DiffCurrentValue, newValue, StringComparison.CurrentCultureIgnoreCase) Then Continue For
                                                diff = New DataDifferences
                                                diff.Code = lender.Name
                                                diff.Name = lender.Name
                                                diff.NewValue = newValue
                                                diff.CurrentValue = DiffCurrentValue
                                                diff.Description = "Lender Policy Effective Date"
                                                differences.Add(diff)
                                            Case "EFFTIME"
                                                Dim DiffCurrentValue As String = String.Empty
                                                Dim newValue As String = String.Empty
                                                If ccFile.TiLender.EFFTIME IsNot Nothing Then
                                                    DiffCurrentValue = ccFile.TiLender.EFFTIME.ToString
                                                    If DiffCurrentValue = "0" OrElse DiffCurrentValue = "-1" OrElse DiffCurrentValue = String.Empty Then
                                                        DiffCurrentValue = String.Empty
                                                    Else
                                                        If DiffCurrentValue.Length < 6 Then DiffCurrentValue = DiffCurrentValue.PadLeft(6, "0"c)
                                                        DiffCurrentValue = Mid(DiffCurrentValue, 1, 2) & ":" & Mid(DiffCurrentValue, 3, 2) & ":" & Mid(DiffCurrentValue, 5)
                                                    End If
                                                End If

                                                newValue = lender.InnerText
                                                newValue = newValue.Replace("AM", "00")
                                                newValue = newValue.Replace("PM", "00")
                                                If newValue = "0" OrElse newValue = "-1" OrElse newValue = String.Empty Then
                                                    newValue = String.Empty
                                                Else
                                                    If newValue.Length = 4 Then newValue = newValue & "00"
                                                    If newValue.Length < 6 Then newValue = "0" & newValue
                                                    newValue = Mid(newValue, 1, 2) & ":" & Mid(newValue, 3, 2) & ":" & Mid(newValue, 5)
                                                End If

                                                If newValue <> String.Empty AndAlso Not String.Equals(DiffCurrentValue, newValue, StringComparison.CurrentCultureIgnoreCase) Then
                                                    diff = New DataDifferences
                                                    diff.Code = lender.Name
                                                    diff.Name = lender.Name
                                                    diff.NewValue = newValue
                                                    diff.CurrentValue = DiffCurrentValue
                                                    diff.Description = "Lender Policy Effective Time"
                                                    differences.Add(diff)
                                                End If
                                        End Select
                                    Next

                                End If

                            Case "TIOWNERS"
                                If fileSection.ChildNodes.Count > 0 Then
                                    For Each owner As System.Xml.XmlNode In fileSection.ChildNodes
                                        Select Case owner.Name
                                            Case "POLICYNO"
                                                ' Owner-policy fields, handled the same way as the
                                                ' lender's. Their Descriptions start with Owner, so
                                                ' they are written to ccFile.TiOwner.
                                                If owner.InnerText = String.Empty OrElse String.Equals(owner.InnerText, ccFile.TiOwner.POLICYNO, StringComparison.CurrentCultureIgnoreCase) Then Continue For
                                                diff = New DataDifferences
                                                diff.Code = owner.Name
                                                diff.Name = owner.Name
                                                diff.NewValue = owner.InnerText
                                                diff.CurrentValue = ccFile.TiOwner.POLICYNO
                                                diff.Description = "Owner Policy Number"
                                                differences.Add(diff)
                                            Case "ESTATETYP"
                                                If owner.InnerText = String.Empty OrElse String.Equals(owner.InnerText, ccFile.TiOwner.ESTATETYP, StringComparison.CurrentCultureIgnoreCase) Then Continue For
                                                diff = New DataDifferences
                                                diff.Code = owner.Name
                                                diff.Name = owner.Name
                                                diff.NewValue = owner.InnerText
                                                diff.CurrentValue = ccFile.TiOwner.ESTATETYP
                                                diff.Description = "Owner Estate Type"
                                                differences.Add(diff)
                                            Case "COVERAGE"
                                                Dim docItem As Decimal = 0
                                                Dim docNo As Decimal = 0
                                                If owner.InnerText <> String.Empty Then docItem = CDec(owner.InnerText)
                                                If ccFile.TiOwner.COVERAGE IsNot Nothing Then docNo = CDec(ccFile.TiOwner.COVERAGE)
                                                If docItem.ToString("###,###,###.00") = ".00" OrElse String.Equals(docItem.ToString("###,###,###.00"), docNo.ToString("###,###,###.00"), StringComparison.CurrentCultureIgnoreCase) Then Continue For
                                                diff = New DataDifferences
                                                diff.Code = owner.Name
                                                diff.Name = owner.Name
                                                diff.NewValue = docItem.ToString("###,###,###.00")
                                                diff.CurrentValue = docNo.ToString("###,###,###.00")
                                                diff.Description = "Owner Policy Coverage"
                                                differences.Add(diff)
                                            Case "ISSUEDATE"
                                                Dim DiffCurrentValue As String = String.Empty
                                                Dim newValue As String = String.Empty
                                                Dim docValue As Date
                                                If ccFile.TiOwner.ISSUEDATE IsNot Nothing Then
                                                    docValue = ccFile.TiOwner.ISSUEDATE
                                                    DiffCurrentValue = docValue.ToString("MM/dd/yyyy")
                                                End If
                                                If owner.InnerText <> String.Empty AndAlso owner.InnerText <> "  /  /    " Then
                                                    docValue = Date.Parse(owner.InnerText, Globalization.CultureInfo.InvariantCulture)
                                                    newValue = docValue.ToString("MM/dd/yyyy")
                                                End If

                                                If newValue = String.Empty OrElse String.Equals(DiffCurrentValue, newValue, StringComparison.CurrentCultureIgnoreCase) Then Continue For
                                                diff = New DataDifferences
                                                diff.Code = owner.Name
                                                diff.Name = owner.Name
                                                diff.NewValue = newValue
                                                diff.CurrentValue = DiffCurrentValue
                                                diff.Description = "Owner Policy Issue Date"
                                                differences.Add(diff)
                                            Case "ISSUETIME"
                                                Dim DiffCurrentValue As String = String.Empty
                                                Dim newValue As String = String.Empty
                                                If ccFile.TiOwner.ISSUETIME IsNot Nothing Then
                                                    DiffCurrentValue = ccFile.TiOwner.ISSUETIME.ToString
                                                    If DiffCurrentValue = "0" OrElse DiffCurrentValue = "-1" OrElse DiffCurrentValue = String.Empty Then
                                                        DiffCurrentValue = String.Empty
                                                    Else
                                                        If DiffCurrentValue.Length < 6 Then DiffCurrentValue = DiffCurrentValue.PadLeft(6, "0"c)
                                                        DiffCurrentValue = Mid(DiffCurrentValue, 1, 2) & ":" & Mid(DiffCurrentValue, 3, 2) & ":" & Mid(DiffCurrentValue, 5)

                                                    End If
                                                End If

                                                newValue = owner.InnerText
                                                newValue = newValue.Replace("AM", "00")
                                                newValue = newValue.Replace("PM", "00")
                                                If newValue = "0" OrElse newValue = "-1" OrElse newValue = String.Empty Then
                                                    newValue = String.Empty
                                                Else
                                                    If newValue.Length = 4 Then newValue = newValue & "00"
                                                    If newValue.Length < 6 Then newValue = "0" & newValue
                                                    newValue = Mid(newValue, 1, 2) & ":" & Mid(newValue, 3, 2) & ":" & Mid(newValue, 5)
                                                End If


                                                If newValue = String.Empty OrElse String.Equals(DiffCurrentValue, newValue, StringComparison.CurrentCultureIgnoreCase) Then Continue For
                                                diff = New DataDifferences
                                                diff.Code = owner.Name
                                                diff.Name = owner.Name
                                                diff.NewValue = newValue
                                                diff.CurrentValue = DiffCurrentValue
                                                diff.Description = "Owner Policy Issue Time"
                                                differences.Add(diff)
                                            Case "EFFDATE"
                                                Dim DiffCurrentValue As String = String.Empty
                                                Dim newValue As String = String.Empty
                                                Dim docValue As Date
                                                If ccFile.TiOwner.EFFDATE IsNot Nothing Then
                                                    docValue = ccFile.TiOwner.EFFDATE
                                                    DiffCurrentValue = docValue.ToString("MM/dd/yyyy")
                                                End If
                                                If owner.InnerText <> String.Empty AndAlso owner.InnerText <> "  /  /    " Then
                                                    docValue = Date.Parse(owner.InnerText, Globalization.CultureInfo.InvariantCulture)
                                                    newValue = docValue.ToString("MM/dd/yyyy")
                                                End If

                                                If newValue = String.Empty OrElse String.Equals(DiffCurrentValue, newValue, StringComparison.CurrentCultureIgnoreCase) Then Continue For
                                                diff = New DataDifferences
                                                diff.Code = owner.Name
                                                diff.Name = owner.Name
                                                diff.NewValue = newValue
                                                diff.CurrentValue = DiffCurrentValue
                                                diff.Description = "Owner Policy Effective Date"
                                                differences.Add(diff)
                                            Case "EFFTIME"
                                                Dim DiffCurrentValue As String = String.Empty
                                                Dim newValue As String = String.Empty
                                                If ccFile.TiOwner.EFFTIME IsNot Nothing Then
                                                    DiffCurrentValue = ccFile.TiOwner.EFFTIME.ToString
                                                    If DiffCurrentValue = "0" OrElse DiffCurrentValue = "-1" OrElse DiffCurrentValue = String.Empty Then
                                                        DiffCurrentValue = String.Empty
                                                    Else
                                                        If DiffCurrentValue.Length < 6 Then DiffCurrentValue = DiffCurrentValue.PadLeft(6, "0"c)
                                                        DiffCurrentValue = Mid(DiffCurrentValue, 1, 2) & ":" & Mid(DiffCurrentValue, 3, 2) & ":" & Mid(DiffCurrentValue, 5)
                                                    End If
                                                End If

                                                newValue = owner.InnerText
                                                newValue = newValue.Replace("AM", "00")
                                                newValue = newValue.Replace("PM", "00")
                                                If newValue = "0" OrElse newValue = "-1" OrElse newValue = String.Empty Then
                                                    newValue = String.Empty
                                                Else
                                                    If newValue.Length = 4 Then newValue = newValue & "00"
                                                    If newValue.Length < 6 Then newValue = "0" & newValue
                                                    newValue = Mid(newValue, 1, 2) & ":" & Mid(newValue, 3, 2) & ":" & Mid(newValue, 5)
                                                End If

                                                If newValue <> String.Empty AndAlso Not String.Equals(DiffCurrentValue, newValue, StringComparison.CurrentCultureIgnoreCase) Then
                                                    diff = New DataDifferences
                                                    diff.Code = owner.Name
                                                    diff.Name = owner.Name
                                                    diff.NewValue = newValue
                                                    diff.CurrentValue = DiffCurrentValue
                                                    diff.Description = "Owner Policy Effective Time"
                                                    differences.Add(diff)
                                                End If
                                        End Select
                                    Next
                                End If
                        End Select
                    Next
                End If


                ' Cleared before each fill so that buyerInfo(i-1) and sellerInfo(i-1) are exactly
                ' the reply parties behind rows BUYERi and SELLERi. The accept handler reads them
                ' by that index.
                buyerInfo.Clear()
                sellerInfo.Clear()

                Dim bsNode As System.Xml.XmlNodeList
                ' Every BSINFO element under CC_File is one party, taken in document order.
                bsNode = parsedDoc.DocumentElement.SelectNodes("/CC_Export/CC_File/BSINFO")

                If Not bsNode Is Nothing Then
                    Dim buyers As New List(Of BuyersSellers)
                    Dim sellers As New List(Of BuyersSellers)
                    Dim partyone As New List(Of BuyersSellers)
                    Dim partytwo As New List(Of BuyersSellers)

                    Dim buyerCount, sellerCount As Integer
                    buyerCount = 0
                    sellerCount = 0

                    Dim bs As BuyersSellers

                    For Each bsInfo As System.Xml.XmlNode In bsNode
                        bs = New BuyersSellers
                        ' bsDet is late-bound, so name and InnerText are resolved at run time. The
                        ' hasfirstName flag and the others like it record which name parts the
                        ' reply supplied.
                        For Each bsDet As Object In bsInfo.ChildNodes

                            Select Case bsDet.name
                                Case "BSFIRST"
                                    bs.firstName = bsDet.InnerText
                                    bs.hasfirstName = True
                                Case "BSMIDDLE"
                                    bs.middleName = bsDet.InnerText
                                    bs.hasMiddleName = True
                                Case "BSLASTNAME"
                                    bs.lastName = bsDet.InnerText
                                    bs.hasLastName = True
                                Case "BSSUFFIX"
                                    bs.suffixName = bsDet.InnerText
                                    bs.hasSuffix = True
                                Case "BSNAME"
                                    bs.fullName = bsDet.InnerText
                                Case "BSFOREIGN"
                                    bs.foreign = bsDet.InnerText
                                Case "BSSTREET"
                                    bs.street = bsDet.InnerText
                                Case "BSCITY"
                                    bs.city = bsDet.InnerText
                                Case "BSSTATE"
                                    bs.state = bsDet.InnerText
                                Case "BSZIP"
                                    bs.zip = bsDet.InnerText
                                Case "BSFLAG"
                                    bs.flag = bsDet.InnerText
                                Case "BSORDER"
                                    bs.order = bsDet.InnerText
                                Case "BSJOINING"
                                    bs.joining = bsDet.InnerText
                                Case "BSATTACH"
                                    bs.attach = bsDet.InnerText
                            End Select

                        Next

                        ' Reply parties flagged S are sellers and go to partytwo. Every other
                        ' flag, including a missing one, counts as a buyer and goes to partyone.
                        If bs.flag = "S" Then
                            partytwo.Add(bs)

                        Else
                            partyone.Add(bs)

                        End If
                    Next

                    ' The file's current parties are split into lists whose names run the other
                    ' way round: those flagged B go to sellers and the rest to buyers. The loops
                    ' below pair partyone with sellers and partytwo with buyers, so reply buyers
                    ' are compared with the file's B parties and reply sellers with the rest.
                    For Each bsDet As ccLink.BSINFO In ccFile.BSInfo

                        bs = New BuyersSellers
                        bs.firstName = bsDet.BSFIRST
                        bs.middleName = bsDet.BSMIDDLE
                        bs.lastName = bsDet.BSLASTNAME
                        bs.suffixName = bsDet.BSSUFFIX

                        ' BSNAME, the full name, is the only name value the comparison below uses.
                        bs.fullName = bsDet.BSNAME

                        bs.street = bsDet.BSSTREET
                        bs.city = bsDet.BSCITY
                        bs.state = bsDet.BSSTATE
                        bs.zip = bsDet.BSZIP
                        bs.foreign = bsDet.BSFOREIGN
                        bs.flag = bsDet.BSFLAG
                        bs.order = bsDet.BSORDER
                        bs.joining = bsDet.BSJOINING
                        bs.attach = bsDet.BSATTACH

                        If bsDet.BSFLAG = "B" Then
                            sellers.Add(bs)

                        Else
                            buyers.Add(bs)

                        End If

                    Next

                    ' The loop runs to the larger of the two buyer counts so that every position
                    ' is seen, with a blank placeholder for the side that is short. For example,
                    ' with two reply buyers and one file buyer, position 2 compares the reply's
                    ' second buyer with a blank party, so each of its non-blank values becomes a
                    ' row.
                    buyerCount = partyone.Count
                    If sellers.Count > buyerCount Then buyerCount = sellers.Count


                    For i As Integer = 1 To buyerCount
                        Dim dataBuyer As BuyersSellers = Nothing
                        Dim sfileBuyer As BuyersSellers = Nothing
                        ' Parties are matched by position, in reply order and in the order of
                        ' ccFile.BSInfo, not by BSORDER.
                        If i > partyone.Count Then

                            ' A blank placeholder for a reply that has fewer buyers. All its
                            ' fields are empty, so it never produces a row; a party can be added
                            ' or changed here but never removed.
                            dataBuyer = New BuyersSellers
                            dataBuyer.firstName = String.Empty
                            dataBuyer.middleName = String.Empty
                            dataBuyer.lastName = String.Empty
                            dataBuyer.suffixName = String.Empty
                            dataBuyer.fullName = String.Empty
                            dataBuyer.street = String.Empty
                            dataBuyer.city = String.Empty
                            dataBuyer.state = String.Empty
                            dataBuyer.zip = String.Empty
                            dataBuyer.flag = "B"
                            dataBuyer.order = i
                            dataBuyer.foreign = String.Empty
                            dataBuyer.joining = String.Empty
                            dataBuyer.attach = String.Empty
                        Else
                            dataBuyer = partyone(i - 1)
                        End If

                        ' The file side gets the same kind of placeholder when the file has fewer
                        ' buyers, so its current values show as empty.
                        If i > sellers.Count Then
                            sfileBuyer = New BuyersSellers
                            sfileBuyer.firstName = String.Empty
                            sfileBuyer.middleName = String.Empty
                            sfileBuyer.lastName = String.Empty
                            sfileBuyer.suffixName = String.Empty
                            sfileBuyer.fullName = String.Empty
                            sfileBuyer.street = String.Empty
                            sfileBuyer.city = String.Empty
                            sfileBuyer.state = String.Empty
                            sfileBuyer.zip = String.Empty
                            sfileBuyer.flag = "B"
                            sfileBuyer.order = i
                            sfileBuyer.foreign = String.Empty
                            sfileBuyer.joining = String.Empty
                            sfileBuyer.attach = String.Empty
                        Else
                            sfileBuyer = sellers(i - 1)
                        End If

                        ' Added for every position, placeholders included, so the list index stays
                        ' equal to the row number minus one.
                        buyerInfo.Add(dataBuyer)

                        ' Only the full name is compared for the party's name. Accepting BUYERi
                        ' also copies the first, middle, last and suffix parts from the reply.
                        If dataBuyer.fullName <> String.Empty AndAlso Not String.Equals(dataBuyer.fullName, sfileBuyer.fullName, StringComparison.CurrentCultureIgnoreCase) Then

                            diff = New DataDifferences
                            diff.Code = "BUYER" & i.ToString
                            diff.Name = "BUYER" & i.ToString
                            diff.NewValue = dataBuyer.fullName
                            diff.CurrentValue = sfileBuyer.fullName
                            diff.Description = "Buyer " & i.ToString
                            differences.Add(diff)

                        End If

                        ' Address, city, state, zip, joining and aka each get their own row, coded
                        ' BUYERi plus a suffix, so the user can take them one at a time.
                        If dataBuyer.street <> String.Empty AndAlso Not String.Equals(dataBuyer.street, sfileBuyer.street, StringComparison.CurrentCultureIgnoreCase) Then

                            diff = New DataDifferences
                            diff.Code = "BUYER" & i.ToString & "ADDRESS"
                            diff.Name = "BUYER" & i.ToString & "ADDRESS"
                            diff.NewValue = dataBuyer.street
                            diff.CurrentValue = sfileBuyer.street
                            diff.Description = "Buyer " & i.ToString & " Address"
                            differences.Add(diff)

                        End If

                        If dataBuyer.city <> String.Empty AndAlso Not String.Equals(dataBuyer.city, sfileBuyer.city, StringComparison.CurrentCultureIgnoreCase) Then

                            diff = New DataDifferences
                            diff.Code = "BUYER" & i.ToString & "CITY"
                            diff.Name = "BUYER" & i.ToString & "CITY"
                            diff.NewValue = dataBuyer.city
                            diff.CurrentValue = sfileBuyer.city
                            diff.Description = "Buyer " & i.ToString & " City"
                            differences.Add(diff)

                        End If

                        If dataBuyer.state <> String.Empty AndAlso Not String.Equals(dataBuyer.state, sfileBuyer.state, StringComparison.CurrentCultureIgnoreCase) Then

                            diff = New DataDifferences
                            diff.Code = "BUYER" & i.ToString & "STATE"
                            diff.Name = "BUYER" & i.ToString & "STATE"
                            diff.NewValue = dataBuyer.state
                            diff.CurrentValue = sfileBuyer.state
                            diff.Description = "Buyer " & i.ToString & " State"
                            differences.Add(diff)

                        End If

                        If dataBuyer.zip <> String.Empty AndAlso Not String.Equals(dataBuyer.zip, sfileBuyer.zip, StringComparison.CurrentCultureIgnoreCase) Then

                            diff = New DataDifferences
                            diff.Code = "BUYER" & i.ToString & "ZIP"
                            diff.Name = "BUYER" & i.ToString & "ZIP"
                            diff.NewValue = dataBuyer.zip
                            diff.CurrentValue = sfileBuyer.zip
                            diff.Description = "Buyer " & i.ToString & " Zip"
                            differences.Add(diff)

                        End If

                        If dataBuyer.joining <> String.Empty AndAlso Not String.Equals(dataBuyer.joining, sfileBuyer.joining, StringComparison.CurrentCultureIgnoreCase) Then

                            diff = New DataDifferences
                            diff.Code = "BUYER" & i.ToString & "JOINING"
                            diff.Name = "BUYER" & i.ToString & "JOINING"
                            diff.NewValue = dataBuyer.joining
                            diff.CurrentValue = sfileBuyer.joining
                            diff.Description = "Buyer " & i.ToString & " Joining"
                            differences.Add(diff)

                        End If

                        If dataBuyer.attach <> String.Empty AndAlso Not String.Equals(dataBuyer.attach, sfileBuyer.attach, StringComparison.CurrentCultureIgnoreCase) Then

                            diff = New DataDifferences
                            ' The attach value is listed under the AKA suffix, which the accept
                            ' handler maps back to BSATTACH.
                            diff.Code = "BUYER" & i.ToString & "AKA"
                            diff.Name = "BUYER" & i.ToString & "AKA"
                            diff.NewValue = dataBuyer.attach
                            diff.CurrentValue = sfileBuyer.attach
                            diff.Description = "Buyer " & i.ToString & " Aka"
                            differences.Add(diff)

                        End If

                    Next




                    ' Sellers use the same position matching: partytwo, the reply's S parties, is
                    ' paired with the list named buyers, which holds the file's parties not
                    ' flagged B.
                    sellerCount = partytwo.Count
                    If buyers.Count > sellerCount Then sellerCount = buyers.Count

                    For i As Integer = 1 To sellerCount
                        Dim dataSeller As BuyersSellers = Nothing
                        Dim sfileSeller As BuyersSellers = Nothing
                        If i > partytwo.Count Then

                            dataSeller = New BuyersSellers
                            dataSeller.firstName = String.Empty
                            dataSeller.middleName = String.Empty
                            dataSeller.lastName = String.Empty
                            dataSeller.suffixName = String.Empty
                            dataSeller.fullName = String.Empty
                            dataSeller.street = String.Empty
                            dataSeller.city = String.Empty
                            dataSeller.state = String.Empty
                            dataSeller.zip = String.Empty
                            dataSeller.flag = "S"
                            dataSeller.order = i
                            dataSeller.foreign = String.Empty
                            dataSeller.joining = String.Empty
                            dataSeller.attach = String.Empty
                        Else
                            dataSeller = partytwo(i - 1)
                        End If
                        If i > buyers.Count Then

                            sfileSeller = New BuyersSellers
                            sfileSeller.firstName = String.Empty
                            sfileSeller.middleName = String.Empty
                            sfileSeller.lastName = String.Empty
                            sfileSeller.suffixName = String.Empty
                            sfileSeller.fullName = String.Empty
                            sfileSeller.street = String.Empty
                            sfileSeller.city = String.Empty
                            sfileSeller.state = String.Empty
                            sfileSeller.zip = String.Empty
                            sfileSeller.flag = "S"
                            sfileSeller.order = i
                            sfileSeller.foreign = String.Empty
                            sfileSeller.joining = String.Empty
                            sfileSeller.attach = String.Empty
                        Else
                            sfileSeller = buyers(i - 1)

                        End If

                        ' Kept aligned with SELLERi in the same way buyerInfo is aligned with
                        ' BUYERi.
                        sellerInfo.Add(dataSeller)

                        If dataSeller.fullName <> String.Empty AndAlso Not String.Equals(dataSeller.fullName, sfileSeller.fullName, StringComparison.CurrentCultureIgnoreCase) Then

                            diff = New DataDifferences
                            diff.Code = "SELLER" & i.ToString
                            diff.Name = "SELLER" & i.ToString
                            diff.NewValue = dataSeller.fullName
                            diff.CurrentValue = sfileSeller.fullName
                            diff.Description = "Seller " & i.ToString
                            differences.Add(diff)

                        End If

                        If dataSeller.street <> String.Empty AndAlso Not String.Equals(dataSeller.street, sfileSeller.street, StringComparison.CurrentCultureIgnoreCase) Then

                            diff = New DataDifferences
                            diff.Code = "SELLER" & i.ToString & "ADDRESS"
                            diff.Name = "SELLER" & i.ToString & "ADDRESS"
                            diff.NewValue = dataSeller.street
                            diff.CurrentValue = sfileSeller.street
                            diff.Description = "Seller " & i.ToString & " Address"
                            differences.Add(diff)

                        End If

                        If dataSeller.city <> String.Empty AndAlso Not String.Equals(dataSeller.city, sfileSeller.city, StringComparison.CurrentCultureIgnoreCase) Then

                            diff = New DataDifferences
                            diff.Code = "SELLER" & i.ToString & "CITY"
                            diff.Name = "SELLER" & i.ToString & "CITY"
                            diff.NewValue = dataSeller.city
                            diff.CurrentValue = sfileSeller.city
                            diff.Description = "Seller " & i.ToString & " City"
                            differences.Add(diff)

                        End If

                        If dataSeller.state <> String.Empty AndAlso Not String.Equals(dataSeller.state, sfileSeller.state, StringComparison.CurrentCultureIgnoreCase) Then

                            diff = New DataDifferences
                            diff.Code = "SELLER" & i.ToString & "STATE"
                            diff.Name = "SELLER" & i.ToString & "STATE"
                            diff.NewValue = dataSeller.state
                            diff.CurrentValue = sfileSeller.state
                            diff.Description = "Seller " & i.ToString & " State"
                            differences.Add(diff)

                        End If

                        If dataSeller.zip <> String.Empty AndAlso Not String.Equals(dataSeller.zip, sfileSeller.zip, StringComparison.CurrentCultureIgnoreCase) Then

                            diff = New DataDifferences
                            diff.Code = "SELLER" & i.ToString & "ZIP"
                            diff.Name = "SELLER" & i.ToString & "ZIP"
                            diff.NewValue = dataSeller.zip
                            diff.CurrentValue = sfileSeller.zip
                            diff.Description = "Seller " & i.ToString & " Zip"
                            differences.Add(diff)

                        End If

                        If dataSeller.joining <> String.Empty AndAlso Not String.Equals(dataSeller.joining, sfileSeller.joining, StringComparison.CurrentCultureIgnoreCase) Then

                            diff = New DataDifferences
                            diff.Code = "SELLER" & i.ToString & "JOINING"
                            diff.Name = "SELLER" & i.ToString & "JOINING"
                            diff.NewValue = dataSeller.joining
                            diff.CurrentValue = sfileSeller.joining
                            diff.Description = "Seller " & i.ToString & " Joining"
                            differences.Add(diff)

                        End If

                        If dataSeller.attach <> String.Empty AndAlso Not String.Equals(dataSeller.attach, sfileSeller.attach, StringComparison.CurrentCultureIgnoreCase) Then

                            diff = New DataDifferences
                            diff.Code = "SELLER" & i.ToString & "AKA"
                            diff.Name = "SELLER" & i.ToString & "AKA"
                            diff.NewValue = dataSeller.attach
                            diff.CurrentValue = sfileSeller.attach
                            diff.Description = "Seller " & i.ToString & " Aka"
                            differences.Add(diff)

                        End If
                    Next

                End If

                ' Shows the collected rows. The accept handler reads each row's first cell as the
                ' tick, along with the Code, New and Description cells, so those column names are
                ' part of its contract with this grid.
                uxLienSearchDocumentsGridView.DataSource = differences
                HelperFunctions.ResizeGridColumns(uxLienSearchDocumentsGridView)

                ' Every import checkbox starts ticked, so the reply's parcels, deeds, existing
                ' mortgages and judgments are written unless the user clears them.
                uxLegalCheckBox.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On
                uxInsuredInstrumentsCheckBox.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On
                uxRequirementsCheckBox.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On
                uxExceptionsCheckBox.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On
                uxDeedsCheckBox.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On
                uxExistingMortgagesCheckBox.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On
                uxJudgmentsCheckBox.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On


            Catch ex As Exception
                ' Any failure in the steps above ends up here. Work already done is not undone:
                ' documents already written or uploaded and the saved reply stay in place.
                MessageBox.Show(ex.Message)

            End Try
        End Using

    End Sub

    ''' <summary>
    ''' Writes the ticked rows to the file's tables and closes, as the other differences forms do.
    ''' A row's code is the field it changes: a CCMASTER field, a TICOMMITS, TILENDERS or TIOWNERS
    ''' field (its description names which), a PROPERTY field followed by the property's number, or
    ''' BUYERn/SELLERn with the part of the party (the reply's party n gives the values). The ticked
    ''' imports write the reply's parcels of their types, its deeds, existing mortgages and
    ''' judgments. The partner's response is then marked read.
    ''' </summary>
    Private Sub uxAcceptChanges_Click(sender As Object, e As EventArgs) Handles uxAcceptChanges.Click
        ' Every DAL write below is keyed by this trimmed file number.
        Dim fileNo As String = args(1).Trim
        ' One flag per table, so each record is written once, after all ticked rows have been
        ' applied to it, however many rows touch it.
        Dim saveMaster As Boolean = False
        Dim saveCommit As Boolean = False
        Dim saveLender As Boolean = False
        Dim saveOwner As Boolean = False
        ' Properties to save, each added once. Contains compares references, and every row for one
        ' property resolves to the same ccFile.Property element.
        Dim saveProperties As New List(Of ccLink.PROPERTY)
        ' Party records touched by ticked rows, keyed by flag and order such as B1 or S2, so
        ' several rows for one party update a single record.
        Dim parties As New Dictionary(Of String, ccLink.BSINFO)
        ' These element names are shared by the commitment, lender and owner sections. For them,
        ' the Description's first word selects the record, not the code.
        Dim policyFields() As String = {"COMMITNO", "POLICYNO", "ESTATETYP", "COVERAGE", "ISSUEDATE", "ISSUETIME", "EFFDATE", "EFFTIME"}

        Using New WaitCursor()
            Try
                For Each row In uxLienSearchDocumentsGridView.Rows
                    ' Column 0 is the tick. An unset value does not compare equal to True, so such
                    ' a row is skipped, as is a row with no new value.
                    If row.Cells(0).Value <> True OrElse row.Cells("New").Value Is Nothing Then Continue For
                    Dim code As String = row.Cells("Code").Value.ToString
                    Dim value As String = row.Cells("New").Value.ToString
                    Dim description As String = row.Cells("Description").Value.ToString
                    ' Party codes split into side, position and part. BUYER2ADDRESS gives BUYER, 2
                    ' and ADDRESS; SELLER1 gives an empty part, meaning the name itself. Master
                    ' codes such as BNAMES have no digits and fall through to the other branches.
                    Dim party = System.Text.RegularExpressions.Regex.Match(code, "^(BUYER|SELLER)(\d+)(\w*)$")
                    If party.Success Then
                        ' B or S, the flags the file's party records use.
                        Dim flag As String = party.Groups(1).Value.Substring(0, 1)
                        Dim order As Integer = CInt(party.Groups(2).Value)
                        ' The value applied is the reply party at the position Load compared,
                        ' taken from buyerInfo or sellerInfo rather than from the grid text.
                        Dim reply As BuyersSellers = If(flag = "B", buyerInfo, sellerInfo)(order - 1)
                        If Not parties.ContainsKey(flag & order) Then
                            ' Looks up the file's party with the same flag and order; if there is
                            ' none, a new record is created with only those two values set. A new
                            ' record goes into parties, which BsInfoDAL saves, and is not added to
                            ' ccFile.BSInfo.
                            parties(flag & order) = If(ccFile.BSInfo.FirstOrDefault(Function(b) b.BSFLAG = flag AndAlso b.BSORDER = order),
                                                       New ccLink.BSINFO With {.BSFLAG = flag, .BSORDER = order})
                        End If
                        Dim bs As ccLink.BSINFO = parties(flag & order)
                        Select Case party.Groups(3).Value
                            Case String.Empty
                                ' Accepting a name copies every name part from the reply,
                                ' including parts the row did not show.
                                bs.BSFIRST = reply.firstName
                                bs.BSMIDDLE = reply.middleName
                                bs.BSLASTNAME = reply.lastName
                                bs.BSSUFFIX = reply.suffixName
                                bs.BSNAME = reply.fullName
                            Case "ADDRESS"
                                bs.BSSTREET = reply.street
                            Case "CITY"
                                bs.BSCITY = reply.city
                            Case "STATE"
                                bs.BSSTATE = reply.state
                            Case "ZIP"
                                bs.BSZIP = reply.zip
                            Case "JOINING"
                                bs.BSJOINING = reply.joining
                            Case "AKA"
                                bs.BSATTACH = reply.attach
                        End Select
                    ElseIf policyFields.Contains(code) AndAlso description.StartsWith("Commitment") Then
                        ' SetField converts the grid text back into the field's type on the
                        ' commitment record.
                        SetField(ccFile.TiCommit, code, value)
                        saveCommit = True
                    ElseIf policyFields.Contains(code) AndAlso description.StartsWith("Lender") Then
                        SetField(ccFile.TiLender, code, value)
                        saveLender = True
                    ElseIf policyFields.Contains(code) AndAlso description.StartsWith("Owner") Then
                        SetField(ccFile.TiOwner, code, value)
                        saveOwner = True
                    ElseIf description.StartsWith("Property ") Then
                        ' "Property 2 Street" has the code PROPSTREET2.
                        Dim number As String = description.Split(" "c)(1)
                        ' The number in the description is 1-based, so property 2 is
                        ' ccFile.Property(1), the same element Load compared.
                        Dim prop As ccLink.PROPERTY = ccFile.Property(CInt(number) - 1)
                        ' Removing as many characters as the number has gives back the element
                        ' name: PROPSTREET12 with number 12 gives PROPSTREET.
                        SetField(prop, code.Substring(0, code.Length - number.Length), value)
                        If Not saveProperties.Contains(prop) Then saveProperties.Add(prop)
                    Else
                        ' Any other code is taken as a property name on CCMaster. A code with no
                        ' such property makes SetField throw, and the remaining rows are not
                        ' applied.
                        SetField(ccFile.CCMaster, code, value)
                        saveMaster = True
                    End If
                Next

                ' Each DAL is built from args(2) and DbEngine and writes one record for the file.
                ' Nothing here ties these writes together, so a failure part way leaves the
                ' earlier writes in place.
                If saveMaster Then Call New CcMasterDAL(args(2), DbEngine).UpdateRecord(ccFile.CCMaster, fileNo)
                If saveCommit Then Call New TiCommitsDAL(args(2), DbEngine).UpdateRecord(ccFile.TiCommit, fileNo)
                If saveLender Then Call New TiLendersDAL(args(2), DbEngine).UpdateRecord(ccFile.TiLender, fileNo)
                If saveOwner Then Call New TiOwnersDAL(args(2), DbEngine).UpdateRecord(ccFile.TiOwner, fileNo)
                For Each prop In saveProperties
                    Call New PropertyDAL(args(2), DbEngine).UpdateRecord(prop, fileNo)
                Next
                ' Each touched party is written, whether it was found in the file or created
                ' above.
                For Each bs In parties.Values
                    Call New BsInfoDAL(args(2), DbEngine).UpdateRecord(bs, fileNo)
                Next

                ' The legal, insured instruments, requirements and exceptions checkboxes select
                ' the type codes LGL, CR and CAR and the three codes CE, OE and LE. Parcels of any
                ' other type are never saved.
                Dim types As New List(Of String)
                If uxLegalCheckBox.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On Then types.Add("LGL")
                If uxInsuredInstrumentsCheckBox.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On Then types.Add("CR")
                If uxRequirementsCheckBox.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On Then types.Add("CAR")
                If uxExceptionsCheckBox.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On Then types.AddRange({"CE", "OE", "LE"})
                For Each parcel In parcels.Where(Function(p) types.Contains(p.TYPECODE))
                    ' Plain text (the "[#]" clauses) goes in as RTF in the company's text font.
                    If Not parcel.TEXT.StartsWith("{\rtf") Then
                        ' The text control serves as a converter: the parcel text is loaded, all
                        ' of it is selected and given the company font and tab stops, and it is
                        ' saved back into parcel.TEXT as RTF.
                        _textControl.Text = parcel.TEXT
                        _textControl.SelectAll()
                        If fontName <> String.Empty Then _textControl.Selection.FontName = fontName
                        ' Font sizes are in points and the control takes twentieths of a point, so
                        ' 11 becomes 220; CInt rounds a fractional size.
                        If IsNumeric(fontSize) Then _textControl.Selection.FontSize = CInt(fontSize) * 20
                        ' Uses the stops Load built from TextTabStops.
                        _textControl.ParagraphFormat.TabPositions = tabStops.ToArray
                        _textControl.Save(parcel.TEXT, TXTextControl.StringStreamType.RichTextFormat)
                    End If
                    ' Each parcel is saved against its own property ID and type code, which Load
                    ' took from the matched file property.
                    Call New ParcelDAL(args(2), DbEngine).SaveParcel(parcel, fileNo, parcel.PROPID, parcel.TYPECODE)
                Next
                ' The reply's deeds and mortgages replace those of their properties, its judgments the file's.
                If uxDeedsCheckBox.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On AndAlso Deeds.Count > 0 Then
                    Dim deedsDal As New DeedsDAL(args(2), DbEngine)
                    ' Existing deeds are deleted once per property that has reply deeds, before
                    ' the add, so the new deeds are not removed. Properties with no reply deeds
                    ' keep theirs.
                    For Each propId In Deeds.Select(Function(d) d.PROPID).Distinct.ToList
                        deedsDal.DeleteRecord(fileNo, propId)
                    Next
                    deedsDal.AddRecord(Deeds, fileNo)
                End If
                If uxExistingMortgagesCheckBox.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On AndAlso ExistMtgs.Count > 0 Then
                    Dim mtgDal As New ExistMtgDAL(args(2), DbEngine)
                    ' Mortgages follow the same delete-then-add order, keyed by EMTGPROPID.
                    For Each propId In ExistMtgs.Select(Function(m) m.EMTGPROPID).Distinct.ToList
                        mtgDal.DeleteAllRecords(fileNo, propId)
                    Next
                    mtgDal.AddNewRecords(ExistMtgs, fileNo)
                End If
                If uxJudgmentsCheckBox.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On AndAlso Judgments.Count > 0 Then
                    Dim judgmentsDal As New JudgmentsDAL(args(2), DbEngine)
                    ' Judgments carry no property, so the whole file's judgments are deleted and
                    ' replaced.
                    judgmentsDal.DeleteAllRecords(fileNo)
                    judgmentsDal.AddNewRecords(Judgments, fileNo)
                End If

                ' With responseId 0 or less the status call is not made.
                If responseId > 0 Then
                    Using client As New ccLink.TelteNexClient
                        client.SetTblTitlePartnerResponseStatusForThatResponse(OrderId, ccFile.CCMaster.CCMasterID, ccFile.CCMaster.ClientID, PartnerName, False, responseId)
                    End Using
                End If
            Catch ex As Exception
                ' The message is shown and the form still closes below, so any writes already made
                ' stay in place.
                MessageBox.Show(ex.Message)
            End Try
        End Using
        Me.Close()
    End Sub

    ''' <summary>
    ''' Sets a record's field from a grid value: text as it is, dates as the grid shows them
    ''' (MM/dd/yyyy), times shown as hh:mm:ss as the number hhmmss, amounts and codes as numbers.
    ''' </summary>
    Private Shared Sub SetField(record As Object, field As String, value As String)
        ' Finds the property by the exact code. GetProperty returns Nothing for an unknown name,
        ' and the next line then throws a NullReferenceException.
        Dim member = record.GetType().GetProperty(field)
        ' Nullable types are unwrapped, so an Integer? or Date? field is handled as Integer or
        ' Date.
        Dim type As Type = If(Nullable.GetUnderlyingType(member.PropertyType), member.PropertyType)
        If type Is GetType(String) Then
            member.SetValue(record, value)
        ElseIf type Is GetType(Date) Then
            ' In the custom format the slash stands for the current culture's date separator,
            ' which is the same one Load's ToString used, so parsing with this culture reverses
            ' Load's formatting. Text in any other shape throws.
            member.SetValue(record, Date.ParseExact(value, "MM/dd/yyyy", Globalization.CultureInfo.CurrentCulture))
        Else
            ' Colons are removed first, so the time 14:30:00 becomes 143000. CDec reads the
            ' current culture's separators, so 250,000.00 becomes 250000.00. ChangeType then
            ' converts the result to the field's type, rounding to a whole number for an Integer
            ' field.
            member.SetValue(record, Convert.ChangeType(CDec(value.Replace(":", String.Empty)), type))
        End If
    End Sub

    ''' <summary>
    ''' Closes without writing anything.
    ''' </summary>
    Private Sub uxCancel_Click(sender As Object, e As EventArgs) Handles uxCancel.Click
        Me.Close()
    End Sub

    Private Sub uxSelectAll_Click(sender As Object, e As EventArgs) Handles uxSelectAll.Click
        For Each row As Telerik.WinControls.UI.GridViewRowInfo In uxLienSearchDocumentsGridView.Rows
            ' Column 0 is the tick cell the accept handler tests.
            row.Cells(0).Value = True
        Next
    End Sub

    Private Sub uxUnselectAll_Click(sender As Object, e As EventArgs) Handles uxUnselectAll.Click
        For Each row As Telerik.WinControls.UI.GridViewRowInfo In uxLienSearchDocumentsGridView.Rows
            row.Cells(0).Value = False
        Next
    End Sub

    ''' <summary>
    ''' The bytes of a document the partner only links to (its URL node).
    ''' </summary>
    Private Shared Function GetDocBytes(docLink As String) As Byte()
        ' Used when a document has no inline content. DownloadData throws on a failed request or
        ' an empty link, and the calling method's Catch handles it.
        Using webClient As New System.Net.WebClient
            Return webClient.DownloadData(docLink)
        End Using
    End Function

    ''' <summary>
    ''' Sytato answers that carry no CCMASTER carry documents only. Each one read from the
    ''' responses' DOCUMENTS nodes (the node names the XML import reads) goes into the file's
    ''' ARCHIVE DOCUMENTS folder, or is uploaded to the file when the client keeps its documents
    ''' in the cloud.
    ''' </summary>
    Private Sub ImportDocuments(responses As ccLink.tblTitlePartnerResponse())
        ' Nothing from the service means there are no stored responses, so nothing is written.
        If responses Is Nothing Then Return
        ' The same archive folder Load uses for this file.
        Dim ccFileDir As String = String.Concat(args(2), "ARCHIVE DOCUMENTS\", ValidFileName(args(1).Trim))
        If Not IO.Directory.Exists(ccFileDir) Then IO.Directory.CreateDirectory(ccFileDir)
        For Each rsp As ccLink.tblTitlePartnerResponse In responses
            ' A response whose XML text is empty is skipped; any other text must be well-formed,
            ' or LoadXml throws.
            If rsp.TitleAgentXML = String.Empty Then Continue For
            Dim xml As New System.Xml.XmlDocument
            xml.XmlResolver = Nothing
            xml.LoadXml(rsp.TitleAgentXML)
            ' Takes every child element of any DOCUMENTS element at any depth, each one a
            ' document, whatever the reply's layout.
            For Each docDet As System.Xml.XmlNode In xml.SelectNodes("//DOCUMENTS/*")
                Dim docName As String = String.Empty
                Dim docBytes As String = String.Empty
                Dim docLink As String = String.Empty
                For Each docItem As System.Xml.XmlNode In docDet.ChildNodes
                    Select Case docItem.Name.ToUpper
                        ' Whichever name element comes last wins, and the same holds for the
                        ' content elements. There is no extension handling, renaming or link
                        ' following here.
                        Case "NAME", "FILENAME", "LINKCAPTION"
                            docName = docItem.InnerText
                        Case "BASE64", "CONTENT"
                            docBytes = docItem.InnerText
                        Case "URL"
                            docLink = docItem.InnerText
                    End Select
                Next
                ' An empty name, or one that would resolve outside the folder, is skipped.
                If Not IsWithinFolder(ccFileDir, docName) Then Continue For
                Dim fullName As String = String.Concat(ccFileDir, "\", docName)
                ' An existing file of the same name is overwritten rather than given a suffix.
                ' Inline base64 content is used when present; otherwise the link is downloaded.
                IO.File.WriteAllBytes(fullName, If(docBytes.Trim = String.Empty, GetDocBytes(docLink), Convert.FromBase64String(docBytes)))
                If _docsInCloud AndAlso CcMasterId <> 0 AndAlso ClientId <> 0 Then
                    Using uploadDialog As New RadForm1
                        uploadDialog.creds = Creds
                        uploadDialog.uploadDocumentFullName = fullName
                        uploadDialog.uploadDocumentName = docName
                        uploadDialog.ccMasterId = CcMasterId
                        uploadDialog.clientId = ClientId
                        ' Each upload carries the order ID of its own response rather than the
                        ' form's OrderId.
                        uploadDialog.orderId = rsp.OrderId
                        uploadDialog.ShowDialog()
                        ' The local copy is removed only once the upload has created a document.
                        If uploadDialog.documentIDCreated > 0 Then IO.File.Delete(fullName)
                    End Using
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' Tells whether the folder joined with a backslash and fileName resolves to a path inside that
    ''' folder.
    ''' </summary>
    Private Shared Function IsWithinFolder(folder As String, fileName As String) As Boolean
        ' An empty or Nothing name is never accepted, so both callers skip documents without a
        ' name.
        If String.IsNullOrEmpty(fileName) Then Return False
        ' The base is normalized to end in exactly one separator, so a folder F1 does not accept a
        ' file in F10 whose full path merely begins with the same characters.
        Dim baseFull As String = IO.Path.GetFullPath(folder).TrimEnd(IO.Path.DirectorySeparatorChar, IO.Path.AltDirectorySeparatorChar) & IO.Path.DirectorySeparatorChar
        ' GetFullPath resolves the dot and double-dot segments. With the folder ending in F1, the
        ' name ..\x.pdf resolves outside it and is refused, while sub\x.pdf stays inside and is
        ' accepted.
        Dim targetFull As String = IO.Path.GetFullPath(String.Concat(folder, "\", fileName))
        ' The prefix test ignores case, as Windows paths do.
        Return targetFull.StartsWith(baseFull, StringComparison.OrdinalIgnoreCase)
    End Function

End Class
