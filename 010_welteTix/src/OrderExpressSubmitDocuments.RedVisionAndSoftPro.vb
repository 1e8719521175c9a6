' Builds order exports for one file number and uploads each as a document, alongside loading and
' picking the documents shown in the attach grid. GetUploadDocuments resolves the shared
' ccMasterId through the ccLink client and fills _docs, and the file dialog handler merges picked
' files into that same list. ExportRedVision writes an XML order and ExportSoftPro writes a
' key=value .pxt text file, both saved in the temp folder under the sanitised file number. Each
' export then hands that path to UploadDocument, which runs a modal upload dialog and looks up the
' new document id by file name. The methods share fileNo, clientId, ccMasterId, args and creds as
' fields.
Imports System.Web.Script.Serialization
Imports System.Linq
Imports System.Xml
Imports EASendMail
Imports DTI.ImageMan
Imports DTI.ImageMan.Codecs
Imports System.IO
Imports Spire.Pdf
Imports System.Net
Imports System.Xml.Serialization
Imports System.ComponentModel
Imports System.Drawing.Imaging
Imports System.Runtime.Serialization.Formatters.Binary
Imports TXTextControl
Imports dalreZa
Imports TXTextControl.DocumentServer

Partial Public Class OrderExpressSubmitDocuments
    Inherits Telerik.WinControls.UI.RadForm

#Region "Common"

    ''' <summary>
    ''' Returns True only when the master id lookup gives a nonzero id and loading the saved
    ''' documents does not throw. A message box reports a missing file or any exception, and False
    ''' is returned.
    ''' </summary>
    Private Function GetUploadDocuments(ByVal fileNo As String) As Boolean
        Dim retVal As Boolean = False
        ' Clearing first means a failed lookup or exception leaves _docs empty instead of still
        ' holding the previous file's documents.
        _docs.Clear()
        Using New WaitCursor

            Try
                Using ccLinkClient As New ccLink.TelteNexClient
                    ' ccMasterId is a shared field, so the id found here is what UploadDocument
                    ' later passes to the upload dialog; zero means the file was not found.
                    ccMasterId = ccLinkClient.GetCCMasterIdByClientIdAndFileNo(clientId, fileNo)
                    If ccMasterId = 0 Then
                        MessageBox.Show("Could not locate file number " & fileNo & vbNewLine & "Id: " & clientId)
                        Return retVal
                    End If

                    ' Success is recorded before the document load. If that load throws, the catch
                    ' still resets the result to False.
                    retVal = True

                    ' The helper's result replaces _docs wholesale, and the grid is passed to it
                    ' together with the ids and file number.
                    _docs = HelperFunctions.GetSavedDocuments(clientId, ccMasterId, String.Empty, fileNo, True, uxAttachDocumentsGridView)
                End Using

            Catch ex As Exception
                retVal = False
                MessageBox.Show(ex.Message)
            End Try
        End Using

        Return retVal
    End Function

    Private Sub uxUploadDocumentsButton_Click(sender As Object, e As EventArgs) Handles uxUploadDocumentsButton.Click
        ' args(2) is joined by plain concatenation, so it must end with a path separator for the
        ' archive folder path to form correctly. Picked files are handled in the FileOk handler.
        HelperFunctions.DocumentsBrowse(Me.OpenFileDialog1, args(2) + "Archive Documents\" + HelperFunctions.ValidFileName(fileNo))
    End Sub
#End Region

#Region "OPENFILEDIALOG"
    ''' <summary>
    ''' Merges the files chosen in the dialog into _docs through the helper, then rebinds the grid
    ''' to the resulting list.
    ''' </summary>
    Private Sub OpenFileDialog1_FileOk(sender As Object, e As CancelEventArgs) Handles OpenFileDialog1.FileOk
        _docs = HelperFunctions.DocumentsSelected(Me.OpenFileDialog1, _docs)
        uxAttachDocumentsGridView.AutoGenerateColumns = False
        ' Clearing DataSource before reassigning makes the grid rebind even when the helper hands
        ' back the same list object.
        uxAttachDocumentsGridView.DataSource = Nothing
        uxAttachDocumentsGridView.DataSource = _docs

        ' ChildRows(0) only exists when the list has items, so the count check guards selecting
        ' the first row.
        If _docs.Count > 0 Then uxAttachDocumentsGridView.ChildRows(0).IsCurrent = True
        HelperFunctions.ResizeGridColumns(uxAttachDocumentsGridView)
    End Sub
#End Region

#Region "Page10"
    ''' <summary>
    ''' Shows the upload dialog modally with the shared credentials and ids, then asks the API for
    ''' the id of a document matching the file's bare name. The dialog result is not checked, so the
    ''' lookup runs even if the dialog is closed without uploading. Any exception shows a message
    ''' and the method returns 0.
    ''' </summary>
    Private Function UploadDocument(ByVal docName As String) As Long
        Dim retVal As Long = 0

        Try
            Using RadForm1 As New RadForm1

                RadForm1.creds = creds
                RadForm1.clientId = clientId
                RadForm1.ccMasterId = ccMasterId
                RadForm1.uploadDocumentFullName = docName
                RadForm1.ShowDialog()

            End Using

            ' Only the file name without its folder is matched. The name each export gives its
            ' temp file, the sanitised file number plus extension, is therefore what identifies
            ' the upload.
            retVal = APIFunctions.GetDocumentIdByName(args(0), fileNo, Path.GetFileName(docName), creds.userName, creds.userPassword)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

        Return retVal
    End Function

#End Region

#Region "RedVision"

    ''' <summary>
    ''' Fetches a name for the closingSoftware id from the API and decodes it as a JSON string.
    ''' Every failure, including a timeout after 60000 ms or a body that is not a JSON string, is
    ''' swallowed and yields an empty string.
    ''' </summary>
    Private Function GetClosingSoftwareName() As String
        Dim retVal As String = String.Empty

        Try
            Dim requestURL As String = APIFunctions.MakeRequestPath("TitlePlant/getTelteNexSoftwareByID?SoftwareID=" & closingSoftware)
            ' Create a request to the address.
            Dim Request As WebRequest = WebRequest.Create(requestURL)
            Request.Method = "GET"
            Request.Timeout = 60000
            Request.ContentType = "application/json"
            Dim serializer As System.Web.Script.Serialization.JavaScriptSerializer = New JavaScriptSerializer()
            ' Raising MaxJsonLength to the Int32 limit keeps a large response from exceeding the
            ' serializer's default size cap.
            serializer.MaxJsonLength = Int32.MaxValue

            Using reader As StreamReader = New StreamReader(Request.GetResponse().GetResponseStream())
                Dim json As String = reader.ReadToEnd()
                ' The body must be a JSON string literal; a body of "\"Abc\"" deserialises to Abc.
                retVal = serializer.Deserialize(Of String)(json)
            End Using
        Catch ex As Exception
        End Try

        Return retVal
    End Function

    ''' <summary>
    ''' Builds TRANSACTIONGROUP containing AUTHORIZATION and TRANSACTION. TRANSACTION holds ORDER,
    ''' which carries parties, property, priority and need-by date, plus one ADDITIONALINFO block
    ''' per matching note. The document is saved to temp and uploaded. Returns a one-element list on
    ''' success, or an empty list if anything inside the Try throws.
    ''' </summary>
    Private Function ExportRedVision() As List(Of Long)
        Dim xmlDoc As XmlDocument = New XmlDocument
        Dim xmlCurrentNode As XmlNode
        Dim xmlNodeOrderNumber As XmlNode
        Dim xmlNodeParties As XmlNode
        Dim xmlParty As XmlNode
        Dim xmlAttr As XmlAttribute

        Dim redVisionOriginator As String = String.Empty
        Dim redVisionUsername As String = String.Empty
        Dim redVisionPassword As String = String.Empty

        Dim ccFile As ccLink.FullFile = Nothing

        Dim docId As List(Of Long) = New List(Of Long)

        ' Settings are read in document order with ReadToFollowing, so URL, Originator, UserName
        ' and Password must appear in that order. The URL value is read and discarded. Without the
        ' file, the three AUTHORIZATION attributes are written empty, and this read sits outside
        ' the Try.
        If File.Exists(String.Format("{0}ccImportExport\RedVision.xml", dalreZa.Helper.GetSettingsFolder)) = True Then
            Dim reader As XmlReader = XmlReader.Create(String.Format("{0}ccImportExport\RedVision.xml", dalreZa.Helper.GetSettingsFolder))
            reader.ReadToFollowing("URL")
            reader.ReadString()
            reader.ReadToFollowing("Originator")
            redVisionOriginator = reader.ReadString()
            reader.ReadToFollowing("UserName")
            redVisionUsername = reader.ReadString()
            reader.ReadToFollowing("Password")
            redVisionPassword = reader.ReadString()
            reader.Close()
        End If

        Try


            ' File data is fetched by args(0) and fileNo, not by the clientId field used in
            ' GetUploadDocuments.
            Using clientLink As ccLink.TelteNexClient = New ccLink.TelteNexClient
                ccFile = clientLink.GetFullFileInfoByClientIDAndFileNo(args(0), fileNo)
            End Using


            xmlCurrentNode = xmlDoc.AppendChild(xmlDoc.CreateElement("TRANSACTIONGROUP"))
            xmlAttr = Nothing
            xmlAttr = xmlDoc.CreateAttribute("ItemType")
            xmlAttr.InnerText = "RVS"
            xmlCurrentNode.Attributes.SetNamedItem(xmlAttr)

            xmlAttr = Nothing
            xmlAttr = xmlDoc.CreateAttribute("Version")
            xmlAttr.InnerText = "4.0"
            xmlCurrentNode.Attributes.SetNamedItem(xmlAttr)

            xmlAttr = Nothing
            ' Declaring the xsi prefix as an attribute lets the prefixed noNamespaceSchemaLocation
            ' attribute below serialise against a matching declaration.
            xmlAttr = xmlDoc.CreateAttribute("xmlns:xsi")
            xmlAttr.InnerText = "http://www.w3.org/2001/XMLSchema-instance"
            xmlCurrentNode.Attributes.SetNamedItem(xmlAttr)

            xmlAttr = Nothing
            xmlAttr = xmlDoc.CreateAttribute("xsi", "noNamespaceSchemaLocation", "http://www.w3.org/2001/XMLSchema-instance")
            xmlAttr.InnerText = "RVS_Standard_Order.xsd"
            xmlCurrentNode.Attributes.SetNamedItem(xmlAttr)

            ' xmlNodeOrderNumber is reused: first for AUTHORIZATION, then for TRANSACTION. Every
            ' later use relies on it pointing at TRANSACTION.
            xmlNodeOrderNumber = Nothing
            xmlNodeOrderNumber = xmlCurrentNode.AppendChild(xmlDoc.CreateElement("AUTHORIZATION"))

            xmlAttr = Nothing
            xmlAttr = xmlDoc.CreateAttribute("OriginatorTag")
            xmlAttr.InnerText = redVisionOriginator
            xmlNodeOrderNumber.Attributes.SetNamedItem(xmlAttr)

            xmlAttr = Nothing
            xmlAttr = xmlDoc.CreateAttribute("UserName")
            xmlAttr.InnerText = redVisionUsername
            xmlNodeOrderNumber.Attributes.SetNamedItem(xmlAttr)

            xmlAttr = Nothing
            xmlAttr = xmlDoc.CreateAttribute("Password")
            xmlAttr.InnerText = redVisionPassword
            xmlNodeOrderNumber.Attributes.SetNamedItem(xmlAttr)

            xmlNodeOrderNumber = Nothing
            xmlNodeOrderNumber = xmlCurrentNode.AppendChild(xmlDoc.CreateElement("TRANSACTION"))

            xmlAttr = Nothing
            xmlAttr = xmlDoc.CreateAttribute("RequestType")
            xmlAttr.InnerText = "CREATE"
            xmlNodeOrderNumber.Attributes.SetNamedItem(xmlAttr)

            xmlCurrentNode = Nothing
            ' xmlCurrentNode now points at ORDER. PARTIES, PROPERTY and PRIORITY hang from it
            ' until the note loop reassigns it.
            xmlCurrentNode = xmlNodeOrderNumber.AppendChild(xmlDoc.CreateElement("ORDER"))
            xmlAttr = Nothing
            xmlAttr = xmlDoc.CreateAttribute("ClientOrderNumber")
            xmlAttr.InnerText = ccFile.CCMaster.FILENO
            xmlCurrentNode.Attributes.SetNamedItem(xmlAttr)

            xmlAttr = Nothing
            xmlAttr = xmlDoc.CreateAttribute("OrderTypeId")
            xmlAttr.InnerText = "140"
            xmlCurrentNode.Attributes.SetNamedItem(xmlAttr)

            xmlNodeParties = Nothing
            xmlNodeParties = xmlCurrentNode.AppendChild(xmlDoc.CreateElement("PARTIES"))

            ' Two separate passes put every borrower before every seller, whatever their order in
            ' BSInfo. Entries flagged with anything other than B or S are skipped.
            For Each ownerInfo As ccLink.BSINFO In ccFile.BSInfo
                If ownerInfo.BSFLAG = "B" Then
                    xmlParty = Nothing
                    xmlParty = xmlNodeParties.AppendChild(xmlDoc.CreateElement("PARTY"))
                    xmlAttr = Nothing
                    xmlAttr = xmlDoc.CreateAttribute("PartyType")
                    xmlAttr.InnerText = "BORROWER"
                    xmlParty.Attributes.SetNamedItem(xmlAttr)

                    xmlParty.AppendChild(xmlDoc.CreateElement("FULLNAME")).InnerText = ownerInfo.BSNAME
                End If
            Next

            For Each ownerInfo As ccLink.BSINFO In ccFile.BSInfo
                If ownerInfo.BSFLAG = "S" Then
                    xmlParty = Nothing
                    xmlParty = xmlNodeParties.AppendChild(xmlDoc.CreateElement("PARTY"))
                    xmlAttr = Nothing
                    xmlAttr = xmlDoc.CreateAttribute("PartyType")
                    xmlAttr.InnerText = "SELLER"
                    xmlParty.Attributes.SetNamedItem(xmlAttr)

                    xmlParty.AppendChild(xmlDoc.CreateElement("FULLNAME")).InnerText = ownerInfo.BSNAME
                End If
            Next

            xmlNodeParties = Nothing
            xmlNodeParties = xmlCurrentNode.AppendChild(xmlDoc.CreateElement("PROPERTY"))

            xmlParty = Nothing
            xmlParty = xmlNodeParties.AppendChild(xmlDoc.CreateElement("STREETADDRESSFULL"))
            ' Only the first Property entry is exported. An empty Property list throws here, and
            ' the catch then shows the message and returns an empty list.
            xmlParty.InnerText = ccFile.Property(0).PROPSTREET

            xmlParty = Nothing
            xmlParty = xmlNodeParties.AppendChild(xmlDoc.CreateElement("ADDRESSZIP"))
            xmlParty.InnerText = ccFile.Property(0).PROPZIP

            xmlParty = Nothing
            xmlParty = xmlNodeParties.AppendChild(xmlDoc.CreateElement("ADDRESSCITY"))
            xmlParty.InnerText = ccFile.Property(0).PROPCITY

            xmlParty = Nothing
            xmlParty = xmlNodeParties.AppendChild(xmlDoc.CreateElement("ADDRESSSTATE"))
            xmlParty.InnerText = HelperFunctions.StateNameToInitials(ccFile.Property(0).PROPSTATE)

            xmlParty = Nothing
            xmlParty = xmlNodeParties.AppendChild(xmlDoc.CreateElement("ADDRESSCOUNTY"))
            xmlParty.InnerText = ccFile.Property(0).PROPCOUNTY

            Dim fipsCode As String = String.Empty
            ' The dashes are stripped from the returned code, so a value like 12-345 is written as
            ' 12345.
            Using clientLink As ccLink.TelteNexClient = New ccLink.TelteNexClient
                fipsCode = clientLink.GetFipsCodeByCountyAndState(ccFile.Property(0).PROPSTATE, ccFile.Property(0).PROPCOUNTY)
            End Using

            xmlParty = Nothing
            xmlParty = xmlNodeParties.AppendChild(xmlDoc.CreateElement("COUNTYZIPSCODE"))
            xmlParty.InnerText = fipsCode.Replace("-", String.Empty)

            xmlParty = Nothing
            xmlParty = xmlNodeParties.AppendChild(xmlDoc.CreateElement("PARCELID"))
            xmlParty.InnerText = ccFile.Property(0).PARCELID

            xmlNodeParties = Nothing
            xmlNodeParties = xmlCurrentNode.AppendChild(xmlDoc.CreateElement("PRIORITY"))
            xmlNodeParties.InnerText = "Normal"

            ' Each QAPP note adds its own ADDITIONALINFO under TRANSACTION as a sibling of ORDER,
            ' so two such notes give two blocks. Because xmlCurrentNode is reassigned here, the
            ' next step finds ORDER again by name.
            For Each note As ccLink.FILENOTE In ccFile.FileNote
                If note.NOTETYPE = "QAPP" Then
                    xmlCurrentNode = Nothing
                    xmlCurrentNode = xmlNodeOrderNumber.AppendChild(xmlDoc.CreateElement("ADDITIONALINFO"))
                    xmlNodeParties = Nothing
                    xmlNodeParties = xmlCurrentNode.AppendChild(xmlDoc.CreateElement("SEARCHER_NOTES"))
                    xmlNodeParties.InnerText = note.TEXT
                End If
            Next

            xmlParty = Nothing
            ' NEEDBYDATE is appended to the ORDER element under TRANSACTION.
            xmlParty = xmlNodeOrderNumber.Item("ORDER").AppendChild(xmlDoc.CreateElement("NEEDBYDATE"))
            ' NEEDBYDATE stays empty when there is no back date. Otherwise it uses
            ' month/day/four-digit year with two-digit month and day and slash separators,
            ' whatever the machine culture.
            If ccFile.CCMaster.ORDBACKDAT.HasValue Then xmlParty.InnerText = ccFile.CCMaster.ORDBACKDAT.Value.ToString("MM/dd/yyyy", System.Globalization.CultureInfo.InvariantCulture)
            ' The temp path depends only on the file number, so exporting the same file again
            ' overwrites the earlier XML.
            xmlDoc.Save(Path.GetTempPath() & HelperFunctions.ValidFileName(fileNo) & ".xml")


            'Add the document
            Dim docIded As Long = UploadDocument(Path.GetTempPath() & HelperFunctions.ValidFileName(fileNo) & ".xml")
            ' Holds the id from UploadDocument, which is 0 when the upload lookup failed.
            docId.Add(docIded)

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try


        Return docId
    End Function

#End Region

#Region "SoftPro"

    ''' <summary>
    ''' Writes one KEY=value line per field into a .pxt temp file and then uploads it. Most fields
    ''' are written only when the source is not empty or Nothing, so absent data leaves no blank
    ''' keys.
    ''' </summary>
    Private Function ExportSoftPro() As List(Of Long)
        Dim ccFile As ccLink.FullFile = Nothing
        Dim iRtn As Integer
        Dim docIds As List(Of Long) = New List(Of Long)

        Try
            Using ccLinkClient As New ccLink.TelteNexClient
                ccFile = ccLinkClient.GetFullFileInfoByClientIDAndFileNo(args(0), fileNo)
            End Using

            ' Exceptions anywhere in this export show a message and return an empty list.
            Using sw = File.CreateText(Path.GetTempPath() & HelperFunctions.ValidFileName(fileNo) & ".pxt")


                If ccFile.TiCommit.COMMITNO <> String.Empty Then
                    sw.WriteLine("COMTNUMB=" & ccFile.TiCommit.COMMITNO)
                End If

                If ccFile.CCMaster.TRACKNAME <> String.Empty Then
                    sw.WriteLine("CUSTREF=" & ccFile.CCMaster.TRACKNAME)
                End If

                If ccFile.TiCommit.EFFDATE IsNot Nothing Then
                    sw.WriteLine("CTEFFDAT=" & ccFile.TiCommit.EFFDATE.Value.ToString("MM/dd/yyyy", System.Globalization.CultureInfo.InvariantCulture))
                End If

                If ccFile.TiCommit.ISSUETIME IsNot Nothing Then
                    ' 0, -1 and an empty value are all treated as having no issue time, and
                    ' nothing is written for them.
                    Select Case ccFile.TiCommit.ISSUETIME.ToString
                        Case "0", "-1", String.Empty
                        Case Else
                            Dim sTime As String = ccFile.TiCommit.ISSUETIME.ToString
                            ' ISSUETIME is read as digits in HHMMSS form; a shorter value is padded
                            ' with leading zeros, so 93000 becomes 093000 and then 09:30:00, while
                            ' 143015 becomes 14:30:15.
                            If sTime.Length < 6 Then sTime = sTime.PadLeft(6, "0"c)
                            ' Mid(sTime, 5) takes everything from the fifth character on, so a
                            ' seven-digit value like 1234567 becomes 12:34:567.
                            sTime = Mid(sTime, 1, 2) & ":" & Mid(sTime, 3, 2) & ":" & Mid(sTime, 5)
                            sw.WriteLine("CTEFFTIM=" & sTime)
                    End Select
                End If

                If ccFile.CCMaster.LOANAMOUNT IsNot Nothing Then
                    ' The amount is turned into text with current-culture formatting, unlike the
                    ' dates, which use the invariant culture.
                    sw.WriteLine("LOANAMT=" & ccFile.CCMaster.LOANAMOUNT)
                End If

                If ccFile.CCMaster.BNAMESJOIN <> String.Empty Then
                    sw.WriteLine("OPINSD=" & ccFile.CCMaster.BNAMESJOIN)
                End If

                If ccFile.CCMaster.LENDINSURE <> String.Empty Then
                    sw.WriteLine("LPINSD=" & ccFile.CCMaster.LENDINSURE)
                End If

                If ccFile.CCMaster.SALESPRICE IsNot Nothing Then
                    sw.WriteLine("SALEPRIC=" & ccFile.CCMaster.SALESPRICE)
                End If

                ' Here we need to retrieve the UW Name from the UW code
                Dim uwName As String = String.Empty
                If ccFile.CCMaster.UWCODE IsNot Nothing Then
                    Dim uwPath As String = String.Empty
                    ' Drops the last six characters of the upper-cased args(2) and appends the
                    ' underwriter folder. For example, D:\CLOSE\DATA\ becomes
                    ' D:\CLOSE\UNDERWRITERS\. args(2) must be at least six characters long.
                    uwPath = args(2).ToUpper.Substring(0, args(2).Length - 6) + "\UNDERWRITERS\"

                    Dim uwCodes As UwCodesDAL = New UwCodesDAL(uwPath, dbEngine)
                    uwName = uwCodes.GetUwName(ccFile.CCMaster.UWCODE)

                End If

                ' UNDNAME is written only when a code was present and the lookup returned a
                ' non-empty name.
                If uwName <> String.Empty Then
                    sw.WriteLine("UNDNAME=" & uwName)
                End If

                ' The counter rises only for named buyers, so keys run without gaps. The second
                ' named buyer gets BYR1NAM2 and BYR1REL2 even if an unnamed buyer came between
                ' them.
                Dim iBuyers As Integer = 0
                For Each ownerInfo As ccLink.BSINFO In ccFile.BSInfo
                    If ownerInfo.BSFLAG = "B" Then
                        If ownerInfo.BSNAME <> String.Empty Then
                            iBuyers = iBuyers + 1
                            sw.WriteLine("BYR1NAM" & iBuyers.ToString & "=" & ownerInfo.BSNAME)
                            sw.WriteLine("BYR1REL" & iBuyers.ToString & "=" & ownerInfo.BSJOINING)
                        End If
                    End If
                Next

                ' Sellers are numbered the same way with their own counter, starting again at 1.
                Dim iSellers As Integer = 0
                For Each ownerInfo As ccLink.BSINFO In ccFile.BSInfo
                    If ownerInfo.BSFLAG = "S" Then
                        If ownerInfo.BSNAME <> String.Empty Then
                            iSellers = iSellers + 1
                            sw.WriteLine("SLR1NAM" & iSellers.ToString & "=" & ownerInfo.BSNAME)
                            sw.WriteLine("SLR1REL" & iSellers.ToString & "=" & ownerInfo.BSJOINING)
                        End If
                    End If
                Next


                If ccFile.CCMaster.TITLEVEST <> String.Empty Then
                    sw.WriteLine("CTOWNER=" & ccFile.CCMaster.TITLEVEST)
                End If

                If ccFile.Property(0).PROPSTREET <> String.Empty Then
                    sw.WriteLine("PROPSTRE=" & ccFile.Property(0).PROPSTREET)
                End If

                ' The lender's estate type wins; the owner's is used only when the lender's is
                ' empty.
                If ccFile.TiLender.ESTATETYP <> String.Empty Then
                    sw.WriteLine("POSSION=" & ccFile.TiLender.ESTATETYP)
                ElseIf ccFile.TiOwner.ESTATETYP <> String.Empty Then
                    sw.WriteLine("POSSION=" & ccFile.TiOwner.ESTATETYP)
                End If

                If ccFile.Property(0).PROPCITY <> String.Empty Then
                    sw.WriteLine("PROPCITY=" & ccFile.Property(0).PROPCITY)
                End If

                If ccFile.Property(0).PROPZIP <> String.Empty Then
                    sw.WriteLine("PROPZIP=" & ccFile.Property(0).PROPZIP)
                End If

                If ccFile.Property(0).PROPSTATE <> String.Empty Then
                    sw.WriteLine("STATELET=" & HelperFunctions.StateNameToInitials(ccFile.Property(0).PROPSTATE))
                End If

                If ccFile.Property(0).LOTNO <> String.Empty Then
                    sw.WriteLine("LOTUNIT=" & ccFile.Property(0).LOTNO)
                End If

                If ccFile.Property(0).SUBDCONDO <> String.Empty Then
                    sw.WriteLine("SUBDIVN=" & ccFile.Property(0).SUBDCONDO)
                End If

                If ccFile.Property(0).PARCELID <> String.Empty Then
                    sw.WriteLine("PARCELID=" & ccFile.Property(0).PARCELID)
                End If

                If ccFile.Property(0).PROPCOUNTY <> String.Empty Then
                    sw.WriteLine("COUNTY=" & ccFile.Property(0).PROPCOUNTY)
                End If

                ' Only parcels whose PROPID equals the first property's PROPIDENT are exported.
                ' TYPECODE picks the key prefix, and any other code is ignored.
                For Each parcelItem As ccLink.PARCEL In ccFile.Parcel
                    If ccFile.Property(0).PROPIDENT = parcelItem.PROPID Then
                        Select Case parcelItem.TYPECODE
                            Case "CAR"
                                ' The shared _textControl is cleared and then loaded with the
                                ' parcel's RTF so that its Text property yields plain text for
                                ' splitting.
                                _textControl.Text = String.Empty
                                _textControl.Load(parcelItem.TEXT, StringStreamType.RichTextFormat)
                                _textControl.SelectAll()
                                Dim iC As Integer = 0

                                ' Splitting on "[" and removing "#]" turns bracketed items into
                                ' separate lines. Plain text "[1#]Lien[2#]Lease" gives pieces "",
                                ' "1Lien" and "2Lease", and pieces that end up empty are skipped.
                                Dim sSplit() As String = _textControl.Text.Split("[")
                                For i As Integer = 0 To sSplit.Count - 1
                                    sSplit(i) = sSplit(i).Replace("#]", String.Empty)
                                    Dim pText As String = StripUnPrintableChars(sSplit(i))
                                    pText = pText.Replace(vbTab, String.Empty)

                                    If pText.Length <> 0 Then
                                        iC = iC + 1
                                        ' Keys are numbered with two digits, RE01TEXT then
                                        ' RE02TEXT. The counter is declared inside the case, so
                                        ' each matching parcel entry starts again at 01.
                                        sw.WriteLine("RE" & iC.ToString("D2") & "TEXT=" & pText)
                                    End If
                                Next
                            ' Same split and clean-up as the CAR case, written with the IN prefix.
                            Case "CR"


                                _textControl.Text = String.Empty
                                _textControl.Load(parcelItem.TEXT, StringStreamType.RichTextFormat)
                                _textControl.SelectAll()
                                Dim iC As Integer = 0

                                Dim sSplit() As String = _textControl.Text.Split("[")
                                For i As Integer = 0 To sSplit.Count - 1
                                    sSplit(i) = sSplit(i).Replace("#]", String.Empty)
                                    Dim pText As String = StripUnPrintableChars(sSplit(i))
                                    pText = pText.Replace(vbTab, String.Empty)

                                    If pText.Length <> 0 Then
                                        iC = iC + 1
                                        sw.WriteLine("IN" & iC.ToString("D2") & "TEXT=" & pText)
                                    End If
                                Next
                            ' Same split and clean-up again, written with the EX prefix.
                            Case "CE"


                                _textControl.Text = String.Empty
                                _textControl.Load(parcelItem.TEXT, StringStreamType.RichTextFormat)
                                _textControl.SelectAll()
                                Dim iC As Integer = 0

                                Dim sSplit() As String = _textControl.Text.Split("[")
                                For i As Integer = 0 To sSplit.Count - 1
                                    sSplit(i) = sSplit(i).Replace("#]", String.Empty)
                                    Dim pText As String = StripUnPrintableChars(sSplit(i))
                                    pText = pText.Replace(vbTab, String.Empty)

                                    If pText.Length <> 0 Then
                                        iC = iC + 1
                                        sw.WriteLine("EX" & iC.ToString("D2") & "TEXT=" & pText)
                                    End If
                                Next
                            ' The legal description is written as one PROPDES line, without
                            ' splitting on brackets or removing tabs.
                            Case "LGL"

                                _textControl.Text = String.Empty
                                _textControl.Load(parcelItem.TEXT, StringStreamType.RichTextFormat)
                                _textControl.SelectAll()

                                Dim sSplit As String = _textControl.Text
                                Dim pText As String = StripUnPrintableChars(sSplit)

                                If pText.Length <> 0 Then sw.WriteLine("PROPDES=" & pText)
                        End Select

                    End If

                Next

            End Using
            ' The upload runs after the Using block has closed the writer, so the file is complete
            ' on disk before it is sent.
            iRtn = UploadDocument(Path.GetTempPath() & HelperFunctions.ValidFileName(fileNo) & ".pxt")
            ' Holds the single id from the upload, which is 0 when the lookup in UploadDocument
            ' failed.
            docIds.Add(iRtn)

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

        Return docIds
    End Function
#End Region

End Class
