' Shows the differences between a title partner's XML response and the stored file, and writes
' back the ones the user selects. Load parses the response, taken from theXml or from the first
' stored response. It archives the response and its embedded documents, uploading them through
' RadForm1 when docsInCloud is set. It reads font and tab options, fetches the full file through
' TelteNexClient and builds the DataDifferences rows bound to the grid, keeping parties,
' properties and RTF sections in fields. uxAcceptChanges_Click depends on that state: it edits
' ccFile from the checked rows, saves sections, notes and records through the DAL classes, then
' marks the response. Every close opens JalsaLorDocuments.
Imports Telerik.WinControls
Imports Telerik.WinControls.Data
Imports Telerik.WinControls.UI
Imports TXTextControl
Imports System.IO
Imports System.ServiceModel

Public Class OldRepublicDifferences
    ''' <summary>
    ''' Read only by index. args(0) and the trimmed args(1) identify the file in the service call,
    ''' and args(1) also names the archive folder and the window title. args(2) is the base folder
    ''' passed to every DAL and put directly in front of "ARCHIVE DOCUMENTS\", so it needs a
    ''' trailing separator. Load reads all three entries before anything else.
    ''' </summary>
    Public args() As String
    ''' <summary>
    ''' When non-empty, this is parsed instead of the stored response. It must be well-formed XML,
    ''' or LoadXml throws into the Load catch and the grid stays empty.
    ''' </summary>
    Public theXml As String = String.Empty
    Private xmlFile As String = String.Empty
    ''' <summary>
    ''' Rows for the grid, added in Load in a fixed order: sales price, loan amount, commitment
    ''' items, commitment number, then the numbered property, buyer and seller fields. Each Code is
    ''' the key uxAcceptChanges_Click switches on, so any new code added here needs a matching Case
    ''' there.
    ''' </summary>
    Private differences As New List(Of DataDifferences)
    ''' <summary>
    ''' The full file record fetched in Load. The comparisons read it, and uxAcceptChanges_Click
    ''' edits its parts in place before handing them to the DAL update calls.
    ''' </summary>
    Private ccFile As ccLink.FullFile

    ''' <summary>
    ''' Only the first entry is ever read: its TitleAgentXML in Load, and its OrderId and id for the
    ''' status call and the documents form.
    ''' </summary>
    Public responses() As ccLink.tblTitlePartnerResponse

    ''' <summary>
    ''' Filled from the FontsMargins node of Options.xml. fontName and fontSize are applied to every
    ''' section and note saved by uxAcceptChanges_Click, where the point-size string is converted to
    ''' a number; tabs holds the tab spacing in inches.
    ''' </summary>
    Private fontName As String = String.Empty
    Private fontSize As String = String.Empty
    Private tabs As String = String.Empty
    ''' <summary>
    ''' Fourteen positions in twips, built once in Load and given to the text control's paragraph
    ''' format before each save.
    ''' </summary>
    Private tabStops As New List(Of Integer)

    Public dbEngine As DbRoutines = Nothing
    ''' <summary>
    ''' Section texts taken from the response in Load: requirements, exceptions and legal as RTF,
    ''' and notes as plain text from the user field named Notes. Each non-empty one enables its
    ''' checkbox, and uxAcceptChanges_Click saves it only while that checkbox is on.
    ''' </summary>
    Private requirements As String = String.Empty
    Private exceptions As String = String.Empty
    Private notes As String = String.Empty
    Private legal As String = String.Empty
    ''' <summary>
    ''' Passed to RadForm1 and JalsaLorDocuments; its userName also stamps each saved note's header
    ''' and key. credsCollab only passes through to JalsaLorDocuments.
    ''' </summary>
    Public creds As welteTix.Models.Credentials.LinkCredentials = Nothing
    Public credsCollab As welteTix.Models.Credentials.StoredCredentialResponse
    ''' <summary>
    ''' Passed on to RadForm1 and JalsaLorDocuments. clientId also decides whether embedded
    ''' documents are written out in Load.
    ''' </summary>
    Public ccMasterId As Long = 0
    Public clientId As Integer = 0

    ''' <summary>
    ''' Parties and properties parsed from the response, kept in XML order. Index i matches the
    ''' difference codes numbered i + 1, so BUYER1 reads buyers(0) and CITY2 reads props(1).
    ''' </summary>
    Private sellers As New List(Of ccLink.BSINFO)
    Private buyers As New List(Of ccLink.BSINFO)
    Private props As New List(Of ccLink.PROPERTY)

    ''' <summary>
    ''' When True, each file written to the archive folder is also handed to RadForm1 for upload and
    ''' deleted locally if a document id comes back.
    ''' </summary>
    Public docsInCloud As Boolean = False
    ''' <summary>
    ''' Given to RadForm1 only; the documents form gets the response's OrderId instead.
    ''' </summary>
    Public orderId As Long = 0
    ''' <summary>
    ''' Prefixes the archived response file name and is passed to the status call and to
    ''' JalsaLorDocuments.
    ''' </summary>
    Public partner As String = String.Empty
    ''' <summary>
    ''' Set in Load and handed to JalsaLorDocuments when the form closes.
    ''' </summary>
    Public titlepartnerResponseXML As String
    ''' <summary>
    ''' Runs the whole preparation inside one Try. The order matters: parse, archive, read options,
    ''' fetch the file, then run the comparisons that read both the XML and ccFile. Any failure
    ''' shows its message and leaves differences with whatever was added before it; the form stays
    ''' open.
    ''' </summary>
    Private Sub OldRepublicDifferences_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim policyNumber As String = String.Empty
        Dim propertyAddress As String = String.Empty
        Dim oneDiff As DataDifferences = Nothing
        ' Refresh paints the new title before the slow work under the wait cursor begins.
        Me.Text = "Services Gateway - Title Search Accept Changes - " & args(1).Trim
        Me.Refresh()
        Using awc As New WaitCursor
            Try
                Dim tsXML As New Xml.XmlDocument
                ' theXml takes precedence over the stored response. An imported file comes with
                ' theXml and no responses; the archive is then named after the partner.
                If Not theXml = String.Empty Then
                    tsXML.LoadXml(theXml)
                Else
                    ' An empty response array or an empty XML on the first response closes the
                    ' form. Close still raises Closing, so JalsaLorDocuments opens even on this
                    ' path.
                    If responses.Count = 0 Then
                        MessageBox.Show("No response has been received.", "No Response")
                        Me.Close()
                        Exit Sub
                    End If
                    If responses(0).TitleAgentXML = String.Empty Then
                        MessageBox.Show("No response has been received.", "No Response")
                        Me.Close()
                        Exit Sub
                    End If
                    tsXML.LoadXml(responses(0).TitleAgentXML)
                End If

                ' The folder is args(2), then "ARCHIVE DOCUMENTS\", then the trimmed file number
                ' passed through HelperFunctions.ValidFileName. The document loop below builds the
                ' same path again.
                Dim archivePath As String = args(2) & "ARCHIVE DOCUMENTS\" & HelperFunctions.ValidFileName(args(1).Trim)
                Dim responseFile As String = archivePath & "\" & partner & "_Response.xml"
                If Not IO.Directory.Exists(archivePath) Then IO.Directory.CreateDirectory(archivePath)

                Dim docsNode As Xml.XmlNode

                If Directory.Exists(archivePath) Then
                    ' The previous copy for the same partner is deleted first so that Save writes
                    ' a fresh file.
                    If File.Exists(responseFile) Then File.Delete(responseFile)
                    tsXML.Save(responseFile)

                    If docsInCloud Then
                        ' RadForm1 is modal: its properties are set before ShowDialog, and
                        ' documentIDCreated is read only after the dialog closes.
                        Using rf1 As New RadForm1
                            rf1.creds = creds
                            rf1.uploadDocumentFullName = responseFile
                            rf1.uploadDocumentName = partner & "_Response.xml"
                            rf1.ccMasterId = ccMasterId
                            rf1.clientId = clientId
                            rf1.orderId = orderId
                            rf1.ShowDialog()
                            ' In cloud mode the saved response file is deleted after RadForm1
                            ' closes, when the upload recorded it.
                            If rf1.documentIDCreated > 0 Then File.Delete(responseFile)
                        End Using
                    End If
                End If

                Dim xDoc As New Xml.XmlDocument
                ' Options.xml is located by upper-casing args(2), cutting off its last six
                ' characters and appending "\Options.xml". An args(2) shorter than six characters
                ' makes Substring throw into the catch.
                xDoc.Load(args(2).ToUpper.Substring(0, args(2).Length - 6) & "\Options.xml")

                ' Only TextFontName, TextFontSize and TextTabStops are read. If the FontsMargins
                ' node is missing, fontsNode is Nothing and the loop throws.
                Dim fontsNode = xDoc.DocumentElement.SelectSingleNode("/CompanyOptions/FontsMargins")
                For Each oneNode As Xml.XmlNode In fontsNode.ChildNodes
                    Select Case oneNode.Name
                        Case "TextFontName"
                            fontName = oneNode.InnerText
                        Case "TextFontSize"
                            fontSize = oneNode.InnerText
                        Case "TextTabStops"
                            tabs = oneNode.InnerText
                    End Select
                Next
                Dim tabPosition As Integer = 0
                Dim pos As Integer = 0
                ' The spacing is given in inches, and multiplying by 1440 gives twips. With the
                ' default ".25", pos is 360 and the loop adds 360, 720, 1080 and so on up to 14 ×
                ' 360 = 5040. The string converts implicitly, so a non-numeric option throws.
                If tabs = String.Empty Then tabs = ".25"
                pos = tabs * 1440
                For tabCounter As Integer = 1 To 14 ' 4 tabs per inch - convert inches to twips (multiply by 1440)
                    tabPosition = tabPosition + pos
                    tabStops.Add(tabPosition)
                Next

                Using tsClient As New ccLink.TelteNexClient
                    ' The file is fetched with args(0) and the trimmed args(1). Every comparison
                    ' below dereferences its CCMaster, TiCommit, TiOwner, TiLender, Property or
                    ' BSInfo members, and the client is disposed right after this single call.
                    ccFile = tsClient.GetFullFileInfoByClientIDAndFileNo(args(0), args(1).Trim)
                End Using
                ' This is taken from the stored response, even when theXml was the XML parsed
                ' above; an imported file with no response keeps theXml.
                titlepartnerResponseXML = If(responses Is Nothing, theXml, responses(0).TitleAgentXML)
                ' Only children named DocumentData, in any letter case, are treated as files;
                ' other children of Documents are ignored.
                docsNode = tsXML.DocumentElement.SelectSingleNode("Documents")
                If Not docsNode Is Nothing Then
                    For Each oneNode As Xml.XmlNode In docsNode.ChildNodes
                        If oneNode.Name.ToUpper = "DOCUMENTDATA" Then
                            Dim fileNameNode As Xml.XmlNode = oneNode.SelectSingleNode("FileName")
                            ' For clientId 428 the loop still walks the nodes but writes no files.
                            If Not clientId = 428 Then
                                If Not fileNameNode Is Nothing Then
                                    ' The saved name prefers Description plus the extension of
                                    ' FileName, and characters invalid in file names become "-".
                                    ' For example, Description "Deed: Lot 5" with FileName "a.pdf"
                                    ' gives "Deed- Lot 5.pdf".
                                    Dim docName As String = fileNameNode.InnerText
                                    Dim descNode As Xml.XmlNode = oneNode.SelectSingleNode("Description")
                                    If Not descNode Is Nothing Then
                                        docName = descNode.InnerText & Path.GetExtension(docName)
                                    End If
                                    docName = String.Join("-", docName.Split(Path.GetInvalidFileNameChars()))
                                    ' A failure on one document, such as bad Base64 or a write
                                    ' error, is swallowed here so the remaining documents and all
                                    ' the comparisons still run.
                                    Try
                                        Dim base64Node As Xml.XmlNode = oneNode.SelectSingleNode("DocumentBase64")
                                        If Not base64Node Is Nothing Then

                                            Dim base64 As String = base64Node.InnerText
                                            Dim docPath As String = args(2) & "ARCHIVE DOCUMENTS\" & HelperFunctions.ValidFileName(args(1).Trim)
                                            If Not Directory.Exists(docPath) Then Directory.CreateDirectory(docPath)
                                            If Directory.Exists(docPath) Then
                                                Dim fullPath As String = docPath & "\" & docName
                                                ' Double quotes are stripped before decoding because
                                                ' Convert.FromBase64String rejects them.
                                                ' WriteAllBytes replaces any existing file with the
                                                ' same name.
                                                base64 = base64.Replace("""", String.Empty)
                                                File.WriteAllBytes(fullPath, Convert.FromBase64String(base64))
                                                If docsInCloud Then
                                                    Using rf1 As New RadForm1
                                                        rf1.creds = creds
                                                        rf1.uploadDocumentFullName = fullPath
                                                        rf1.uploadDocumentName = docName
                                                        rf1.ccMasterId = ccMasterId
                                                        rf1.clientId = clientId
                                                        rf1.orderId = orderId
                                                        rf1.ShowDialog()
                                                        ' The local copy is deleted once RadForm1 closes,
                                                        ' when the upload recorded it, so in cloud mode the
                                                        ' archive folder keeps no uploaded copy.
                                                        If rf1.documentIDCreated > 0 Then File.Delete(fullPath)
                                                    End Using
                                                End If
                                            Else
                                                ' Shows the folder path that is still missing after
                                                ' the create attempt; that document is then skipped.
                                                MessageBox.Show("Path does not exist." & vbCrLf & vbCrLf & docPath)
                                            End If
                                        End If
                                    Catch ex As Exception

                                    End Try
                                End If
                            End If
                        End If
                    Next
                End If
                ' Only the first user field whose Name is exactly "Notes" counts. The loop exits
                ' there even when its Value is empty, which leaves notes empty and the notes
                ' checkbox disabled.
                Dim userFieldsNode As Xml.XmlNode = tsXML.DocumentElement.SelectSingleNode("UserFields")
                If Not userFieldsNode Is Nothing Then
                    For Each oneNode As Xml.XmlNode In userFieldsNode.ChildNodes
                        Dim nameNode As Xml.XmlNode = oneNode.SelectSingleNode("Name")
                        If Not nameNode Is Nothing Then
                            If nameNode.InnerText = "Notes" Then
                                Dim valueNode As Xml.XmlNode = oneNode.SelectSingleNode("Value")
                                If Not valueNode Is Nothing Then
                                    If Not valueNode.InnerText = String.Empty Then
                                        notes = valueNode.InnerText
                                    End If
                                End If
                                Exit For
                            End If
                        End If
                    Next
                End If

                ' Amounts are compared as text in the "###,###,###.00" format, so values equal to
                ' the cent match: 1234.561 and 1234.559 both give "1,234.56". Zero formats as
                ' ".00", and a stored price with no value counts as zero, so an empty XML price
                ' against a missing stored price adds no row. Non-numeric XML text throws.
                Dim salesPriceNode As Xml.XmlNode = tsXML.DocumentElement.SelectSingleNode("SalesPrice")
                If Not salesPriceNode Is Nothing Then
                    Dim xmlSalesPrice As Decimal = 0
                    If Not salesPriceNode.InnerText = String.Empty Then xmlSalesPrice = CType(salesPriceNode.InnerText, Decimal)
                    Dim dbSalesPrice As Decimal = 0
                    If ccFile.CCMaster.SALESPRICE.HasValue Then dbSalesPrice = ccFile.CCMaster.SALESPRICE.Value
                    If Not String.Equals(xmlSalesPrice.ToString("###,###,###.00"), dbSalesPrice.ToString("###,###,###.00"), StringComparison.CurrentCultureIgnoreCase) Then
                        oneDiff = New DataDifferences
                        ' The code is the element name in upper case, "SALESPRICE", which the
                        ' accept handler matches.
                        oneDiff.Code = salesPriceNode.Name.ToUpper
                        oneDiff.Name = salesPriceNode.Name.ToUpper
                        oneDiff.NewValue = xmlSalesPrice.ToString("###,###,###.00")
                        oneDiff.CurrentValue = dbSalesPrice.ToString("###,###,###.00")
                        oneDiff.Description = "Sales Price"
                        differences.Add(oneDiff)
                    End If
                End If

                ' Loan amounts follow the same rule, read from
                ' LoanInformation/LoanData/LoanAmount, with the code "LOANAMOUNT".
                Dim loanAmountNode As Xml.XmlNode = tsXML.DocumentElement.SelectSingleNode("LoanInformation/LoanData/LoanAmount")
                If Not loanAmountNode Is Nothing Then
                    Dim xmlLoanAmount As Decimal = 0
                    If Not loanAmountNode.InnerText = String.Empty Then xmlLoanAmount = CType(loanAmountNode.InnerText, Decimal)
                    Dim dbLoanAmount As Decimal = 0
                    If ccFile.CCMaster.LOANAMOUNT.HasValue Then dbLoanAmount = ccFile.CCMaster.LOANAMOUNT.Value
                    If Not String.Equals(xmlLoanAmount.ToString("###,###,###.00"), dbLoanAmount.ToString("###,###,###.00"), StringComparison.CurrentCultureIgnoreCase) Then
                        oneDiff = New DataDifferences
                        oneDiff.Code = loanAmountNode.Name.ToUpper
                        oneDiff.Name = loanAmountNode.Name.ToUpper
                        oneDiff.NewValue = xmlLoanAmount.ToString("###,###,###.00")
                        oneDiff.CurrentValue = dbLoanAmount.ToString("###,###,###.00")
                        oneDiff.Description = "Loan Amount"
                        differences.Add(oneDiff)
                    End If
                End If

                Dim buyersNode As Xml.XmlNode = tsXML.DocumentElement.SelectSingleNode("Buyers")
                If Not buyersNode Is Nothing Then
                    ' Each child of Buyers becomes one BSINFO flagged "B". The first pass looks
                    ' only for BUSINESSNAME, so the type is known before the name fields are read.
                    ' A non-empty business name sets type "C" and stops FULLNAME from overwriting
                    ' BSNAME.
                    For Each oneNode As Xml.XmlNode In buyersNode.ChildNodes
                        'buyer can be 1-2
                        Dim aBuyer As New ccLink.BSINFO
                        aBuyer.BSFLAG = "B"
                        For Each buyerNode As Xml.XmlNode In oneNode.ChildNodes
                            Select Case buyerNode.Name.ToUpper
                                Case "BUSINESSNAME"
                                    If Not String.IsNullOrEmpty(buyerNode.InnerText) Then
                                        aBuyer.BSTYPE = "C"
                                        aBuyer.BSNAME = buyerNode.InnerText
                                    End If
                            End Select
                        Next

                        For Each buyerNode As Xml.XmlNode In oneNode.ChildNodes
                            Select Case buyerNode.Name.ToUpper
                                Case "NAME1"
                                    For Each n As Xml.XmlNode In buyerNode.ChildNodes
                                        Select Case n.Name.ToUpper
                                            Case "FIRST"
                                                aBuyer.BSFIRST = n.InnerText
                                            Case "MI"
                                                aBuyer.BSMIDDLE = n.InnerText
                                            Case "LAST"
                                                aBuyer.BSLASTNAME = n.InnerText
                                            Case "EMAIL"
                                                aBuyer.BSEMAIL1 = n.InnerText
                                            Case "FULLNAME"
                                                If Not aBuyer.BSTYPE = "C" Then
                                                    aBuyer.BSNAME = n.InnerText
                                                End If
                                        End Select
                                    Next
                                    ' The buyer is added once for each NAME1 child. An entry
                                    ' without NAME1 is never added, and the entries after it move
                                    ' down one index.
                                    buyers.Add(aBuyer)
                            End Select
                        Next

                    Next
                End If

                ' Sellers are parsed exactly like buyers, but flagged "S".
                Dim sellersNode As Xml.XmlNode = tsXML.DocumentElement.SelectSingleNode("Sellers")
                If Not sellersNode Is Nothing Then
                    For Each oneNode As Xml.XmlNode In sellersNode.ChildNodes
                        Dim aSeller As New ccLink.BSINFO
                        aSeller.BSFLAG = "S"
                        For Each sellerNode As Xml.XmlNode In oneNode.ChildNodes
                            Select Case sellerNode.Name.ToUpper
                                Case "BUSINESSNAME"
                                    If Not String.IsNullOrEmpty(sellerNode.InnerText) Then
                                        aSeller.BSTYPE = "C"
                                        aSeller.BSNAME = sellerNode.InnerText
                                    End If
                            End Select
                        Next

                        For Each sellerNode As Xml.XmlNode In oneNode.ChildNodes
                            Select Case sellerNode.Name.ToUpper
                                Case "NAME1"
                                    For Each n As Xml.XmlNode In sellerNode.ChildNodes
                                        Select Case n.Name.ToUpper
                                            Case "FIRST"
                                                aSeller.BSFIRST = n.InnerText
                                            Case "MI"
                                                aSeller.BSMIDDLE = n.InnerText
                                            Case "LAST"
                                                aSeller.BSLASTNAME = n.InnerText
                                            Case "EMAIL"
                                                aSeller.BSEMAIL1 = n.InnerText
                                            Case "FULLNAME"
                                                If Not aSeller.BSTYPE = "C" Then
                                                    aSeller.BSNAME = n.InnerText
                                                End If
                                        End Select
                                    Next
                                    sellers.Add(aSeller)
                            End Select
                        Next
                    Next
                End If

                Dim propertiesNode As Xml.XmlNode = tsXML.DocumentElement.SelectSingleNode("Properties")
                If Not propertiesNode Is Nothing Then
                    ' Each Properties child becomes one PROPERTY. Unknown element names are
                    ' skipped, and fields with no element keep the value of a new PROPERTY.
                    For Each oneNode As Xml.XmlNode In propertiesNode.ChildNodes
                        Dim aProp As New ccLink.PROPERTY
                        For Each propNode As Xml.XmlNode In oneNode.ChildNodes
                            Select Case propNode.Name.ToUpper
                                Case "ADDRESS"
                                    aProp.PROPSTREET = propNode.InnerText
                                Case "CITY"
                                    aProp.PROPCITY = propNode.InnerText
                                Case "STATE"
                                    aProp.PROPSTATE = propNode.InnerText
                                    ' A two-character state is replaced by whatever
                                    ' HelperFunctions.StateInitialsToName returns; longer values
                                    ' are kept as sent, and that is the value compared and
                                    ' written.
                                    If aProp.PROPSTATE.Length = 2 Then
                                        aProp.PROPSTATE = HelperFunctions.StateInitialsToName(aProp.PROPSTATE)
                                    End If
                                Case "ZIP"
                                    aProp.PROPZIP = propNode.InnerText
                                Case "COUNTYNAME"
                                    aProp.PROPCOUNTY = propNode.InnerText
                                Case "SUBDIVNAME"
                                    aProp.SUBDCONDO = propNode.InnerText
                                Case "TAXID"
                                    aProp.PARCELID = propNode.InnerText
                                Case "LEGALDESCRIPTION"
                                    aProp.SHORTLEGAL = propNode.InnerText
                                Case "BLOCK"
                                    aProp.BLOCKNO = propNode.InnerText
                                Case "LOT"
                                    aProp.LOTNO = propNode.InnerText
                                ' RANGE fills LANDLOT. The comparison and the accept handler use
                                ' the same pairing under the code "RANGE".
                                Case "RANGE"
                                    aProp.LANDLOT = propNode.InnerText
                                Case "TOWNSHIP"
                                    aProp.PROPTWNSHP = propNode.InnerText
                                Case "UNIT"
                                    aProp.UNITNO = propNode.InnerText
                                ' BOOK and INSTRNUM both land in BOOKNO, so when both appear the
                                ' later element wins.
                                Case "BOOK", "INSTRNUM"
                                    aProp.BOOKNO = propNode.InnerText
                                Case "PAGE"
                                    aProp.PAGENO = propNode.InnerText
                                Case "DISTRICT"
                                    aProp.DISTRICT = propNode.InnerText
                                Case "SECTION"
                                    aProp.SECTION = propNode.InnerText
                            End Select
                        Next
                        props.Add(aProp)
                    Next
                End If

                Dim commitmentNode As Xml.XmlNode = tsXML.DocumentElement.SelectSingleNode("Commitment")
                If Not commitmentNode Is Nothing Then
                    For Each newNode As Xml.XmlNode In commitmentNode.ChildNodes
                        Select Case newNode.Name.ToUpper
                            Case "CURRENTHOLDERSRTF"
                                ' The holders RTF is loaded into the form's text control only to
                                ' get its plain text. The trimmed text is compared with TITLEVEST
                                ' ignoring case, and the untrimmed text becomes the new value the
                                ' accept handler writes.
                                If Not newNode.InnerText.Trim = String.Empty Then
                                    _textControl.Text = String.Empty
                                    _textControl.Clear()
                                    _textControl.Load(newNode.InnerText, StringStreamType.RichTextFormat)
                                    If Not String.Equals(_textControl.Text.Trim, ccFile.CCMaster.TITLEVEST, StringComparison.CurrentCultureIgnoreCase) Then
                                        oneDiff = New DataDifferences
                                        oneDiff.Code = "CURRENTHOLDERSRTF"
                                        oneDiff.NewValue = _textControl.Text
                                        oneDiff.CurrentValue = ccFile.CCMaster.TITLEVEST
                                        oneDiff.Description = "Title Vested"
                                        differences.Add(oneDiff)
                                    End If
                                End If
                            Case "LEGALDESCRIPTIONRTF"
                                legal = newNode.InnerText
                                ' "\deleted0" is removed first; removing "\deleted" first would
                                ' turn each "\deleted0" into a stray "0" in the text.
                                legal = legal.Replace("\deleted0", String.Empty)
                                legal = legal.Replace("\deleted", String.Empty)
                            ' Both spellings of the element name are accepted and handled the same
                            ' way.
                            Case "SCHEDULEBREQUIREMENTSRTF", "SHEDULEBREQUIREMENTSRTF"
                                'SHEDULEBREQUIREMENTSRTF
                                requirements = newNode.InnerText
                                ' For each font number from 0 to 100, bullet paragraph-number
                                ' markup is replaced with the "[#]{\tab}" marker. The longer
                                ' patterns, which include the \pn group, run before the short
                                ' \pntext-only ones, so a whole group is replaced at once instead
                                ' of leaving its \pn part behind. With font 3,
                                ' "{\pntext\f3\'B7\tab}" becomes "[#]{\tab}".
                                Dim fcounter As Integer = 0
                                For fcounter = 0 To 100
                                    requirements = requirements.Replace("{\pntext\f" & fcounter.ToString & "\'B7\tab}{\*\pn\pnlvlblt\pnf" & fcounter.ToString & "\pnindent0{\pntxtb\'B7}}", "[#]{\tab}")
                                    requirements = requirements.Replace("{\pntext\f" & fcounter.ToString & "\'B7\tab}{\*\pn\pnlvlblt\pnf" & fcounter.ToString & "\pnindent0{\pntxtb\'B8}}", "[#]{\tab}")
                                    requirements = requirements.Replace("{\pntext\f" & fcounter.ToString & "\'B8\tab}{\*\pn\pnlvlblt\pnf" & fcounter.ToString & "\pnindent0{\pntxtb\'B7}}", "[#]{\tab}")
                                    requirements = requirements.Replace("{\pntext\f" & fcounter.ToString & "\'B8\tab}{\*\pn\pnlvlblt\pnf" & fcounter.ToString & "\pnindent0{\pntxtb\'B8}}", "[#]{\tab}")
                                    requirements = requirements.Replace("{\pntext\f" & fcounter.ToString & "\'B7\tab}", "[#]{\tab}")
                                    requirements = requirements.Replace("{\pntext\f" & fcounter.ToString & "\'B7\tab}", "[#]{\tab}")
                                    requirements = requirements.Replace("{\pntext\f" & fcounter.ToString & "\'B8\tab}", "[#]{\tab}")
                                    requirements = requirements.Replace("{\pntext\f" & fcounter.ToString & "\'B8\tab}", "[#]{\tab}")
                                Next
                                requirements = requirements.Replace("\deleted0", String.Empty)
                                requirements = requirements.Replace("\deleted", String.Empty)
                                ' Indents move in by steps: 720 and 719 become 360, 1080 becomes
                                ' 720, 1440 becomes 1080, 810 becomes 450 and 828 becomes 720.
                                ' Because 720 is handled before 1080, a value reduced from 1080 is
                                ' not reduced again. 1440 turns into 1080 only after the 1080 step
                                ' has run, so it stays at 1080.
                                requirements = requirements.Replace("fi-720", "fi-360")
                                requirements = requirements.Replace("li720", "li360")
                                requirements = requirements.Replace("fi-719", "fi-360")
                                requirements = requirements.Replace("li719", "li360")
                                requirements = requirements.Replace("fi-1080", "fi-720")
                                requirements = requirements.Replace("li1080", "li720")
                                requirements = requirements.Replace("fi-1440", "fi-1080")
                                requirements = requirements.Replace("li1440", "li1080")
                                requirements = requirements.Replace("fi-810", "fi-450")
                                requirements = requirements.Replace("li810", "li450")
                                requirements = requirements.Replace("fi-828", "fi-720")
                                requirements = requirements.Replace("li828", "li720")
                            ' Exceptions get exactly the same bullet and indent cleanup as
                            ' requirements.
                            Case "EXCEPTIONSRTF"
                                exceptions = newNode.InnerText
                                Dim fcounter As Integer = 0
                                For fcounter = 0 To 100
                                    exceptions = exceptions.Replace("{\pntext\f" & fcounter.ToString & "\'B7\tab}{\*\pn\pnlvlblt\pnf" & fcounter.ToString & "\pnindent0{\pntxtb\'B7}}", "[#]{\tab}")
                                    exceptions = exceptions.Replace("{\pntext\f" & fcounter.ToString & "\'B7\tab}{\*\pn\pnlvlblt\pnf" & fcounter.ToString & "\pnindent0{\pntxtb\'B8}}", "[#]{\tab}")
                                    exceptions = exceptions.Replace("{\pntext\f" & fcounter.ToString & "\'B8\tab}{\*\pn\pnlvlblt\pnf" & fcounter.ToString & "\pnindent0{\pntxtb\'B7}}", "[#]{\tab}")
                                    exceptions = exceptions.Replace("{\pntext\f" & fcounter.ToString & "\'B8\tab}{\*\pn\pnlvlblt\pnf" & fcounter.ToString & "\pnindent0{\pntxtb\'B8}}", "[#]{\tab}")
                                    exceptions = exceptions.Replace("{\pntext\f" & fcounter.ToString & "\'B7\tab}", "[#]{\tab}")
                                    exceptions = exceptions.Replace("{\pntext\f" & fcounter.ToString & "\'B7\tab}", "[#]{\tab}")
                                    exceptions = exceptions.Replace("{\pntext\f" & fcounter.ToString & "\'B8\tab}", "[#]{\tab}")
                                    exceptions = exceptions.Replace("{\pntext\f" & fcounter.ToString & "\'B8\tab}", "[#]{\tab}")
                                Next
                                exceptions = exceptions.Replace("\deleted0", String.Empty)
                                exceptions = exceptions.Replace("\deleted", String.Empty)
                                exceptions = exceptions.Replace("fi-720", "fi-360")
                                exceptions = exceptions.Replace("li720", "li360")
                                exceptions = exceptions.Replace("fi-719", "fi-360")
                                exceptions = exceptions.Replace("li719", "li360")
                                exceptions = exceptions.Replace("fi-1080", "fi-720")
                                exceptions = exceptions.Replace("li1080", "li720")
                                exceptions = exceptions.Replace("fi-1440", "fi-1080")
                                exceptions = exceptions.Replace("li1440", "li1080")
                                exceptions = exceptions.Replace("fi-810", "fi-450")
                                exceptions = exceptions.Replace("li810", "li450")
                                exceptions = exceptions.Replace("fi-828", "fi-720")
                                exceptions = exceptions.Replace("li828", "li720")
                            Case "EFFECTIVEDATE"
                                ' When a date is stored, the stored date and time are rebuilt into
                                ' one value. It is compared with the XML text after periods are
                                ' removed and the text is upper-cased, so "A.M." matches "AM".
                                If ccFile.TiCommit.EFFDATE.HasValue Then
                                    'build effective date
                                    Dim effDate As String = ccFile.TiCommit.EFFDATE.Value.ToString("MM/dd/yyyy")
                                    Dim effTime As String = String.Empty
                                    If ccFile.TiCommit.EFFTIME.HasValue Then effTime = ccFile.TiCommit.EFFTIME.ToString
                                    Dim effDateTime As Date = Date.MinValue
                                    ' An EFFTIME of -1 or 0 means date only; it parses to midnight
                                    ' and formats as "12:00:00 AM".
                                    If effTime = "-1" OrElse effTime = "0" Then
                                        effDateTime = Date.Parse(effDate, Globalization.CultureInfo.InvariantCulture)
                                    Else
                                        ' Shorter times are padded to six digits and split as
                                        ' hh:mm:ss. So 93000 becomes "093000" and then "09:30:00",
                                        ' while 143000 becomes "14:30:00" and prints as "02:30:00
                                        ' PM".
                                        If effTime.Length < 6 Then
                                            effTime = effTime.PadLeft(6, "0"c)
                                        End If
                                        effTime = Mid(effTime, 1, 2) + ":" + Mid(effTime, 3, 2) + ":" + Mid(effTime, 5)
                                        effDateTime = Date.Parse(effDate & " " & effTime, Globalization.CultureInfo.InvariantCulture)
                                    End If
                                    ' The comparison uses a format with seconds, but the current
                                    ' value shown in the grid uses "hh:mm tt", without seconds.
                                    If Not String.Equals(newNode.InnerText.Replace(".", String.Empty).ToUpper, effDateTime.ToString("MM/dd/yyyy hh:mm:ss tt"), StringComparison.CurrentCultureIgnoreCase) Then
                                        oneDiff = New DataDifferences
                                        oneDiff.Code = "EFFECTIVEDATE"
                                        ' The new value is the same normalised XML text, and the
                                        ' accept handler parses it back into a date.
                                        oneDiff.NewValue = newNode.InnerText.Replace(".", String.Empty).ToUpper
                                        oneDiff.CurrentValue = effDateTime.ToString("MM/dd/yyyy hh:mm tt")
                                        oneDiff.Description = "Commitment Effective Date"
                                        differences.Add(oneDiff)
                                    End If
                                Else
                                    ' With no stored date, any non-empty XML date becomes a row
                                    ' with an empty current value.
                                    If Not String.Equals(newNode.InnerText, String.Empty, StringComparison.CurrentCultureIgnoreCase) Then
                                        oneDiff = New DataDifferences
                                        oneDiff.Code = "EFFECTIVEDATE"
                                        oneDiff.NewValue = newNode.InnerText
                                        oneDiff.CurrentValue = String.Empty
                                        oneDiff.Description = "Commitment Effective Date"
                                        differences.Add(oneDiff)
                                    End If
                                End If
                            Case "INTERESTINLAND"
                                ' The estate type is checked against the owner record only when
                                ' the sales price is above zero, and against the lender record
                                ' only when the loan amount is above zero. One element can
                                ' therefore produce two rows that share the code "INTERESTINLAND".
                                If ccFile.CCMaster.SALESPRICE.HasValue Then
                                    If ccFile.CCMaster.SALESPRICE > 0 Then
                                        If Not String.Equals(newNode.InnerText, ccFile.TiOwner.ESTATETYP, StringComparison.CurrentCultureIgnoreCase) Then
                                            oneDiff = New DataDifferences
                                            oneDiff.Code = "INTERESTINLAND"
                                            oneDiff.NewValue = newNode.InnerText
                                            oneDiff.CurrentValue = ccFile.TiOwner.ESTATETYP
                                            oneDiff.Description = "Owner Estate Type"
                                            differences.Add(oneDiff)
                                        End If
                                    End If
                                End If
                                If ccFile.CCMaster.LOANAMOUNT.HasValue Then
                                    If ccFile.CCMaster.LOANAMOUNT > 0 Then
                                        If Not String.Equals(newNode.InnerText, ccFile.TiLender.ESTATETYP, StringComparison.CurrentCultureIgnoreCase) Then
                                            oneDiff = New DataDifferences
                                            oneDiff.Code = "INTERESTINLAND"
                                            oneDiff.NewValue = newNode.InnerText
                                            oneDiff.CurrentValue = ccFile.TiLender.ESTATETYP
                                            oneDiff.Description = "Lender Estate Type"
                                            differences.Add(oneDiff)
                                        End If
                                    End If
                                End If

                        End Select
                    Next
                End If

                ' The commitment number reuses salesPriceNode; its code "COMMITNO" is not the
                ' element name.
                salesPriceNode = Nothing
                salesPriceNode = tsXML.DocumentElement.SelectSingleNode("TitlePolicy/ScheduleA/CommitmentNumber")
                If Not salesPriceNode Is Nothing Then
                    If Not String.Equals(salesPriceNode.InnerText, ccFile.TiCommit.COMMITNO, StringComparison.CurrentCultureIgnoreCase) Then
                        oneDiff = New DataDifferences
                        oneDiff.Code = "COMMITNO"
                        oneDiff.NewValue = salesPriceNode.InnerText
                        oneDiff.CurrentValue = ccFile.TiCommit.COMMITNO
                        oneDiff.Description = "Commitment Number"
                        differences.Add(oneDiff)
                    End If
                End If

                ' Properties are paired by position, XML property i against stored property i. An
                ' XML property with no stored counterpart is compared with empty strings, so each
                ' of its non-empty fields becomes a row. Stored properties beyond the XML count
                ' are never compared. Codes carry i + 1, so "CITY2" is the second property's city.
                Dim dbProperties As List(Of ccLink.PROPERTY) = ccFile.Property.ToList
                For i As Integer = 0 To props.Count - 1
                    Dim dbProp As String = String.Empty
                    If i <= dbProperties.Count - 1 Then
                        dbProp = dbProperties(i).PROPSTREET
                    End If
                    Dim xmlProp As String = props(i).PROPSTREET
                    If Not String.Equals(dbProp, xmlProp, StringComparison.CurrentCultureIgnoreCase) Then
                        oneDiff = New DataDifferences
                        oneDiff.Code = "ADDRESS" & (i + 1).ToString
                        oneDiff.Name = "ADDRESS" & (i + 1).ToString
                        oneDiff.NewValue = xmlProp
                        oneDiff.CurrentValue = dbProp
                        oneDiff.Description = "Property " & (i + 1).ToString & " Street"
                        differences.Add(oneDiff)
                    End If

                    dbProp = String.Empty
                    If i <= dbProperties.Count - 1 Then
                        dbProp = dbProperties(i).PROPCITY
                    End If
                    xmlProp = props(i).PROPCITY
                    If Not String.Equals(dbProp, xmlProp, StringComparison.CurrentCultureIgnoreCase) Then
                        oneDiff = New DataDifferences
                        oneDiff.Code = "CITY" & (i + 1).ToString
                        oneDiff.Name = "CITY" & (i + 1).ToString
                        oneDiff.NewValue = xmlProp
                        oneDiff.CurrentValue = dbProp
                        oneDiff.Description = "Property " & (i + 1).ToString & " City"
                        differences.Add(oneDiff)
                    End If

                    dbProp = String.Empty
                    If i <= dbProperties.Count - 1 Then
                        dbProp = dbProperties(i).PROPSTATE
                    End If
                    xmlProp = props(i).PROPSTATE
                    If Not String.Equals(dbProp, xmlProp, StringComparison.CurrentCultureIgnoreCase) Then
                        oneDiff = New DataDifferences
                        oneDiff.Code = "STATE" & (i + 1).ToString
                        oneDiff.Name = "STATE" & (i + 1).ToString
                        oneDiff.NewValue = xmlProp
                        oneDiff.CurrentValue = dbProp
                        oneDiff.Description = "Property " & (i + 1).ToString & " State"
                        differences.Add(oneDiff)
                    End If

                    dbProp = String.Empty
                    If i <= dbProperties.Count - 1 Then
                        dbProp = dbProperties(i).PROPZIP
                    End If
                    xmlProp = props(i).PROPZIP
                    If Not String.Equals(dbProp, xmlProp, StringComparison.CurrentCultureIgnoreCase) Then
                        oneDiff = New DataDifferences
                        oneDiff.Code = "ZIP" & (i + 1).ToString
                        oneDiff.Name = "ZIP" & (i + 1).ToString
                        oneDiff.NewValue = xmlProp
                        oneDiff.CurrentValue = dbProp
                        oneDiff.Description = "Property " & (i + 1).ToString & " Zip"
                        differences.Add(oneDiff)
                    End If

                    dbProp = String.Empty
                    If i <= dbProperties.Count - 1 Then
                        dbProp = dbProperties(i).PROPCOUNTY
                    End If
                    xmlProp = props(i).PROPCOUNTY
                    If Not String.Equals(dbProp, xmlProp, StringComparison.CurrentCultureIgnoreCase) Then
                        oneDiff = New DataDifferences
                        oneDiff.Code = "COUNTY" & (i + 1).ToString
                        oneDiff.Name = "COUNTY" & (i + 1).ToString
                        oneDiff.NewValue = xmlProp
                        oneDiff.CurrentValue = dbProp
                        oneDiff.Description = "Property " & (i + 1).ToString & " County"
                        differences.Add(oneDiff)
                    End If

                    dbProp = String.Empty
                    If i <= dbProperties.Count - 1 Then
                        dbProp = dbProperties(i).SUBDCONDO
                    End If
                    xmlProp = props(i).SUBDCONDO
                    If Not String.Equals(dbProp, xmlProp, StringComparison.CurrentCultureIgnoreCase) Then
                        oneDiff = New DataDifferences
                        oneDiff.Code = "SUBDIVNAME" & (i + 1).ToString
                        oneDiff.Name = "SUBDIVNAME" & (i + 1).ToString
                        oneDiff.NewValue = xmlProp
                        oneDiff.CurrentValue = dbProp
                        oneDiff.Description = "Property " & (i + 1).ToString & " Sub/Condo Name"
                        differences.Add(oneDiff)
                    End If

                    dbProp = String.Empty
                    If i <= dbProperties.Count - 1 Then
                        dbProp = dbProperties(i).PARCELID
                    End If
                    xmlProp = props(i).PARCELID
                    If Not String.Equals(dbProp, xmlProp, StringComparison.CurrentCultureIgnoreCase) Then
                        oneDiff = New DataDifferences
                        oneDiff.Code = "TAXID" & (i + 1).ToString
                        oneDiff.Name = "TAXID" & (i + 1).ToString
                        oneDiff.NewValue = xmlProp
                        oneDiff.CurrentValue = dbProp
                        oneDiff.Description = "Property " & (i + 1).ToString & " Parcel Id"
                        differences.Add(oneDiff)
                    End If

                    dbProp = String.Empty
                    If i <= dbProperties.Count - 1 Then
                        dbProp = dbProperties(i).SHORTLEGAL
                    End If
                    xmlProp = props(i).SHORTLEGAL
                    If Not String.Equals(dbProp, xmlProp, StringComparison.CurrentCultureIgnoreCase) Then
                        oneDiff = New DataDifferences
                        oneDiff.Code = "LEGALDESCRIPTION" & (i + 1).ToString
                        oneDiff.Name = "LEGALDESCRIPTION" & (i + 1).ToString
                        oneDiff.NewValue = xmlProp
                        oneDiff.CurrentValue = dbProp
                        oneDiff.Description = "Property " & (i + 1).ToString & " Short Legal"
                        differences.Add(oneDiff)
                    End If

                    dbProp = String.Empty
                    If i <= dbProperties.Count - 1 Then
                        dbProp = dbProperties(i).BLOCKNO
                    End If
                    xmlProp = props(i).BLOCKNO
                    If Not String.Equals(dbProp, xmlProp, StringComparison.CurrentCultureIgnoreCase) Then
                        oneDiff = New DataDifferences
                        oneDiff.Code = "BLOCK" & (i + 1).ToString
                        oneDiff.Name = "BLOCK" & (i + 1).ToString
                        oneDiff.NewValue = xmlProp
                        oneDiff.CurrentValue = dbProp
                        oneDiff.Description = "Property " & (i + 1).ToString & " Block"
                        differences.Add(oneDiff)
                    End If

                    dbProp = String.Empty
                    If i <= dbProperties.Count - 1 Then
                        dbProp = dbProperties(i).LOTNO
                    End If
                    xmlProp = props(i).LOTNO
                    If Not String.Equals(dbProp, xmlProp, StringComparison.CurrentCultureIgnoreCase) Then
                        oneDiff = New DataDifferences
                        oneDiff.Code = "LOT" & (i + 1).ToString
                        oneDiff.Name = "LOT" & (i + 1).ToString
                        oneDiff.NewValue = xmlProp
                        oneDiff.CurrentValue = dbProp
                        oneDiff.Description = "Property " & (i + 1).ToString & " Lot"
                        differences.Add(oneDiff)
                    End If

                    dbProp = String.Empty
                    If i <= dbProperties.Count - 1 Then
                        dbProp = dbProperties(i).LANDLOT
                    End If
                    xmlProp = props(i).LANDLOT
                    If Not String.Equals(dbProp, xmlProp, StringComparison.CurrentCultureIgnoreCase) Then
                        oneDiff = New DataDifferences
                        oneDiff.Code = "RANGE" & (i + 1).ToString
                        oneDiff.Name = "RANGE" & (i + 1).ToString
                        oneDiff.NewValue = xmlProp
                        oneDiff.CurrentValue = dbProp
                        oneDiff.Description = "Property " & (i + 1).ToString & " Range"
                        differences.Add(oneDiff)
                    End If

                    dbProp = String.Empty
                    If i <= dbProperties.Count - 1 Then
                        dbProp = dbProperties(i).PROPTWNSHP
                    End If
                    xmlProp = props(i).PROPTWNSHP
                    If Not String.Equals(dbProp, xmlProp, StringComparison.CurrentCultureIgnoreCase) Then
                        oneDiff = New DataDifferences
                        oneDiff.Code = "TOWNSHIP" & (i + 1).ToString
                        oneDiff.Name = "TOWNSHIP" & (i + 1).ToString
                        oneDiff.NewValue = xmlProp
                        oneDiff.CurrentValue = dbProp
                        oneDiff.Description = "Property " & (i + 1).ToString & " Township"
                        differences.Add(oneDiff)
                    End If

                    dbProp = String.Empty
                    If i <= dbProperties.Count - 1 Then
                        dbProp = dbProperties(i).UNITNO
                    End If
                    xmlProp = props(i).UNITNO
                    If Not String.Equals(dbProp, xmlProp, StringComparison.CurrentCultureIgnoreCase) Then
                        oneDiff = New DataDifferences
                        oneDiff.Code = "UNIT" & (i + 1).ToString
                        oneDiff.Name = "UNIT" & (i + 1).ToString
                        oneDiff.NewValue = xmlProp
                        oneDiff.CurrentValue = dbProp
                        oneDiff.Description = "Property " & (i + 1).ToString & " Unit"
                        differences.Add(oneDiff)
                    End If

                    dbProp = String.Empty
                    If i <= dbProperties.Count - 1 Then
                        dbProp = dbProperties(i).BOOKNO
                    End If
                    xmlProp = props(i).BOOKNO
                    If Not String.Equals(dbProp, xmlProp, StringComparison.CurrentCultureIgnoreCase) Then
                        oneDiff = New DataDifferences
                        oneDiff.Code = "BOOK" & (i + 1).ToString
                        oneDiff.Name = "BOOK" & (i + 1).ToString
                        oneDiff.NewValue = xmlProp
                        oneDiff.CurrentValue = dbProp
                        oneDiff.Description = "Property " & (i + 1).ToString & " Book/Instrument"
                        differences.Add(oneDiff)
                    End If

                    dbProp = String.Empty
                    If i <= dbProperties.Count - 1 Then
                        dbProp = dbProperties(i).PAGENO
                    End If
                    xmlProp = props(i).PAGENO
                    If Not String.Equals(dbProp, xmlProp, StringComparison.CurrentCultureIgnoreCase) Then
                        oneDiff = New DataDifferences
                        oneDiff.Code = "PAGE" & (i + 1).ToString
                        oneDiff.Name = "PAGE" & (i + 1).ToString
                        oneDiff.NewValue = xmlProp
                        oneDiff.CurrentValue = dbProp
                        oneDiff.Description = "Property " & (i + 1).ToString & " Page"
                        differences.Add(oneDiff)
                    End If

                    dbProp = String.Empty
                    If i <= dbProperties.Count - 1 Then
                        dbProp = dbProperties(i).DISTRICT
                    End If
                    xmlProp = props(i).DISTRICT
                    If Not String.Equals(dbProp, xmlProp, StringComparison.CurrentCultureIgnoreCase) Then
                        oneDiff = New DataDifferences
                        oneDiff.Code = "DISTRICT" & (i + 1).ToString
                        oneDiff.Name = "DISTRICT" & (i + 1).ToString
                        oneDiff.NewValue = xmlProp
                        oneDiff.CurrentValue = dbProp
                        oneDiff.Description = "Property " & (i + 1).ToString & " District"
                        differences.Add(oneDiff)
                    End If

                    dbProp = String.Empty
                    If i <= dbProperties.Count - 1 Then
                        dbProp = dbProperties(i).SECTION
                    End If
                    xmlProp = props(i).SECTION
                    If Not String.Equals(dbProp, xmlProp, StringComparison.CurrentCultureIgnoreCase) Then
                        oneDiff = New DataDifferences
                        oneDiff.Code = "SECTION" & (i + 1).ToString
                        oneDiff.Name = "SECTION" & (i + 1).ToString
                        oneDiff.NewValue = xmlProp
                        oneDiff.CurrentValue = dbProp
                        oneDiff.Description = "Property " & (i + 1).ToString & " Section"
                        differences.Add(oneDiff)
                    End If
                Next

                ' Stored buyers are sorted by BSORDER and paired by position with the parsed
                ' buyers. A stored "C" record uses its trimmed BSNAME; otherwise first, middle and
                ' last are joined with single spaces and trimmed, so "Ann", "" and "Lee" give "Ann
                ' Lee".
                Dim sortedBuyers As List(Of ccLink.BSINFO) = (From bs In ccFile.BSInfo Where bs.BSFLAG = "B" Order By bs.BSORDER Select bs).ToList
                For i As Integer = 0 To buyers.Count - 1
                    Dim dbBuyer As String = String.Empty
                    Dim dbBuyerEmail As String = String.Empty

                    If i <= sortedBuyers.Count - 1 Then
                        If sortedBuyers(i).BSTYPE = "C" Then
                            dbBuyer = sortedBuyers(i).BSNAME.Trim
                            dbBuyerEmail = sortedBuyers(i).BSEMAIL1
                        Else
                            dbBuyer = sortedBuyers(i).BSFIRST & " " & sortedBuyers(i).BSMIDDLE
                            dbBuyer = dbBuyer.Trim & " " & sortedBuyers(i).BSLASTNAME
                            dbBuyer = dbBuyer.Trim
                            dbBuyerEmail = sortedBuyers(i).BSEMAIL1
                        End If

                    End If

                    ' The XML name is built from its parts in the same way, and a business ("C")
                    ' buyer uses its trimmed BSNAME instead.
                    Dim xmlBuyer As String = buyers(i).BSFIRST & " " & buyers(i).BSMIDDLE
                    xmlBuyer = xmlBuyer.Trim
                    xmlBuyer = xmlBuyer & " " & buyers(i).BSLASTNAME
                    Dim xmlBuyerEmail As String = buyers(i).BSEMAIL1
                    If buyers(i).BSTYPE = "C" Then
                        xmlBuyer = buyers(i).BSNAME.Trim
                    End If

                    If Not String.Equals(dbBuyer, xmlBuyer, StringComparison.CurrentCultureIgnoreCase) Then
                        oneDiff = New DataDifferences
                        oneDiff.Code = "BUYER" & (i + 1).ToString
                        oneDiff.Name = "BUYER" & (i + 1).ToString
                        oneDiff.NewValue = xmlBuyer
                        oneDiff.CurrentValue = dbBuyer
                        oneDiff.Description = "Buyer " & (i + 1).ToString
                        differences.Add(oneDiff)
                    End If
                    ' Emails get their own row with the code "BUYER" plus the number plus "EMAIL",
                    ' so a changed email can be accepted without the name.
                    If Not String.Equals(xmlBuyerEmail, dbBuyerEmail, StringComparison.CurrentCultureIgnoreCase) Then
                        oneDiff = New DataDifferences
                        oneDiff.Code = "BUYER" & (i + 1).ToString & "EMAIL"
                        oneDiff.Name = "BUYER" & (i + 1).ToString & "Email"
                        oneDiff.NewValue = xmlBuyerEmail
                        oneDiff.CurrentValue = dbBuyerEmail
                        oneDiff.Description = "Buyer " & (i + 1).ToString & " Email"
                        differences.Add(oneDiff)
                    End If
                Next

                ' Sellers follow the buyer rules, using "S" records and SELLER codes.
                Dim sortedSellers As List(Of ccLink.BSINFO) = (From bs In ccFile.BSInfo Where bs.BSFLAG = "S" Order By bs.BSORDER Select bs).ToList
                For i As Integer = 0 To sellers.Count - 1
                    Dim dbSeller As String = String.Empty
                    Dim dbSellerEmail As String = String.Empty

                    If i <= sortedSellers.Count - 1 Then
                        If sortedSellers(i).BSTYPE = "C" Then
                            dbSeller = sortedSellers(i).BSNAME.Trim
                        Else
                            dbSeller = sortedSellers(i).BSFIRST & " " & sortedSellers(i).BSMIDDLE
                            dbSeller = dbSeller.Trim & " " & sortedSellers(i).BSLASTNAME
                            dbSeller = dbSeller.Trim
                        End If
                        dbSellerEmail = sortedSellers(i).BSEMAIL1
                    End If

                    ' Here the whole seller name is trimmed after the last name is added.
                    Dim xmlSeller As String = (sellers(i).BSFIRST & " " & sellers(i).BSMIDDLE).Trim
                    Dim xmlSellerEmail As String = sellers(i).BSEMAIL1
                    xmlSeller = xmlSeller & " " & sellers(i).BSLASTNAME
                    xmlSeller = xmlSeller.Trim
                    If sellers(i).BSTYPE = "C" Then
                        xmlSeller = sellers(i).BSNAME.Trim
                    End If

                    If Not String.Equals(dbSeller, xmlSeller, StringComparison.CurrentCultureIgnoreCase) Then
                        oneDiff = New DataDifferences
                        oneDiff.Code = "SELLER" & (i + 1).ToString
                        oneDiff.Name = "SELLER" & (i + 1).ToString
                        oneDiff.NewValue = xmlSeller
                        oneDiff.CurrentValue = dbSeller
                        oneDiff.Description = "Seller " & (i + 1).ToString
                        differences.Add(oneDiff)
                    End If

                    If Not String.Equals(xmlSellerEmail, dbSellerEmail, StringComparison.CurrentCultureIgnoreCase) Then
                        oneDiff = New DataDifferences
                        oneDiff.Code = "SELLER" & (i + 1).ToString & "EMAIL"
                        oneDiff.Name = "SELLER" & (i + 1).ToString & "Email"
                        oneDiff.NewValue = xmlSellerEmail
                        oneDiff.CurrentValue = dbSellerEmail
                        oneDiff.Description = "Seller " & (i + 1).ToString & " Email"
                        differences.Add(oneDiff)
                    End If
                Next
                ' The accept, select-all and unselect-all handlers all treat cell 0 of each bound
                ' row as its selection flag.
                uxLienSearchDocumentsGridView.DataSource = differences
                HelperFunctions.ResizeGridColumns(uxLienSearchDocumentsGridView)

                ' A section's checkbox is switched off and disabled when the response has no text
                ' for it. Otherwise it starts on only when the first stored property has no parcel
                ' text of that type yet (LGL legal, CAR requirements, CE exceptions), so existing
                ' text is not replaced by default. SingleOrDefault throws if two parcels of the
                ' same type exist.
                If legal.Trim.Length = 0 Then
                    uxLegalCheckBox.ToggleState = Enumerations.ToggleState.Off
                    uxLegalCheckBox.Enabled = False
                Else
                    Dim currentParcelContent As ccLink.PARCEL = (From b In ccFile.Parcel Where b.PROPID = ccFile.Property(0).PROPIDENT AndAlso b.TYPECODE = "LGL" Select b).SingleOrDefault
                    If currentParcelContent Is Nothing Then
                        uxLegalCheckBox.ToggleState = Enumerations.ToggleState.On
                    Else
                        uxLegalCheckBox.ToggleState = Enumerations.ToggleState.Off
                    End If
                End If

                If requirements.Trim.Length = 0 Then
                    uxRequirementsCheckBox.ToggleState = Enumerations.ToggleState.Off
                    uxRequirementsCheckBox.Enabled = False
                Else
                    Dim currentParcelContent As ccLink.PARCEL = (From b In ccFile.Parcel Where b.PROPID = ccFile.Property(0).PROPIDENT AndAlso b.TYPECODE = "CAR" Select b).SingleOrDefault
                    If currentParcelContent Is Nothing Then
                        uxRequirementsCheckBox.ToggleState = Enumerations.ToggleState.On
                    Else
                        uxRequirementsCheckBox.ToggleState = Enumerations.ToggleState.Off
                    End If
                End If

                If exceptions.Trim.Length = 0 Then
                    uxExceptionsCheckBox.ToggleState = Enumerations.ToggleState.Off
                    uxExceptionsCheckBox.Enabled = False
                Else
                    Dim currentParcelContent As ccLink.PARCEL = (From b In ccFile.Parcel Where b.PROPID = ccFile.Property(0).PROPIDENT AndAlso b.TYPECODE = "CE" Select b).SingleOrDefault
                    If currentParcelContent Is Nothing Then
                        uxExceptionsCheckBox.ToggleState = Enumerations.ToggleState.On
                    Else
                        uxExceptionsCheckBox.ToggleState = Enumerations.ToggleState.Off
                    End If
                End If

                ' Notes start checked whenever present, because they are saved as a new note
                ' record rather than replacing stored text.
                If notes.Trim.Length = 0 Then
                    uxNotesCheckbox.ToggleState = Enumerations.ToggleState.Off
                    uxNotesCheckbox.Enabled = False
                Else
                    uxNotesCheckbox.ToggleState = Enumerations.ToggleState.On
                End If
            Catch ex As Exception
                ' This catch covers the whole load, so the message is the only sign that the grid
                ' may be incomplete.
                MessageBox.Show(ex.Message)
            End Try
        End Using
    End Sub
    ''' <summary>
    ''' Edits are collected while walking the rows: ccFile parts are changed in place, up to four
    ''' BSINFO objects are filled, and flags record which groups changed. All database writes happen
    ''' after the loop. Me.Close sits outside the Try, so the form closes even when a write throws,
    ''' and in that case the response status is left unchanged.
    ''' </summary>
    Private Sub uxAcceptChanges_Click(sender As Object, e As EventArgs) Handles uxAcceptChanges.Click
        Dim commitChanges As Boolean = False
        Dim propertiesToPost As Boolean = False
        Dim ownerEstateToPost As Boolean = False
        Dim lenderEstateToPost As Boolean = False
        Dim committoPost As Boolean = False
        Dim buyer1 As ccLink.BSINFO = Nothing, buyer2 As ccLink.BSINFO = Nothing, seller1 As ccLink.BSINFO = Nothing, seller2 As ccLink.BSINFO = Nothing
        Using awc As New WaitCursor
            Try
                For Each oneRow As GridViewRowInfo In uxLienSearchDocumentsGridView.Rows
                    ' Rows whose New cell is Nothing are skipped, but an empty string is still
                    ' applied.
                    If oneRow.Cells(0).Value = True Then
                        If Not oneRow.Cells("New").Value Is Nothing Then
                            Select Case oneRow.Cells("Code").Value
                                Case "CURRENTHOLDERSRTF"
                                    ccFile.CCMaster.TITLEVEST = oneRow.Cells("New").Value
                                    commitChanges = True
                                Case "SALESPRICE"
                                    ' An empty new amount stores zero; otherwise the formatted
                                    ' text from Load is converted to Decimal.
                                    If oneRow.Cells("New").Value = String.Empty Then
                                        ccFile.CCMaster.SALESPRICE = 0
                                    Else
                                        ccFile.CCMaster.SALESPRICE = CType(oneRow.Cells("New").Value, Decimal)
                                    End If
                                    commitChanges = True
                                Case "LOANAMOUNT"
                                    If oneRow.Cells("New").Value = String.Empty Then
                                        ccFile.CCMaster.LOANAMOUNT = 0
                                    Else
                                        ccFile.CCMaster.LOANAMOUNT = CType(oneRow.Cells("New").Value, Decimal)
                                    End If
                                    commitChanges = True
                                Case "EFFECTIVEDATE"
                                    If Not oneRow.Cells("New").Value = String.Empty Then
                                        ' Periods are removed before parsing, as in Load. EFFDATE
                                        ' gets "MM/dd/yyyy" and EFFTIME the 24-hour "HHmmss" text,
                                        ' so 2:30 PM becomes "143000", the six-digit shape that
                                        ' Load splits back into a time.
                                        Dim dt As DateTime = Convert.ToDateTime(oneRow.Cells("New").Value.ToString.Replace(".", String.Empty))
                                        ccFile.TiCommit.EFFDATE = dt.ToString("MM/dd/yyyy")
                                        ccFile.TiCommit.EFFTIME = dt.ToString("HHmmss")
                                        committoPost = True
                                    End If
                                Case "INTERESTINLAND"
                                    ' Either INTERESTINLAND row sets both the lender and the owner
                                    ' estate type and flags both records for update.
                                    ccFile.TiLender.ESTATETYP = oneRow.Cells("New").Value
                                    lenderEstateToPost = True
                                    ccFile.TiOwner.ESTATETYP = oneRow.Cells("New").Value
                                    ownerEstateToPost = True
                                Case "COMMITNO"
                                    ccFile.TiCommit.COMMITNO = oneRow.Cells("New").Value
                                    committoPost = True
                                Case "BUYER1"
                                    ' The record is looked up only once, by flag "B" and BSORDER
                                    ' 1, or created with those keys when none exists. The name and
                                    ' email rows then edit the same object, which is written once
                                    ' after the loop.
                                    If buyer1 Is Nothing Then
                                        buyer1 = (From bs In ccFile.BSInfo Where bs.BSFLAG = "B" AndAlso bs.BSORDER = 1 Select bs).SingleOrDefault
                                    End If
                                    If buyer1 Is Nothing Then
                                        buyer1 = New ccLink.BSINFO
                                        buyer1.BSFLAG = "B"
                                        buyer1.BSORDER = 1
                                    End If
                                    ' BUYER1 takes its values from buyers(0), the first parsed
                                    ' buyer. The name parts and BSNAME are copied, and the type is
                                    ' set to "C" only for a business.
                                    Dim b As ccLink.BSINFO = buyers(0)

                                    buyer1.BSFIRST = b.BSFIRST
                                    buyer1.BSMIDDLE = b.BSMIDDLE
                                    buyer1.BSLASTNAME = b.BSLASTNAME
                                    buyer1.BSNAME = b.BSNAME
                                    If buyers(0).BSTYPE = "C" Then
                                        buyer1.BSTYPE = "C"
                                    End If
                                Case "BUYER1EMAIL"
                                    If buyer1 Is Nothing Then
                                        buyer1 = (From bs In ccFile.BSInfo Where bs.BSFLAG = "B" AndAlso bs.BSORDER = 1 Select bs).SingleOrDefault
                                    End If
                                    If buyer1 Is Nothing Then
                                        buyer1 = New ccLink.BSINFO
                                        buyer1.BSFLAG = "B"
                                        buyer1.BSORDER = 1
                                    End If
                                    Dim b As ccLink.BSINFO = buyers(0)

                                    ' The email row copies only the email, leaving any name fields
                                    ' on the record untouched.
                                    buyer1.BSEMAIL1 = b.BSEMAIL1
                                Case "BUYER2"
                                    If buyer2 Is Nothing Then
                                        buyer2 = (From bs In ccFile.BSInfo Where bs.BSFLAG = "B" AndAlso bs.BSORDER = 2 Select bs).SingleOrDefault
                                    End If
                                    If buyer2 Is Nothing Then
                                        buyer2 = New ccLink.BSINFO
                                        buyer2.BSFLAG = "B"
                                        buyer2.BSORDER = 2
                                    End If
                                    Dim b As ccLink.BSINFO = buyers(1)

                                    buyer2.BSFIRST = b.BSFIRST
                                    buyer2.BSMIDDLE = b.BSMIDDLE
                                    buyer2.BSLASTNAME = b.BSLASTNAME
                                    buyer2.BSNAME = b.BSNAME
                                    If buyers(1).BSTYPE = "C" Then
                                        buyer2.BSTYPE = "C"
                                    End If
                                Case "BUYER2EMAIL"
                                    If buyer2 Is Nothing Then
                                        buyer2 = (From bs In ccFile.BSInfo Where bs.BSFLAG = "B" AndAlso bs.BSORDER = 2 Select bs).SingleOrDefault
                                    End If
                                    If buyer2 Is Nothing Then
                                        buyer2 = New ccLink.BSINFO
                                        buyer2.BSFLAG = "B"
                                        buyer2.BSORDER = 2
                                    End If
                                    Dim b As ccLink.BSINFO = buyers(1)

                                    buyer2.BSEMAIL1 = b.BSEMAIL1
                                Case "SELLER1"
                                    If seller1 Is Nothing Then
                                        seller1 = (From bs In ccFile.BSInfo Where bs.BSFLAG = "S" AndAlso bs.BSORDER = 1 Select bs).SingleOrDefault
                                    End If
                                    If seller1 Is Nothing Then
                                        seller1 = New ccLink.BSINFO
                                        seller1.BSFLAG = "S"
                                        seller1.BSORDER = 1
                                    End If
                                    Dim b As ccLink.BSINFO = sellers(0)

                                    seller1.BSFIRST = b.BSFIRST
                                    seller1.BSMIDDLE = b.BSMIDDLE
                                    seller1.BSLASTNAME = b.BSLASTNAME
                                    seller1.BSNAME = b.BSNAME
                                    If sellers(0).BSTYPE = "C" Then
                                        seller1.BSTYPE = "C"
                                    End If
                                Case "SELLER1EMAIL"
                                    If seller1 Is Nothing Then
                                        seller1 = (From bs In ccFile.BSInfo Where bs.BSFLAG = "S" AndAlso bs.BSORDER = 1 Select bs).SingleOrDefault
                                    End If
                                    If seller1 Is Nothing Then
                                        seller1 = New ccLink.BSINFO
                                        seller1.BSFLAG = "S"
                                        seller1.BSORDER = 1
                                    End If
                                    Dim b As ccLink.BSINFO = sellers(0)

                                    seller1.BSEMAIL1 = b.BSEMAIL1
                                Case "SELLER2"
                                    If seller2 Is Nothing Then
                                        seller2 = (From bs In ccFile.BSInfo Where bs.BSFLAG = "S" AndAlso bs.BSORDER = 2 Select bs).SingleOrDefault
                                    End If
                                    If seller2 Is Nothing Then
                                        seller2 = New ccLink.BSINFO
                                        seller2.BSFLAG = "S"
                                        seller2.BSORDER = 2
                                    End If
                                    Dim b As ccLink.BSINFO = sellers(1)

                                    seller2.BSFIRST = b.BSFIRST
                                    seller2.BSMIDDLE = b.BSMIDDLE
                                    seller2.BSLASTNAME = b.BSLASTNAME
                                    seller2.BSNAME = b.BSNAME
                                    If sellers(1).BSTYPE = "C" Then
                                        seller2.BSTYPE = "C"
                                    End If
                                Case "SELLER2EMAIL"
                                    If seller2 Is Nothing Then
                                        seller2 = (From bs In ccFile.BSInfo Where bs.BSFLAG = "S" AndAlso bs.BSORDER = 2 Select bs).SingleOrDefault
                                    End If
                                    If seller2 Is Nothing Then
                                        seller2 = New ccLink.BSINFO
                                        seller2.BSFLAG = "S"
                                        seller2.BSORDER = 2
                                    End If
                                    Dim b As ccLink.BSINFO = sellers(1)

                                    seller2.BSEMAIL1 = b.BSEMAIL1
                                Case Else
                                    ' Any other code is a numbered property field. For each parsed
                                    ' property, ccFile.Property is first extended with a record
                                    ' from PropertyDAL.Initialize_Field_Values when it is too
                                    ' short, so index i exists before a field is set. With two
                                    ' parsed properties and one stored, the first such row appends
                                    ' a second record.
                                    For i As Integer = 0 To props.Count - 1
                                        If i > ccFile.Property.Count - 1 Then
                                            Dim prop As ccLink.PROPERTY = (New PropertyDAL(args(2), dbEngine)).Initialize_Field_Values
                                            Dim pList As List(Of ccLink.PROPERTY) = ccFile.Property.ToList
                                            pList.Add(prop)
                                            ccFile.Property = pList.ToArray
                                        End If
                                        Select Case oneRow.Cells("Code").Value
                                            ' The code's suffix, i + 1, selects the property;
                                            ' "RANGE" maps back to LANDLOT as it did in Load.
                                            Case "ADDRESS" & (i + 1).ToString
                                                ccFile.Property(i).PROPSTREET = oneRow.Cells("New").Value
                                                propertiesToPost = True
                                            Case "CITY" & (i + 1).ToString
                                                ccFile.Property(i).PROPCITY = oneRow.Cells("New").Value
                                                propertiesToPost = True
                                            Case "STATE" & (i + 1).ToString
                                                ccFile.Property(i).PROPSTATE = oneRow.Cells("New").Value
                                                propertiesToPost = True
                                            Case "ZIP" & (i + 1).ToString
                                                ccFile.Property(i).PROPZIP = oneRow.Cells("New").Value
                                                propertiesToPost = True
                                            Case "COUNTY" & (i + 1).ToString
                                                ccFile.Property(i).PROPCOUNTY = oneRow.Cells("New").Value
                                                propertiesToPost = True
                                            Case "TAXID" & (i + 1).ToString
                                                ccFile.Property(i).PARCELID = oneRow.Cells("New").Value
                                                propertiesToPost = True
                                            Case "SUBDIVNAME" & (i + 1).ToString
                                                ccFile.Property(i).SUBDCONDO = oneRow.Cells("New").Value
                                                propertiesToPost = True
                                            Case "LEGALDESCRIPTION" & (i + 1).ToString
                                                ccFile.Property(i).SHORTLEGAL = oneRow.Cells("New").Value
                                                propertiesToPost = True
                                            Case "BLOCK" & (i + 1).ToString
                                                ccFile.Property(i).BLOCKNO = oneRow.Cells("New").Value
                                                propertiesToPost = True
                                            Case "LOT" & (i + 1).ToString
                                                ccFile.Property(i).LOTNO = oneRow.Cells("New").Value
                                                propertiesToPost = True
                                            Case "TOWNSHIP" & (i + 1).ToString
                                                ccFile.Property(i).PROPTWNSHP = oneRow.Cells("New").Value
                                                propertiesToPost = True
                                            Case "UNIT" & (i + 1).ToString
                                                ccFile.Property(i).UNITNO = oneRow.Cells("New").Value
                                                propertiesToPost = True
                                            Case "BOOK" & (i + 1).ToString
                                                ccFile.Property(i).BOOKNO = oneRow.Cells("New").Value
                                                propertiesToPost = True
                                            Case "PAGE" & (i + 1).ToString
                                                ccFile.Property(i).PAGENO = oneRow.Cells("New").Value
                                                propertiesToPost = True
                                            Case "DISTRICT" & (i + 1).ToString
                                                ccFile.Property(i).DISTRICT = oneRow.Cells("New").Value
                                                propertiesToPost = True
                                            Case "SECTION" & (i + 1).ToString
                                                ccFile.Property(i).SECTION = oneRow.Cells("New").Value
                                                propertiesToPost = True
                                            Case "RANGE" & (i + 1).ToString
                                                ccFile.Property(i).LANDLOT = oneRow.Cells("New").Value
                                                propertiesToPost = True
                                        End Select
                                    Next
                            End Select
                        End If
                    End If
                Next
                Dim currentParcel As ccLink.PARCEL = Nothing
                ' Each checked section is loaded into the text control and restyled as a whole
                ' with the option font, size and black text. It gets the option tab stops, then is
                ' saved as RTF into a new PARCEL for the first property and stored through
                ' SaveParcel.
                If uxRequirementsCheckBox.ToggleState = Enumerations.ToggleState.On AndAlso Not requirements.Trim = String.Empty Then
                    _textControl.Clear()
                    _textControl.Load(requirements, StringStreamType.RichTextFormat)
                    _textControl.Refresh()
                    _textControl.SelectAll()
                    _textControl.Selection.FontName = fontName
                    ' The text control sizes fonts in twips, twenty per point, so a "12" option
                    ' gives 240. An empty or non-numeric option throws into the catch before
                    ' anything is saved.
                    _textControl.Selection.FontSize = CType(fontSize, Integer) * 20
                    _textControl.Selection.ForeColor = Color.Black
                    _textControl.ParagraphFormat.TabPositions = tabStops.ToArray

                    ' The new parcel is typed "CAR" and keyed to the first property's PROPIDENT.
                    ' SaveParcel receives the trimmed file number, that id and the type code.
                    currentParcel = New ccLink.PARCEL
                    currentParcel.TYPECODE = "CAR"
                    currentParcel.PROPID = ccFile.Property(0).PROPIDENT
                    _textControl.Save(currentParcel.TEXT, StringStreamType.RichTextFormat)
                    Call (New ParcelDAL(args(2), dbEngine)).SaveParcel(currentParcel, args(1).Trim, currentParcel.PROPID.Value, currentParcel.TYPECODE)
                End If
                If uxExceptionsCheckBox.ToggleState = Enumerations.ToggleState.On AndAlso Not exceptions.Trim = String.Empty Then
                    _textControl.Clear()
                    _textControl.Load(exceptions, StringStreamType.RichTextFormat)
                    _textControl.Refresh()
                    _textControl.SelectAll()
                    _textControl.Selection.FontName = fontName
                    _textControl.Selection.FontSize = CType(fontSize, Integer) * 20
                    _textControl.Selection.ForeColor = Color.Black
                    _textControl.ParagraphFormat.TabPositions = tabStops.ToArray

                    currentParcel = New ccLink.PARCEL
                    ' Exceptions use the same steps with the type "CE".
                    currentParcel.TYPECODE = "CE"
                    currentParcel.PROPID = ccFile.Property(0).PROPIDENT
                    _textControl.Save(currentParcel.TEXT, StringStreamType.RichTextFormat)
                    Call (New ParcelDAL(args(2), dbEngine)).SaveParcel(currentParcel, args(1).Trim, currentParcel.PROPID.Value, currentParcel.TYPECODE)
                End If

                If uxLegalCheckBox.ToggleState = Enumerations.ToggleState.On AndAlso Not legal.Trim = String.Empty Then
                    _textControl.Clear()
                    _textControl.Load(legal, StringStreamType.RichTextFormat)
                    _textControl.Refresh()
                    _textControl.SelectAll()
                    _textControl.Selection.FontName = fontName
                    _textControl.Selection.FontSize = CType(fontSize, Integer) * 20
                    _textControl.Selection.ForeColor = Color.Black
                    _textControl.ParagraphFormat.TabPositions = tabStops.ToArray

                    currentParcel = New ccLink.PARCEL
                    ' The legal description uses the same steps with the type "LGL".
                    currentParcel.TYPECODE = "LGL"
                    currentParcel.PROPID = ccFile.Property(0).PROPIDENT
                    _textControl.Save(currentParcel.TEXT, StringStreamType.RichTextFormat)
                    Call (New ParcelDAL(args(2), dbEngine)).SaveParcel(currentParcel, args(1).Trim, currentParcel.PROPID.Value, currentParcel.TYPECODE)
                End If

                ' Notes load as plain text. A header line is then inserted at position 0, and only
                ' that header is enlarged, bolded, italicised and underlined.
                If uxNotesCheckbox.ToggleState = Enumerations.ToggleState.On AndAlso Not notes.Trim = String.Empty Then
                    Dim dateStamp As DateTime = Now
                    Dim noteString As String = String.Empty
                    _textControl.Clear()
                    _textControl.Load(notes, StringStreamType.PlainText)
                    _textControl.Refresh()
                    _textControl.SelectAll()
                    _textControl.Selection.FontName = fontName
                    _textControl.Selection.FontSize = CType(fontSize, Integer) * 20
                    _textControl.Selection.ForeColor = Color.Black
                    _textControl.ParagraphFormat.TabPositions = tabStops.ToArray

                    _textControl.Selection.Start = 0
                    _textControl.Selection.Length = 0
                    ' The header is the date, " @ ", the 12-hour time without AM or PM, and the
                    ' user name in parentheses, followed by two line breaks.
                    noteString = dateStamp.ToString("MM/dd/yyyy") & " @ " & dateStamp.ToString("hh:mm:ss") & " (" & creds.userName & ")"
                    _textControl.Selection.Text = noteString & vbNewLine & vbNewLine
                    _textControl.Selection.Start = 0
                    _textControl.Selection.Length = noteString.Length
                    ' The header size is the option size plus two points, rounded to a whole point
                    ' and shown in twips. "12" gives (12 + 2) × 20 = 280; "10.5" gives CInt(12.5)
                    ' = 12, so 240.
                    _textControl.Selection.FontSize = CInt(CType(fontSize, Double) + 2) * 20
                    _textControl.Selection.Bold = True
                    _textControl.Selection.Italic = True
                    _textControl.Selection.Underline = FontUnderlineStyle.Single Or FontUnderlineStyle.WordsOnly Or FontUnderlineStyle.ColorOn
                    _textControl.Refresh()
                    Dim newNote As New ccLink.FILENOTE
                    ' The key is the 24-hour timestamp to the second followed by the user name in
                    ' parentheses. Two notes saved by the same user in the same second get the
                    ' same key.
                    newNote.KEY = dateStamp.ToString("yyyyMMddHHmmss") & "(" & creds.userName & ")"
                    newNote.NOTEDESC = notes
                    newNote.NOTETYPE = "NOTE"
                    _textControl.Save(newNote.TEXT, StringStreamType.RichTextFormat)
                    Call (New FileNotesDAL(args(2), dbEngine)).AddRecord(newNote, args(1).Trim)
                End If
                ' Each record group is written only when at least one of its rows was applied.
                ' When any property field changed, every property in ccFile is written, including
                ' records appended above.
                If commitChanges = True Then
                    Call (New CcMasterDAL(args(2), dbEngine)).UpdateRecord(ccFile.CCMaster, args(1).Trim)
                End If
                If propertiesToPost = True Then
                    For j As Integer = 0 To ccFile.Property.Count - 1
                        Call (New PropertyDAL(args(2), dbEngine)).UpdateRecord(ccFile.Property(j), args(1).Trim)
                    Next
                End If
                If committoPost = True Then
                    Call (New TiCommitsDAL(args(2), dbEngine)).UpdateRecord(ccFile.TiCommit, args(1).Trim)
                End If
                If lenderEstateToPost = True Then
                    Call (New TiLendersDAL(args(2), dbEngine)).UpdateRecord(ccFile.TiLender, args(1).Trim)
                End If
                If ownerEstateToPost = True Then
                    Call (New TiOwnersDAL(args(2), dbEngine)).UpdateRecord(ccFile.TiOwner, args(1).Trim)
                End If
                ' A party is written when any of its rows was applied. For a business, a BSCORP
                ' with the same flag, order and name is written as well.
                If Not buyer1 Is Nothing Then
                    Call (New BsInfoDAL(args(2), dbEngine)).UpdateRecord(buyer1, args(1).Trim)
                    If buyer1.BSTYPE = "C" Then
                        Dim newCorp As New ccLink.BSCORP
                        newCorp.CORPFLAG = buyer1.BSFLAG
                        newCorp.CORPORDER = buyer1.BSORDER
                        newCorp.CORPNAME = buyer1.BSNAME
                        Call (New BsCorpDAL(args(2), dbEngine)).UpdateRecord(newCorp, args(1).Trim)
                    End If
                End If
                If Not buyer2 Is Nothing Then
                    Call (New BsInfoDAL(args(2), dbEngine)).UpdateRecord(buyer2, args(1).Trim)
                    If buyer2.BSTYPE = "C" Then
                        Dim newCorp As New ccLink.BSCORP
                        newCorp.CORPFLAG = buyer2.BSFLAG
                        newCorp.CORPORDER = buyer2.BSORDER
                        newCorp.CORPNAME = buyer2.BSNAME
                        Call (New BsCorpDAL(args(2), dbEngine)).UpdateRecord(newCorp, args(1).Trim)
                    End If
                End If
                If Not seller1 Is Nothing Then
                    Call (New BsInfoDAL(args(2), dbEngine)).UpdateRecord(seller1, args(1).Trim)
                    If seller1.BSTYPE = "C" Then
                        Dim newCorp As New ccLink.BSCORP
                        newCorp.CORPFLAG = seller1.BSFLAG
                        newCorp.CORPORDER = seller1.BSORDER
                        newCorp.CORPNAME = seller1.BSNAME
                        Call (New BsCorpDAL(args(2), dbEngine)).UpdateRecord(newCorp, args(1).Trim)
                    End If
                End If
                If Not seller2 Is Nothing Then
                    Call (New BsInfoDAL(args(2), dbEngine)).UpdateRecord(seller2, args(1).Trim)
                    If seller2.BSTYPE = "C" Then
                        Dim newCorp As New ccLink.BSCORP
                        newCorp.CORPFLAG = seller2.BSFLAG
                        newCorp.CORPORDER = seller2.BSORDER
                        newCorp.CORPNAME = seller2.BSNAME
                        Call (New BsCorpDAL(args(2), dbEngine)).UpdateRecord(newCorp, args(1).Trim)
                    End If
                End If
                ' The response is marked only after all writes have succeeded, since an exception
                ' jumps past this to the catch.
                If responses IsNot Nothing AndAlso responses.Count > 0 Then
                    Using tsClient As New ccLink.TelteNexClient
                        tsClient.SetTblTitlePartnerResponseStatusForThatResponse(responses(0).OrderId, ccFile.CCMaster.CCMasterID, ccFile.CCMaster.ClientID, partner, False, responses(0).id)
                    End Using
                End If
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End Using
        Me.Close()
    End Sub
    ''' <summary>
    ''' Cancel writes no file data.
    ''' </summary>
    Private Sub uxCancel_Click(sender As Object, e As EventArgs) Handles uxCancel.Click
        ' The response is marked only when the user answers Yes and there is one. The form closes either way.
        If MessageBox.Show("Do you want to skip this response?", "Skip Response", MessageBoxButtons.YesNo) = DialogResult.Yes AndAlso responses IsNot Nothing Then
            Using tsClient As New ccLink.TelteNexClient
                ' This is the same status call the accept handler makes, using the first
                ' response's OrderId and id.
                tsClient.SetTblTitlePartnerResponseStatusForThatResponse(responses(0).OrderId, ccFile.CCMaster.CCMasterID, ccFile.CCMaster.ClientID, partner, False, responses(0).id)
            End Using
        End If
        Me.Close()
    End Sub
    Private Sub uxSelectAll_Click(sender As Object, e As EventArgs) Handles uxSelectAll.Click
        ' Ticks cell 0 on every row; the accept handler applies only rows where that cell is True.
        For Each oneRow As GridViewRowInfo In uxLienSearchDocumentsGridView.Rows
            oneRow.Cells(0).Value = True
        Next
    End Sub
    Private Sub uxUnselectAll_Click(sender As Object, e As EventArgs) Handles uxUnselectAll.Click
        ' Clears cell 0 on every row, so Accept then writes only the checked sections, the note
        ' and the response status.
        For Each oneRow As GridViewRowInfo In uxLienSearchDocumentsGridView.Rows
            oneRow.Cells(0).Value = False
        Next
    End Sub
    ''' <summary>
    ''' This runs on every close: after Accept, after Cancel, and on the early closes in Load when
    ''' there is no response. It always opens JalsaLorDocuments with the same context. The order id
    ''' is responses(0).OrderId, and stays empty when there is no response.
    ''' </summary>
    Private Sub OldRepublicDifferences_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Using documentsForm As New JalsaLorDocuments
            documentsForm.args = args
            documentsForm.partnerName = partner
            documentsForm.creds = creds
            documentsForm.credsCollab = credsCollab
            If responses IsNot Nothing AndAlso responses.Count > 0 Then documentsForm.orderId = responses(0).OrderId
            documentsForm.clientId = clientId
            documentsForm.ccMasterId = ccMasterId
            documentsForm.dbEngine = dbEngine
            documentsForm.titlepartnerResponseXML = titlepartnerResponseXML
            documentsForm.docsInCloud = docsInCloud
            ' ShowDialog blocks inside the Closing handler, so this form finishes closing only
            ' after the documents form is dismissed.
            documentsForm.ShowDialog()
        End Using
    End Sub
End Class
