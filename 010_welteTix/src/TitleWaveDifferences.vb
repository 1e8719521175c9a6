' Reads the partner's response when the accept-changes form loads and lists each field where it
' differs from the stored file. It also renders the response's requirements and exceptions as
' formatted text. The single Load handler takes only the first response's XML and archives it
' under the file's archive folder, where it may be handed to an upload dialog. It then reads font,
' tab and margin settings from Options.xml and fetches the full file record through the service
' client. Commitment, parties, product, properties, legal text, requirements, exceptions and
' vesting are parsed next, and each mismatch goes into the shared differences list that is bound
' to the grid at the end. Requirements and exceptions pass in turn through the same text control
' and are saved as XML strings into class members, and the legal, requirements and exceptions
' checkboxes are switched on when no parcel of that type is stored yet.
#Region "Imports"

Imports System.IO
Imports File = System.IO.File
Imports System.Xml
Imports welteTix.ccLink
Imports Telerik.WinControls.Enumerations
Imports TXTextControl
#End Region

Partial Public Class TitleWaveDifferences
    Inherits Telerik.WinControls.UI.RadForm

    ''' <summary>
    ''' Does the form's loading work in one pass, reading and filling members shared across the
    ''' class (responses, args, ccFile, differences, buyers, sellers, props, legal, requirements,
    ''' exceptions, tabStops and the text control). The order of the steps matters: the comparisons
    ''' need ccFile, and the text formatting needs tabStops and the font values from Options.xml.
    ''' </summary>
    Private Sub TitleWaveDifferences_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' nextLine is only ever 0 in this handler; it serves as the selection start when a
        ' numbered top-level item is the first text written into the empty control.
        Dim nextLine As Integer = 0
        ' Reused for every mismatch; each branch assigns a new DataDifferences before filling it,
        ' so rows already added to differences are not overwritten.
        Dim difference As DataDifferences = Nothing
        ' Stored buyer or seller rows of the file, filled once for buyers and again for sellers
        ' further down, and matched by position against the parsed response lists.
        Dim tcBSs As List(Of BSINFO)
        ' Stored corporate name rows, filtered by the same flag; when one exists at a position,
        ' its CORPNAME replaces the BSINFO name as the current value.
        Dim tcSLs As List(Of BSCORP)
        ' args(1) is trimmed before it is shown; the same trimmed value also names the archive
        ' folder and is the second key of the file lookup, which ties the three together.
        Me.Text = "Services Gateway - Title Search Accept Changes (TitleWave) - " + args(1).Trim
        ' Repaints so the new caption shows before the long, blocking work under the wait cursor
        ' starts.
        Me.Refresh()
        ' The Using block disposes the WaitCursor on every way out of the handler, including the
        ' early Exit Sub paths and the Catch.
        Using New WaitCursor
            Try
                ' Only responses(0) is read below; an empty list, or a first response with empty
                ' TitleAgentXML, closes the form before anything is archived or compared.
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

                Dim responseXML As New XmlDocument
                ' LoadXml throws on malformed XML; the Catch at the end then shows the error and
                ' the form stays open instead of closing.
                responseXML.LoadXml(responses(0).TitleAgentXML)

                ' Save agent XML for later use
                Dim archivePath As String = args(2) + "ARCHIVE DOCUMENTS\" + HelperFunctions.ValidFileName(args(1).Trim())
                ' The folder is args(2), then ARCHIVE DOCUMENTS\, then the trimmed file number
                ' after HelperFunctions.ValidFileName, so args(2) has to end in a path separator.
                ' The file name is the partner plus _Response.xml, so a later response from the
                ' same partner for the same file replaces the earlier one.
                Dim documentName As String = archivePath & "\" + responses(0).Partner + "_Response.xml"

                ' CreateDirectory also creates any missing parent folders along the path.
                If Not Directory.Exists(archivePath) Then
                    Directory.CreateDirectory(archivePath)
                End If

                If Directory.Exists(archivePath) Then
                    'save file to disk
                    If File.Exists(documentName) Then
                        File.Delete(documentName)
                    End If

                    ' Saved before any of the parsing below, so the archived copy is on disk even
                    ' if a later step throws.
                    responseXML.Save(documentName)

                    ' docsInCloud decides whether the archived file is also handed to the upload
                    ' dialog; when it is off, the local file stays in the archive folder.
                    If docsInCloud Then
                        ' RadForm1 receives the file path, its display name and the master record,
                        ' client and order identifiers, and is shown modally, so the load waits
                        ' until the dialog closes.
                        Using uploadDoc As New RadForm1
                            uploadDoc.creds = creds
                            uploadDoc.uploadDocumentFullName = documentName
                            uploadDoc.uploadDocumentName = responses(0).Partner + "_Response.xml"
                            uploadDoc.ccMasterId = ccMasterId
                            uploadDoc.clientId = clientId
                            uploadDoc.orderId = orderId

                            uploadDoc.ShowDialog()


                            ' The local copy is deleted after the dialog closes, only when the
                            ' upload recorded the document. The dialog reads the file through
                            ' uploadDocumentFullName, so the delete must stay after ShowDialog.
                            ' With cloud storage on, an uploaded response file does not stay in
                            ' the archive folder.
                            If uploadDoc.documentIDCreated > 0 Then
                                File.Delete(documentName)
                            End If
                        End Using
                    End If
                End If

                ' A margin stays an empty string when Options.xml lacks the matching element, and
                ' the strings go into PageMargins as they are.
                Dim marginLeft As String = String.Empty
                Dim marginRight As String = String.Empty
                Dim marginTop As String = String.Empty
                Dim marginBottom As String = String.Empty

                Dim doctcXML As New XmlDocument
                ' The options path is args(2) upper-cased with its last six characters cut off,
                ' followed by \Options.xml. XmlDocument.Load throws when that file is missing,
                ' which ends the load in the Catch.
                doctcXML.Load(args(2).ToUpper.Substring(0, args(2).Length - 6) + "\Options.xml")
                ' A missing FontsMargins element leaves tcNode as Nothing, and reading its
                ' ChildNodes then throws.
                Dim tcNode As XmlNode = doctcXML.DocumentElement.SelectSingleNode("/CompanyOptions/FontsMargins")
                ' Each known child sets one value: fontName, fontSize and tabs are class members,
                ' while the four margins are locals. Unknown children are ignored.
                For Each tcChildNode As XmlNode In tcNode.ChildNodes
                    Select Case tcChildNode.Name
                        Case "TextFontName"
                            fontName = tcChildNode.InnerText
                        Case "TextFontSize"
                            fontSize = tcChildNode.InnerText
                        Case "TextTabStops"
                            tabs = tcChildNode.InnerText
                        Case "TextMarginLeft"
                            marginLeft = tcChildNode.InnerText
                        Case "TextMarginRight"
                            marginRight = tcChildNode.InnerText
                        Case "TextMarginTop"
                            marginTop = tcChildNode.InnerText
                        Case "TextMarginBottom"
                            marginBottom = tcChildNode.InnerText
                        Case Else
                            ' unexpected options
                    End Select
                Next

                ' tabStopsAsTwips is the running total; each stop added sits one tabStop further
                ' right than the one before.
                Dim tabStopsAsTwips As Integer = 0
                Dim tabStop As Integer = 0

                ' A blank TextTabStops option falls back to a quarter inch.
                If tabs = String.Empty Then
                    tabs = ".25"
                End If

                ' Inches become twips at 1440 per inch, and the Double result is converted to the
                ' Integer tabStop, so 0.25 gives 360 and 0.5 gives 720.
                tabStop = CDbl(tabs) * 1440

                ' Builds fourteen evenly spaced stops; with 360 twips they run 360, 720, 1080 and
                ' so on up to 5040. Indent levels index this list directly, and the values are
                ' appended to whatever tabStops already holds.
                For i As Integer = 1 To 14
                    tabStopsAsTwips = tabStopsAsTwips + tabStop
                    tabStops.Add(tabStopsAsTwips)
                Next

                'get full CCMaster record
                Using loadProxy As New ccLink.TelteNexClient
                    ' The full stored record is fetched with args(0) and the trimmed args(1).
                    ' Every comparison below reads ccFile, so it has to be loaded first; the
                    ' client is disposed when the Using block ends.
                    ccFile = loadProxy.GetFullFileInfoByClientIDAndFileNo(args(0), args(1).Trim())
                End Using

                'get ready for data differences
                Dim nm As New XmlNamespaceManager(responseXML.NameTable)
                ' Only the root element carries the ns0 prefix in the queries below. The child
                ' names after it have no prefix, so XPath matches them only when they are in no
                ' namespace.
                nm.AddNamespace("ns0", "http://fnf.messaging.net/ordermanagement/schemas/closerchoice/")

                ' A missing OrderNumber produces no row; when one is present, a mismatch with the
                ' stored commitment number becomes a COMMITNO difference.
                Dim commitNode = responseXML.DocumentElement.SelectSingleNode("/ns0:CloserChoiceUpdateOrderRequest/OrderIdentity/OrderNumber", nm)
                If Not commitNode Is Nothing Then
                    ' CurrentCultureIgnoreCase makes "ab12" and "AB12" equal, so a change in
                    ' letter case alone never shows as a difference; every text comparison in this
                    ' handler uses the same rule.
                    If Not String.Equals(commitNode.InnerText, ccFile.TiCommit.COMMITNO, StringComparison.CurrentCultureIgnoreCase) Then
                        difference = New DataDifferences
                        difference.Code = "COMMITNO"
                        difference.Name = "COMMITNO"
                        difference.NewValue = commitNode.InnerText
                        difference.CurrentValue = ccFile.TiCommit.COMMITNO
                        difference.Description = "Commitment Number"
                        differences.Add(difference)
                    End If
                End If

                ' get TitleWave BSs
                Dim responseXMLBuyersNode = responseXML.DocumentElement.SelectSingleNode("/ns0:CloserChoiceUpdateOrderRequest/Buyers", nm)
                ' Each child of Buyers becomes a BSINFO flagged B. Only FirstName, MiddleName,
                ' LastName and CorporateName are read, matched in any letter case through ToUpper;
                ' a missing Buyers element throws when its ChildNodes are read.
                For Each buyerNode As XmlNode In responseXMLBuyersNode.ChildNodes
                    Dim bs = New BSINFO
                    bs.BSFLAG = "B"

                    For Each buyerDetailNode As XmlNode In buyerNode.ChildNodes
                        Select Case buyerDetailNode.Name.ToUpper
                            Case "FIRSTNAME"
                                bs.BSFIRST = buyerDetailNode.InnerText
                            Case "MIDDLENAME"
                                bs.BSMIDDLE = buyerDetailNode.InnerText
                            Case "LASTNAME"
                                bs.BSLASTNAME = buyerDetailNode.InnerText
                            Case "CORPORATENAME"
                                bs.BSNAME = buyerDetailNode.InnerText
                        End Select
                    Next

                    ' A buyer whose four names are all empty is dropped. VB's <> treats Nothing
                    ' like an empty string, so fields the loop never set count as empty here.
                    If bs.BSFIRST <> String.Empty OrElse bs.BSMIDDLE <> String.Empty OrElse bs.BSLASTNAME <> String.Empty OrElse bs.BSNAME <> String.Empty Then
                        ' buyers is a class member; its order is later matched one-to-one with the
                        ' stored buyers sorted by BSORDER.
                        buyers.Add(bs)
                    End If
                Next

                ' Parsed the same way as buyers, with flag S, into the sellers member; a missing
                ' Sellers element throws when its ChildNodes are read.
                Dim responseXMLSellersNode = responseXML.DocumentElement.SelectSingleNode("/ns0:CloserChoiceUpdateOrderRequest/Sellers", nm)
                For Each sellerNode As XmlNode In responseXMLSellersNode.ChildNodes
                    Dim bs = New BSINFO
                    bs.BSFLAG = "S"

                    For Each sellerDetailNode As XmlNode In sellerNode.ChildNodes
                        Select Case sellerDetailNode.Name.ToUpper
                            Case "FIRSTNAME"
                                bs.BSFIRST = sellerDetailNode.InnerText
                            Case "MIDDLENAME"
                                bs.BSMIDDLE = sellerDetailNode.InnerText
                            Case "LASTNAME"
                                bs.BSLASTNAME = sellerDetailNode.InnerText
                            Case "CORPORATENAME"
                                bs.BSNAME = sellerDetailNode.InnerText
                        End Select
                    Next

                    If bs.BSFIRST <> String.Empty OrElse bs.BSMIDDLE <> String.Empty OrElse bs.BSLASTNAME <> String.Empty OrElse bs.BSNAME <> String.Empty Then
                        sellers.Add(bs)
                    End If
                Next

                ' Only the first Product element is read. Of its children, only EstateType and
                ' EffectiveDateTime are compared, and any other child is ignored.
                Dim responseXMLProductNode = responseXML.DocumentElement.SelectSingleNode("/ns0:CloserChoiceUpdateOrderRequest/Products/Product", nm)
                For Each productNode As XmlNode In responseXMLProductNode.ChildNodes
                    Select Case productNode.Name.ToUpper
                        Case "ESTATETYPE"
                            ' The stored estate type is the lender's value, or the owner's when
                            ' the lender's is empty; the row shows whichever of the two was used
                            ' as its current value.
                            Dim value As String = ccFile.TiLender.ESTATETYP
                            If value = String.Empty Then
                                value = ccFile.TiOwner.ESTATETYP
                            End If

                            If Not String.Equals(productNode.InnerText, value, StringComparison.CurrentCultureIgnoreCase) Then
                                difference = New DataDifferences
                                difference.Code = "ESTATETYPE"
                                difference.Name = "ESTATETYPE"
                                difference.NewValue = productNode.InnerText
                                difference.CurrentValue = value
                                difference.Description = "Estate Type"
                                differences.Add(difference)
                            End If
                        ' The effective date is compared as a full date and time. A blank element
                        ' produces no row, even when the file has a stored date.
                        Case "EFFECTIVEDATETIME"
                            Dim currentEffDateTime As DateTime = Nothing
                            Dim newEffDateTime As DateTime = Nothing
                            If productNode.InnerText.Trim <> String.Empty Then
                                ' CDate parses the response value with the current culture, while
                                ' the stored value below is rebuilt as MM/dd/yyyy text and parsed
                                ' with the invariant culture.
                                newEffDateTime = CDate(productNode.InnerText.Trim)
                                ' With no stored effective date, any non-blank response date
                                ' becomes a difference with an empty current value in the Else
                                ' branch below.
                                If ccFile.TiCommit.EFFDATE IsNot Nothing Then
                                    'is there an effective time?
                                    Dim ccFileEffDate As String = CDate(ccFile.TiCommit.EFFDATE).ToString("MM/dd/yyyy")
                                    Dim ccFileEffTime As String = String.Empty
                                    If ccFile.TiCommit.EFFTIME IsNot Nothing Then
                                        ccFileEffTime = ccFile.TiCommit.EFFTIME.ToString()
                                    End If

                                    currentEffDateTime = Nothing
                                    ' An EFFTIME of -1 or 0, as text, compares the stored value at
                                    ' midnight of the stored date. An EFFTIME of Nothing becomes
                                    ' an empty string, which is padded to 000000 below and so also
                                    ' gives midnight.
                                    If ccFileEffTime = "-1" OrElse ccFileEffTime = "0" Then
                                        'ignore time
                                        currentEffDateTime = Date.Parse(ccFileEffDate, Globalization.CultureInfo.InvariantCulture)
                                    Else
                                        'add leading 0 if necessary
                                        If ccFileEffTime.Length < 6 Then
                                            ' Zeros are added up to six digits. For example, 93000
                                            ' becomes "093000", which the next line splits into
                                            ' "09:30:00". Mid(…, 5) takes everything from the
                                            ' fifth character on.
                                            ccFileEffTime = ccFileEffTime.PadLeft(6, "0"c)
                                        End If
                                        'split time into HH:MM:SS
                                        ccFileEffTime = Mid(ccFileEffTime, 1, 2) + ":" + Mid(ccFileEffTime, 3, 2) + ":" + Mid(ccFileEffTime, 5)
                                        ' Example: EFFTIME 143000 is already six digits and
                                        ' becomes 14:30:00, appended after the MM/dd/yyyy date
                                        ' text with a space and parsed with the invariant culture.
                                        currentEffDateTime = Date.Parse(ccFileEffDate + " " + ccFileEffTime, Globalization.CultureInfo.InvariantCulture)
                                    End If
                                    ' DateTime.Compare is exact, so a difference in seconds alone
                                    ' also produces a row. Both values are shown as MM/dd/yyyy
                                    ' hh:mm tt, a twelve-hour form with AM or PM.
                                    If DateTime.Compare(currentEffDateTime, newEffDateTime) <> 0 Then
                                        difference = New DataDifferences
                                        difference.Code = "EFFECTIVEDATE"
                                        difference.NewValue = newEffDateTime.ToString("MM/dd/yyyy hh:mm tt")
                                        difference.CurrentValue = currentEffDateTime.ToString("MM/dd/yyyy hh:mm tt")
                                        difference.Description = "Commitment Effective Date Time"
                                        differences.Add(difference)
                                    End If
                                Else
                                    difference = New DataDifferences
                                    difference.Code = "EFFECTIVEDATE"
                                    difference.NewValue = newEffDateTime.ToString("MM/dd/yyyy hh:mm tt")
                                    difference.CurrentValue = String.Empty
                                    difference.Description = "Commitment Effective Date Time"
                                    differences.Add(difference)
                                End If

                            End If
                    End Select
                Next

                'get properties
                Dim responseXMLPropertyNode = responseXML.DocumentElement.SelectSingleNode("/ns0:CloserChoiceUpdateOrderRequest/Properties", nm)
                ' Each Properties child becomes one PROPERTY in the props member, in response
                ' order; unlike buyers and sellers, a property with no recognized children is
                ' still added.
                For Each propertyNode As XmlNode In responseXMLPropertyNode.ChildNodes
                    Dim prop As New [PROPERTY]
                    Dim tcStreetNumber As String = String.Empty
                    Dim tcStreetName As String = String.Empty
                    For Each propertyDetailNode As XmlNode In propertyNode.ChildNodes
                        ' Writes each child name to the console as it is read; this has no effect
                        ' on what is stored or compared.
                        Console.WriteLine(propertyDetailNode.Name.ToUpper)
                        Select Case propertyDetailNode.Name.ToUpper
                            Case "STREETNUMBER"
                                ' Street number and name are held apart until all children are
                                ' read, then joined into PROPSTREET after the loop.
                                tcStreetNumber = propertyDetailNode.InnerText
                            Case "STREETNAME"
                                tcStreetName = propertyDetailNode.InnerText
                            Case "CITY"
                                prop.PROPCITY = propertyDetailNode.InnerText
                            Case "STATE"
                                ' The response state passes through
                                ' HelperFunctions.StateInitialsToName before it is stored, so the
                                ' later State comparison uses that result and not the raw element
                                ' text.
                                prop.PROPSTATE = HelperFunctions.StateInitialsToName(propertyDetailNode.InnerText)
                            Case "ZIP"
                                prop.PROPZIP = propertyDetailNode.InnerText
                            Case "SUBDIVISION"
                                prop.SUBDCONDO = propertyDetailNode.InnerText
                            Case "PARCELID"
                                prop.PARCELID = propertyDetailNode.InnerText
                            Case "BLOCK"
                                prop.BLOCKNO = propertyDetailNode.InnerText
                            Case "SECTION"
                                prop.SECTION = propertyDetailNode.InnerText
                            Case "PLATCONDOBOOK"
                                prop.BOOKNO = propertyDetailNode.InnerText
                            Case "PLATCONDOPAGE"
                                prop.PAGENO = propertyDetailNode.InnerText
                            Case "UNITNUMBER"
                                prop.UNITNO = propertyDetailNode.InnerText
                            Case "LOT"
                                prop.LOTNO = propertyDetailNode.InnerText
                            Case "TOWNSHIP"
                                prop.PROPTWNSHP = propertyDetailNode.InnerText
                            Case "RANGE"
                                ' The response's Range element fills LANDLOT, which the later
                                ' comparison labels LandLot.
                                prop.LANDLOT = propertyDetailNode.InnerText
                            Case "COUNTY"
                                ' County is read from the first child of the County element, not
                                ' from its own text; a County element with no children leaves
                                ' ChildNodes(0) as Nothing, and reading InnerText then throws.
                                prop.PROPCOUNTY = propertyDetailNode.ChildNodes(0).InnerText
                        End Select
                    Next


                    ' Example: number " 12 " and name "Main St" give "12 Main St", while a blank
                    ' number gives just "Main St". Only the number is trimmed.
                    If tcStreetNumber.Trim <> String.Empty Then
                        prop.PROPSTREET = tcStreetNumber.Trim + " " + tcStreetName
                    Else
                        prop.PROPSTREET = tcStreetName
                    End If

                    props.Add(prop)
                Next

                ' Each LegalDescription child's Text is trimmed and added to legal, and blank
                ' pieces are skipped. A missing LegalDescription element, or a child without a
                ' Text element, throws.
                Dim responseXMLLegalDescriptionNode = responseXML.DocumentElement.SelectSingleNode("/ns0:CloserChoiceUpdateOrderRequest/LegalDescription", nm)
                For Each legalNode As XmlNode In responseXMLLegalDescriptionNode.ChildNodes
                    Dim legalTextNode = legalNode.SelectSingleNode("Text")
                    If legalTextNode.InnerText.Trim <> String.Empty Then
                        ' legal is a class member: the first non-blank piece fills it only when it
                        ' is empty on entry, and every other piece is appended after a blank line.
                        If legal = String.Empty Then legal = legalTextNode.InnerText.Trim Else legal += vbNewLine & vbNewLine & legalTextNode.InnerText.Trim
                    End If
                Next

                ' get data for requirements and exceptions
                Dim responseXMLRequirementsNode As XmlNode = responseXML.DocumentElement.SelectSingleNode("/ns0:CloserChoiceUpdateOrderRequest/Requirements", nm)
                ' List counters shared by both passes: alpha (65, letter A) numbers level 1, roman
                ' feeds NumberToRoman for level 2, alphaLower (97, letter a) numbers level 3 and
                ' alphaUpper (65, letter A) numbers level 4. A counter goes up after use and the
                ' deeper ones restart, so numbered levels 1,2,2,1,2 read A., NumberToRoman(1),
                ' NumberToRoman(2), B., NumberToRoman(1).
                Dim roman As Integer = 1
                Dim alpha As Integer = 65
                Dim alphaLower As Integer = 97
                Dim alphaUpper As Integer = 65

                ' The same text control serves requirements first and then exceptions. Before each
                ' pass it is cleared and given the margins, font and tab stops from Options.xml,
                ' and its content is saved out after each pass.
                _textControl.Clear()
                _textControl.PageMargins = New PageMargins(marginLeft, marginTop, marginRight, marginBottom)
                _textControl.Selection.FontName = fontName
                ' The Options.xml font size is in points and is multiplied by 20 to get twips, so
                ' 12 becomes 240; a non-numeric value throws here.
                _textControl.Selection.FontSize = CType(fontSize, Integer) * 20
                _textControl.ParagraphFormat.TabPositions = tabStops.ToArray

                ' Each Requirements child is one item with optional IsNumbered and IndentLevel
                ' children plus Code and Text; a missing Requirements element throws when its
                ' ChildNodes are read.
                For Each requirementsNode As XmlNode In responseXMLRequirementsNode.ChildNodes
                    Dim tcChildNodeIsNumbered As Boolean = False
                    ' IsNumbered counts only when its text is "true" in any letter case; an absent
                    ' element or any other value means unnumbered.
                    Dim tcChildNodeIsNumberedNode = requirementsNode.SelectSingleNode("IsNumbered")
                    If Not tcChildNodeIsNumberedNode Is Nothing Then
                        If tcChildNodeIsNumberedNode.InnerText.ToLower = "true" Then
                            tcChildNodeIsNumbered = True
                        End If
                    End If

                    Dim tcChildNodeIndentLevel As Integer = 0
                    Dim tcChildNodeIndentLevelNode = requirementsNode.SelectSingleNode("IndentLevel")
                    If Not tcChildNodeIndentLevelNode Is Nothing Then
                        ' IndentLevel is converted from its text to Integer implicitly. A
                        ' non-numeric value throws, and so does a level past the end of tabStops
                        ' wherever it is used as an index.
                        tcChildNodeIndentLevel = tcChildNodeIndentLevelNode.InnerText
                    End If

                    ' Code is read for the OM check; an item without a Code element throws in each
                    ' branch that tests it.
                    Dim tcChildNodeCodeNode As XmlNode = requirementsNode.SelectSingleNode("Code")
                    Dim tcChildNodeTextNode As XmlNode = requirementsNode.SelectSingleNode("Text")

                    ' An item with blank Text is skipped entirely, so it neither prints nor
                    ' advances any counter.
                    If tcChildNodeTextNode.InnerText.Trim = String.Empty Then Continue For

                    ' There are two modes. While the control is still empty, the item replaces the
                    ' whole Text and is formatted through the control's own paragraph and
                    ' selection. Once the control holds text, each item is appended at the end
                    ' through a new Selection.
                    If _textControl.Text.Length = 0 Then
                        If tcChildNodeIsNumbered Then
                            Select Case tcChildNodeIndentLevel
                                ' A numbered top-level item gets the placeholder [#] instead of a
                                ' number, followed by a tab, the text and a blank line.
                                Case 0
                                    nextLine = 0
                                    Dim tcText As String = "[#]" + vbTab + tcChildNodeTextNode.InnerText.Trim + vbNewLine & vbNewLine
                                    _textControl.Text = tcText
                                    _textControl.Refresh()

                                    Dim tcFormatLevel1 As New ParagraphFormat
                                    'set the list tabulator to the left indent of the list
                                    'the "tabStops" is a List(Of Integer) and holds the tab stops in twips
                                    tcFormatLevel1.TabPositions = tabStops.ToArray
                                    'the "[#]" is replaced with the number from the upper level item
                                    tcFormatLevel1.HangingIndent = tabStops(0)
                                    'set selection, so tab stop and indent are applied
                                    _textControl.Selection.Start = nextLine
                                    ' The selection starts at nextLine (0) and spans the whole
                                    ' text just written, so the format below applies a hanging
                                    ' indent of one stop (360 twips with quarter-inch stops) to
                                    ' this item.
                                    _textControl.Selection.Length = tcText.Length
                                    _textControl.Refresh()
                                    _textControl.Selection.ParagraphFormat = tcFormatLevel1

                                Case 1
                                    ' Level 1 takes the current alpha letter, so the first such
                                    ' item reads A. followed by a tab; only one newline follows
                                    ' here.
                                    _textControl.Text = Chr(alpha) + "." + vbTab + tcChildNodeTextNode.InnerText.Trim + vbNewLine
                                    'set the list tabulator to the left indent of the list
                                    'the "tabStops" is a List(Of Integer) and holds the tab stops in twips
                                    Dim tcFormatLevel1 As New ParagraphFormat
                                    ' The tab positions go on the control's paragraph, and the new
                                    ' format carries the hanging indent tabStops(1), which is 720
                                    ' twips with quarter-inch stops.
                                    _textControl.ParagraphFormat.TabPositions = tabStops.ToArray
                                    'the "[#]" is replaced with the number from the upper level item
                                    tcFormatLevel1.HangingIndent = tabStops(1)
                                    'apply indent and tab stops
                                    _textControl.ParagraphFormat = tcFormatLevel1
                                    ' An item whose Code is exactly OM is shown bold; SelectAll is
                                    ' enough because this item is the only text in the control.
                                    If tcChildNodeCodeNode.InnerText = "OM" Then
                                        _textControl.SelectAll()
                                        _textControl.Selection.Bold = True
                                    End If

                                    ' After a level-1 item the letter moves on, from A to B, and
                                    ' the deeper counters restart, so the next level-2 item is
                                    ' NumberToRoman(1) again.
                                    alpha = alpha + 1
                                    roman = 1
                                    alphaLower = 97
                                    alphaUpper = 65
                                Case 2
                                    _textControl.Text = NumberToRoman(roman) + "." + vbTab + tcChildNodeTextNode.InnerText.Trim + vbNewLine
                                    'set the list tabulator to the left indent of the list
                                    'the "tabStops" is a List(Of Integer) and holds the tab stops in twips
                                    Dim tcFormatLevel2 As New ParagraphFormat
                                    _textControl.ParagraphFormat.TabPositions = tabStops.ToArray
                                    'the "[#]" is replaced with the number from the upper level item
                                    tcFormatLevel2.HangingIndent = tabStops(2)
                                    'apply indent and tab stops
                                    _textControl.ParagraphFormat = tcFormatLevel2
                                    If tcChildNodeCodeNode.InnerText = "OM" Then
                                        _textControl.SelectAll()
                                        _textControl.Selection.Bold = True
                                    End If

                                    ' roman advances, and the level 3 and 4 letters restart at a
                                    ' and A under the new level-2 item.
                                    roman = roman + 1
                                    alphaLower = 97
                                    alphaUpper = 65
                                Case 3
                                    _textControl.Text = Chr(alphaLower) + "." + vbTab + tcChildNodeTextNode.InnerText.Trim + vbNewLine
                                    'set the list tabulator to the left indent of the list
                                    'the "tabStops" is a List(Of Integer) and holds the tab stops in twips
                                    Dim tcFormatLevel3 As New ParagraphFormat
                                    _textControl.ParagraphFormat.TabPositions = tabStops.ToArray
                                    'the "[#]" is replaced with the number from the upper level item
                                    tcFormatLevel3.HangingIndent = tabStops(3)
                                    'apply indent and tab stops
                                    _textControl.ParagraphFormat = tcFormatLevel3
                                    If tcChildNodeCodeNode.InnerText = "OM" Then
                                        _textControl.SelectAll()
                                        _textControl.Selection.Bold = True
                                    End If

                                    ' Level-3 letters run a, b, c upward from 97, and the level-4
                                    ' letters restart at A beneath each of them.
                                    alphaLower = alphaLower + 1
                                    alphaUpper = 65
                                Case 4
                                    _textControl.Text = Chr(alphaUpper) + "." + vbTab + tcChildNodeTextNode.InnerText.Trim + vbNewLine
                                    'set the list tabulator to the left indent of the list
                                    'the "tabStops" is a List(Of Integer) and holds the tab stops in twips
                                    Dim tcFormatLevel4 As New ParagraphFormat
                                    _textControl.ParagraphFormat.TabPositions = tabStops.ToArray
                                    'the "[#]" is replaced with the number from the upper level item
                                    tcFormatLevel4.HangingIndent = tabStops(4)
                                    'apply indent and tab stops
                                    _textControl.ParagraphFormat = tcFormatLevel4
                                    If tcChildNodeCodeNode.InnerText = "OM" Then
                                        _textControl.SelectAll()
                                        _textControl.Selection.Bold = True
                                    End If

                                    alphaUpper = alphaUpper + 1
                            End Select
                        Else
                            ' Unnumbered first items carry no marker. At level 0 nothing else is
                            ' formatted or bolded, while deeper levels get a hanging indent from
                            ' the tab stop at their own level.
                            If tcChildNodeIndentLevel = 0 Then
                                _textControl.Text = tcChildNodeTextNode.InnerText.Trim + vbNewLine
                            Else
                                _textControl.Text = tcChildNodeTextNode.InnerText.Trim + vbNewLine
                                Dim format As New ParagraphFormat
                                'set the list tabulator to the left indent of the item
                                'the "tabStops" is a List(Of Integer) and holds the tab stops in twips
                                _textControl.ParagraphFormat.TabPositions = tabStops.ToArray
                                ' Example: level 2 with quarter-inch stops gives a hanging indent
                                ' of 1080 twips, because tabStops(2) is the third stop.
                                format.HangingIndent = tabStops(tcChildNodeIndentLevel)
                                'apply indent and tab stops
                                _textControl.ParagraphFormat = format

                                If tcChildNodeCodeNode.InnerText = "OM" Then
                                    _textControl.SelectAll()
                                    _textControl.Selection.Bold = True
                                End If

                            End If

                        End If
                    Else
                        ' CType of the string vbNewLine to Char keeps only its first character,
                        ' the carriage return, so the text splits on CR alone and every later part
                        ' still starts with the LF that followed it. For "one" CR LF "two" the
                        ' parts are "one" and LF + "two".
                        Dim tcTextNodeParts As String() = tcChildNodeTextNode.InnerText.Trim.Split(CType(vbNewLine, Char))
                        ' For numbered items, only the first part gets the list marker. The flag
                        ' is cleared once the marker is written, which also switches the paragraph
                        ' format of the following parts to the continuation form.
                        If tcChildNodeIsNumbered Then
                            ' Each part is written through a new Selection placed at the current
                            ' end of the text with length 0, so setting its Text adds to the end
                            ' instead of replacing earlier items.
                            For tcLinePartCount As Integer = 0 To tcTextNodeParts.Count - 1
                                'add selection
                                Dim tcSelection As New Selection(_textControl.Text.Length, 0)

                                ' The first part gets a left indent one stop below the item's
                                ' level (none at level 0) and a hanging indent of one stop; later
                                ' parts get a left indent at the item's own level with no hang.
                                ' Example with 360-twip stops at level 2: first line left 720 and
                                ' hang 360, continuation lines left 1080.
                                Dim tcParagraph As New ParagraphFormat
                                'set the list tabulator to the left indent of the list
                                'the "tabStops" is a List(Of Integer) and holds the tab stops in twips
                                tcParagraph.TabPositions = tabStops.ToArray
                                'the "[#]" is replaced with the number from the upper level item
                                If tcChildNodeIsNumbered Then
                                    If tcChildNodeIndentLevel <> 0 Then
                                        tcParagraph.LeftIndent = tabStops(tcChildNodeIndentLevel - 1)
                                    End If
                                    tcParagraph.HangingIndent = tabStops(0)
                                Else
                                    tcParagraph.LeftIndent = tabStops(tcChildNodeIndentLevel)
                                    tcParagraph.HangingIndent = 0
                                End If
                                'apply paragraph to selection
                                tcSelection.ParagraphFormat = tcParagraph

                                ' The marker depends on the level as in the first-item branch, but
                                ' here a numbered level 0 item also resets alpha to A and every
                                ' deeper counter, so each numbered top-level item restarts the
                                ' lettering below it.
                                Dim tcText As String = String.Empty
                                Select Case tcChildNodeIndentLevel
                                    Case 0
                                        If tcChildNodeIsNumbered Then
                                            tcText = "[#]" + vbTab + tcTextNodeParts(tcLinePartCount)
                                            tcChildNodeIsNumbered = False
                                            alpha = 65
                                            roman = 1
                                            alphaLower = 97
                                            alphaUpper = 65
                                        Else
                                            tcText = tcTextNodeParts(tcLinePartCount)
                                        End If
                                    Case 1
                                        If tcChildNodeIsNumbered Then
                                            tcText = Chr(alpha) + "." + vbTab + tcTextNodeParts(tcLinePartCount)
                                            tcChildNodeIsNumbered = False
                                            alpha = alpha + 1
                                            roman = 1
                                            alphaLower = 97
                                            alphaUpper = 65
                                        Else
                                            tcText = tcTextNodeParts(tcLinePartCount)
                                        End If
                                    Case 2
                                        If tcChildNodeIsNumbered Then
                                            tcText = NumberToRoman(roman) + "." + vbTab + tcTextNodeParts(tcLinePartCount)
                                            tcChildNodeIsNumbered = False
                                            roman = roman + 1
                                            alphaLower = 97
                                            alphaUpper = 65
                                        Else
                                            tcText = tcTextNodeParts(tcLinePartCount)
                                        End If
                                    Case 3
                                        If tcChildNodeIsNumbered Then
                                            tcText = Chr(alphaLower) + "." + vbTab + tcTextNodeParts(tcLinePartCount)
                                            tcChildNodeIsNumbered = False
                                            alphaLower = alphaLower + 1
                                            alphaUpper = 65
                                        Else
                                            tcText = tcTextNodeParts(tcLinePartCount)
                                        End If
                                    Case 4
                                        If tcChildNodeIsNumbered Then
                                            tcText = Chr(alphaUpper) + "." + vbTab + tcTextNodeParts(tcLinePartCount)
                                            tcChildNodeIsNumbered = False
                                            alphaUpper = alphaUpper + 1
                                        Else
                                            tcText = tcTextNodeParts(tcLinePartCount)
                                        End If
                                End Select
                                ' A part that is just LF comes from an empty line (CR LF CR LF) in
                                ' the source text; it is skipped and writes nothing.
                                If tcText = vbLf Then
                                    Continue For
                                End If

                                ' Every part ends in a newline and the last part in two, which
                                ' leaves a blank line between items.
                                If tcLinePartCount = tcTextNodeParts.Count - 1 Then
                                    tcSelection.Text = tcText + vbNewLine & vbNewLine
                                Else
                                    tcSelection.Text = tcText + vbNewLine
                                End If

                                ' Bold is set on each part either way, so text of an item whose
                                ' Code is not OM is written with bold off.
                                If tcChildNodeCodeNode.InnerText = "OM" Then
                                    tcSelection.Bold = True
                                Else
                                    tcSelection.Bold = False
                                End If

                                _textControl.Selection = tcSelection
                            Next
                        Else
                            ' Unnumbered items after the first get no marker. Every part has the
                            ' same left indent, one stop below the item's level (none at level 0),
                            ' and no hanging indent.
                            For tcLinePartCount As Integer = 0 To tcTextNodeParts.Count - 1
                                'add selection
                                Dim tcSelection As New Selection(_textControl.Text.Length, 0)

                                Dim tcParagraph As New ParagraphFormat
                                'set the list tabulator to the left indent of the list
                                'the "tabStops" is a List(Of Integer) and holds the tab stops in twips
                                tcParagraph.TabPositions = tabStops.ToArray
                                If tcChildNodeIndentLevel <> 0 Then
                                    tcParagraph.LeftIndent = tabStops(tcChildNodeIndentLevel - 1)
                                End If
                                tcParagraph.HangingIndent = 0
                                'apply paragraph to selection
                                tcSelection.ParagraphFormat = tcParagraph

                                ' Only the last part gets line endings, forming a blank line after
                                ' the item; earlier parts get no newline of their own, and the LF
                                ' that starts the next part provides the line break.
                                If tcLinePartCount = tcTextNodeParts.Count - 1 Then
                                    tcSelection.Text = tcTextNodeParts(tcLinePartCount) + vbNewLine & vbNewLine
                                Else
                                    tcSelection.Text = tcTextNodeParts(tcLinePartCount)
                                End If

                                If tcChildNodeCodeNode.InnerText = "OM" Then
                                    tcSelection.Bold = True
                                Else
                                    tcSelection.Bold = False
                                End If

                                tcSelection.Length = tcSelection.Text.Length
                                _textControl.Selection = tcSelection
                            Next

                        End If

                    End If
                Next


                ' The whole pass is selected and given the Options.xml font again, so parts added
                ' through separate Selection objects end up in the same font and size as the first
                ' item.
                _textControl.SelectAll()
                _textControl.Selection.FontName = fontName
                _textControl.Selection.FontSize = CType(fontSize, Integer) * 20

                ' The rendered requirements go into the requirements member as TX Text Control
                ' XML. The control is cleared for the exceptions pass right after, so this save
                ' has to come first.
                _textControl.Save(requirements, StringStreamType.XMLFormat)

                ' Exceptions are built the same way as requirements: the counters restart, the
                ' control is emptied and set up again, and the result goes to the exceptions
                ' member. A missing Exceptions element throws when its ChildNodes are read.
                Dim responseXMLExceptionsNode As XmlNode = responseXML.DocumentElement.SelectSingleNode("/ns0:CloserChoiceUpdateOrderRequest/Exceptions", nm)
                alpha = 65
                roman = 1
                alphaLower = 97
                alphaUpper = 65
                ' Emptying Text and calling Clear sends the first exception through the
                ' empty-control branch, so nothing from the requirements pass remains in front of
                ' it.
                _textControl.Text = String.Empty
                _textControl.Clear()
                _textControl.PageMargins = New PageMargins(marginLeft, marginTop, marginRight, marginBottom)
                _textControl.Selection.FontName = fontName
                _textControl.Selection.FontSize = CType(fontSize, Integer) * 20
                _textControl.ParagraphFormat.TabPositions = tabStops.ToArray


                ' The item rules match the requirements loop: blank Text is skipped, IsNumbered
                ' counts only for "true", IndentLevel comes from its text, and Code OM is shown
                ' bold.
                For Each exceptionsNode As XmlNode In responseXMLExceptionsNode.ChildNodes
                    Dim tcChildNodeIsNumbered As Boolean = False
                    Dim tcChildNodeIsNumberedNode = exceptionsNode.SelectSingleNode("IsNumbered")
                    If Not tcChildNodeIsNumberedNode Is Nothing Then
                        If tcChildNodeIsNumberedNode.InnerText.ToLower = "true" Then
                            tcChildNodeIsNumbered = True
                        End If
                    End If

                    Dim tcChildNodeIndentLevel As Integer = 0
                    Dim tcChildNodeIndentLevelNode = exceptionsNode.SelectSingleNode("IndentLevel")
                    If Not tcChildNodeIndentLevelNode Is Nothing Then
                        tcChildNodeIndentLevel = tcChildNodeIndentLevelNode.InnerText
                    End If

                    Dim tcChildNodeCodeNode As XmlNode = exceptionsNode.SelectSingleNode("Code")
                    Dim tcChildNodeTextNode As XmlNode = exceptionsNode.SelectSingleNode("Text")

                    If tcChildNodeTextNode.InnerText.Trim = String.Empty Then Continue For

                    If _textControl.Text.Length = 0 Then
                        If tcChildNodeIsNumbered Then
                            Select Case tcChildNodeIndentLevel
                                Case 0
                                    nextLine = 0
                                    Dim tcText As String = "[#]" + vbTab + tcChildNodeTextNode.InnerText.Trim + vbNewLine & vbNewLine
                                    _textControl.Text = tcText
                                    _textControl.Refresh()

                                    Dim tcFormatLevel1 As New ParagraphFormat
                                    'set the list tabulator to the left indent of the list
                                    'the "tabStops" is a List(Of Integer) and holds the tab stops in twips
                                    tcFormatLevel1.TabPositions = tabStops.ToArray
                                    'the "[#]" is replaced with the number from the upper level item
                                    tcFormatLevel1.HangingIndent = tabStops(0)
                                    'set selection, so tab stop and indent are applied
                                    _textControl.Selection.Start = nextLine
                                    _textControl.Selection.Length = tcText.Length
                                    _textControl.Refresh()
                                    _textControl.Selection.ParagraphFormat = tcFormatLevel1

                                    ' A numbered top-level first exception whose Code is OM is
                                    ' bolded as well; SelectAll covers it because it is the only
                                    ' text so far.
                                    If tcChildNodeCodeNode.InnerText = "OM" Then
                                        _textControl.SelectAll()
                                        _textControl.Selection.Bold = True
                                    End If

                                Case 1
                                    _textControl.Text = Chr(alpha) + "." + vbTab + tcChildNodeTextNode.InnerText.Trim + vbNewLine
                                    'set the list tabulator to the left indent of the list
                                    'the "tabStops" is a List(Of Integer) and holds the tab stops in twips
                                    Dim tcFormatLevel1 As New ParagraphFormat
                                    _textControl.ParagraphFormat.TabPositions = tabStops.ToArray
                                    'the "[#]" is replaced with the number from the upper level item
                                    tcFormatLevel1.HangingIndent = tabStops(1)
                                    'apply indent and tab stops
                                    _textControl.ParagraphFormat = tcFormatLevel1
                                    If tcChildNodeCodeNode.InnerText = "OM" Then
                                        _textControl.SelectAll()
                                        _textControl.Selection.Bold = True
                                    End If

                                    alpha = alpha + 1
                                    roman = 1
                                    alphaLower = 97
                                    alphaUpper = 65
                                Case 2
                                    _textControl.Text = NumberToRoman(roman) + "." + vbTab + tcChildNodeTextNode.InnerText.Trim + vbNewLine
                                    'set the list tabulator to the left indent of the list
                                    'the "tabStops" is a List(Of Integer) and holds the tab stops in twips
                                    Dim tcFormatLevel2 As New ParagraphFormat
                                    _textControl.ParagraphFormat.TabPositions = tabStops.ToArray
                                    'the "[#]" is replaced with the number from the upper level item
                                    tcFormatLevel2.HangingIndent = tabStops(2)
                                    'apply indent and tab stops
                                    _textControl.ParagraphFormat = tcFormatLevel2
                                    If tcChildNodeCodeNode.InnerText = "OM" Then
                                        _textControl.SelectAll()
                                        _textControl.Selection.Bold = True
                                    End If

                                    roman = roman + 1
                                    alphaLower = 97
                                    alphaUpper = 65
                                Case 3
                                    _textControl.Text = Chr(alphaLower) + "." + vbTab + tcChildNodeTextNode.InnerText.Trim + vbNewLine
                                    'set the list tabulator to the left indent of the list
                                    'the "tabStops" is a List(Of Integer) and holds the tab stops in twips
                                    Dim tcFormatLevel3 As New ParagraphFormat
                                    _textControl.ParagraphFormat.TabPositions = tabStops.ToArray
                                    'the "[#]" is replaced with the number from the upper level item
                                    tcFormatLevel3.HangingIndent = tabStops(3)
                                    'apply indent and tab stops
                                    _textControl.ParagraphFormat = tcFormatLevel3
                                    If tcChildNodeCodeNode.InnerText = "OM" Then
                                        _textControl.SelectAll()
                                        _textControl.Selection.Bold = True
                                    End If

                                    alphaLower = alphaLower + 1
                                    alphaUpper = 65
                                Case 4
                                    _textControl.Text = Chr(alphaUpper) + "." + vbTab + tcChildNodeTextNode.InnerText.Trim + vbNewLine
                                    'set the list tabulator to the left indent of the list
                                    'the "tabStops" is a List(Of Integer) and holds the tab stops in twips
                                    Dim tcFormatLevel4 As New ParagraphFormat
                                    _textControl.ParagraphFormat.TabPositions = tabStops.ToArray
                                    'the "[#]" is replaced with the number from the upper level item
                                    tcFormatLevel4.HangingIndent = tabStops(4)
                                    'apply indent and tab stops
                                    _textControl.ParagraphFormat = tcFormatLevel4
                                    If tcChildNodeCodeNode.InnerText = "OM" Then
                                        _textControl.SelectAll()
                                        _textControl.Selection.Bold = True
                                    End If

                                    alphaUpper = alphaUpper + 1
                            End Select
                        Else
                            If tcChildNodeIndentLevel = 0 Then
                                _textControl.Text = tcChildNodeTextNode.InnerText.Trim + vbNewLine
                            Else
                                _textControl.Text = tcChildNodeTextNode.InnerText.Trim + vbNewLine
                                Dim format As New ParagraphFormat
                                'set the list tabulator to the left indent of the item
                                'the "tabStops" is a List(Of Integer) and holds the tab stops in twips
                                _textControl.ParagraphFormat.TabPositions = tabStops.ToArray
                                format.HangingIndent = tabStops(tcChildNodeIndentLevel)
                                'apply indent and tab stops
                                _textControl.ParagraphFormat = format

                                If tcChildNodeCodeNode.InnerText = "OM" Then
                                    _textControl.SelectAll()
                                    _textControl.Selection.Bold = True
                                End If

                            End If

                        End If
                    Else
                        ' Split on the carriage return only, as in the requirements pass, so parts
                        ' after the first keep their leading LF.
                        Dim tcTextNodeParts As String() = tcChildNodeTextNode.InnerText.Trim.Split(CType(vbNewLine, Char))
                        If tcChildNodeIsNumbered Then
                            For tcLinePartCount As Integer = 0 To tcTextNodeParts.Count - 1
                                'add selection
                                Dim tcSelection As New Selection(_textControl.Text.Length, 0)

                                Dim tcParagraph As New ParagraphFormat
                                'set the list tabulator to the left indent of the list
                                'the "tabStops" is a List(Of Integer) and holds the tab stops in twips
                                tcParagraph.TabPositions = tabStops.ToArray
                                'the "[#]" is replaced with the number from the upper level item
                                If tcChildNodeIsNumbered Then
                                    If tcChildNodeIndentLevel <> 0 Then
                                        tcParagraph.LeftIndent = tabStops(tcChildNodeIndentLevel - 1)
                                    End If
                                    tcParagraph.HangingIndent = tabStops(0)
                                Else
                                    tcParagraph.LeftIndent = tabStops(tcChildNodeIndentLevel)
                                    tcParagraph.HangingIndent = 0
                                End If
                                'apply paragraph to selection
                                tcSelection.ParagraphFormat = tcParagraph

                                Dim tcText As String = String.Empty
                                Select Case tcChildNodeIndentLevel
                                    Case 0
                                        If tcChildNodeIsNumbered Then
                                            ' A numbered level 0 exception resets every deeper
                                            ' counter, so lettering under each top-level exception
                                            ' starts again at A.
                                            tcText = "[#]" + vbTab + tcTextNodeParts(tcLinePartCount)
                                            tcChildNodeIsNumbered = False
                                            alpha = 65
                                            roman = 1
                                            alphaLower = 97
                                            alphaUpper = 65
                                        Else
                                            tcText = tcTextNodeParts(tcLinePartCount)
                                        End If
                                    Case 1
                                        If tcChildNodeIsNumbered Then
                                            tcText = Chr(alpha) + "." + vbTab + tcTextNodeParts(tcLinePartCount)
                                            tcChildNodeIsNumbered = False
                                            alpha = alpha + 1
                                            roman = 1
                                            alphaLower = 97
                                            alphaUpper = 65
                                        Else
                                            tcText = tcTextNodeParts(tcLinePartCount)
                                        End If
                                    Case 2
                                        If tcChildNodeIsNumbered Then
                                            tcText = NumberToRoman(roman) + "." + vbTab + tcTextNodeParts(tcLinePartCount)
                                            tcChildNodeIsNumbered = False
                                            roman = roman + 1
                                            alphaLower = 97
                                            alphaUpper = 65
                                        Else
                                            tcText = tcTextNodeParts(tcLinePartCount)
                                        End If
                                    Case 3
                                        If tcChildNodeIsNumbered Then
                                            tcText = Chr(alphaLower) + "." + vbTab + tcTextNodeParts(tcLinePartCount)
                                            tcChildNodeIsNumbered = False
                                            alphaLower = alphaLower + 1
                                            alphaUpper = 65
                                        Else
                                            tcText = tcTextNodeParts(tcLinePartCount)
                                        End If
                                    Case 4
                                        If tcChildNodeIsNumbered Then
                                            tcText = Chr(alphaUpper) + "." + vbTab + tcTextNodeParts(tcLinePartCount)
                                            tcChildNodeIsNumbered = False
                                            alphaUpper = alphaUpper + 1
                                        Else
                                            tcText = tcTextNodeParts(tcLinePartCount)
                                        End If
                                End Select
                                ' A lone LF part marks an empty line and is skipped.
                                If tcText = vbLf Then
                                    Continue For
                                End If

                                If tcLinePartCount = tcTextNodeParts.Count - 1 Then
                                    tcSelection.Text = tcText + vbNewLine & vbNewLine
                                Else
                                    tcSelection.Text = tcText + vbNewLine
                                End If

                                If tcChildNodeCodeNode.InnerText = "OM" Then
                                    tcSelection.Bold = True
                                Else
                                    tcSelection.Bold = False
                                End If

                                _textControl.Selection = tcSelection
                            Next
                        Else
                            For tcLinePartCount As Integer = 0 To tcTextNodeParts.Count - 1
                                'add selection
                                Dim tcSelection As New Selection(_textControl.Text.Length, 0)

                                Dim tcParagraph As New ParagraphFormat
                                'set the list tabulator to the left indent of the list
                                'the "tabStops" is a List(Of Integer) and holds the tab stops in twips
                                tcParagraph.TabPositions = tabStops.ToArray
                                If tcChildNodeIndentLevel <> 0 Then
                                    tcParagraph.LeftIndent = tabStops(tcChildNodeIndentLevel - 1)
                                End If
                                tcParagraph.HangingIndent = 0
                                'apply paragraph to selection
                                tcSelection.ParagraphFormat = tcParagraph

                                ' The last part gets a trailing blank line; earlier parts are
                                ' written without a newline of their own.
                                If tcLinePartCount = tcTextNodeParts.Count - 1 Then
                                    tcSelection.Text = tcTextNodeParts(tcLinePartCount) + vbNewLine & vbNewLine
                                Else
                                    tcSelection.Text = tcTextNodeParts(tcLinePartCount)
                                End If

                                If tcChildNodeCodeNode.InnerText = "OM" Then
                                    tcSelection.Bold = True
                                Else
                                    tcSelection.Bold = False
                                End If

                                _textControl.Selection = tcSelection
                            Next

                        End If

                    End If
                Next


                ' Font name and size are applied again over the whole exceptions text before it is
                ' saved.
                _textControl.SelectAll()
                _textControl.Selection.FontName = fontName
                _textControl.Selection.FontSize = CType(fontSize, Integer) * 20

                ' Stored in the exceptions member in TX Text Control XML format.
                _textControl.Save(exceptions, StringStreamType.XMLFormat)

                'Vestings
                Dim responseXMLVestingsNode = responseXML.DocumentElement.SelectSingleNode("/ns0:CloserChoiceUpdateOrderRequest/Vestings/StandardTextItem/Text", nm)
                If Not responseXMLVestingsNode Is Nothing Then
                    ' The response text is trimmed for the comparison, but the row keeps the
                    ' untrimmed text as its new value.
                    If Not String.Equals(responseXMLVestingsNode.InnerText.Trim, ccFile.CCMaster.TITLEVEST, StringComparison.CurrentCultureIgnoreCase) Then
                        difference = New DataDifferences
                        difference.Code = "VESTINGS"
                        difference.Name = "VESTINGS"
                        difference.NewValue = responseXMLVestingsNode.InnerText
                        difference.CurrentValue = ccFile.CCMaster.TITLEVEST
                        difference.Description = "Title Vested"
                        differences.Add(difference)
                    End If
                End If

                ' Stored buyers sorted by BSORDER are paired with the response buyers by position:
                ' the first response buyer against the lowest BSORDER, and so on.
                tcBSs = (From bs In ccFile.BSInfo Where bs.BSFLAG = "B" Order By bs.BSORDER Select bs).ToList
                ' Corporate rows with flag B, sorted by CORPORDER; at the same position, their
                ' CORPNAME takes the place of the BSINFO name.
                tcSLs = (From bs In ccFile.Bscorp Where bs.CORPFLAG = "B" Order By bs.CORPORDER Select bs).ToList

                ' A response buyer beyond the stored count is compared with an empty name, so it
                ' shows as a row with an empty current value. Stored buyers beyond the response
                ' count are not compared.
                For i As Integer = 0 To buyers.Count - 1
                    Dim tcName As String = String.Empty
                    Dim tcCurrentOneName As String = String.Empty

                    ' Example: with three stored buyers and one stored corporate buyer, the
                    ' current name is CORPNAME at position 0 and BSNAME at positions 1 and 2.
                    If i <= tcBSs.Count - 1 Then
                        tcName = tcBSs(i).BSNAME
                        tcCurrentOneName = tcBSs(i).BSNAME
                        If tcSLs IsNot Nothing AndAlso i <= tcSLs.Count - 1 Then
                            tcName = tcSLs(i).CORPNAME
                            tcCurrentOneName = tcSLs(i).CORPNAME
                        End If
                    End If
                    ' A response CorporateName takes priority: it is compared on its own, and the
                    ' first, middle and last names are then ignored.
                    If buyers(i).BSNAME <> String.Empty Then
                        If Not String.Equals(tcCurrentOneName, buyers(i).BSNAME, StringComparison.CurrentCultureIgnoreCase) Then
                            difference = New DataDifferences
                            ' Code and Name carry the one-based position, so the second buyer
                            ' gives Buyer2 with the description "Buyer 2".
                            difference.Code = "Buyer" + (i + 1).ToString
                            difference.Name = "Buyer" + (i + 1).ToString
                            difference.NewValue = buyers(i).BSNAME
                            difference.CurrentValue = tcCurrentOneName
                            difference.Description = "Buyer " + (i + 1).ToString
                            differences.Add(difference)
                        End If

                    Else
                        ' Personal names are rebuilt as first and middle trimmed, then a space and
                        ' the last name. First "Ann", middle "" and last "Lee" give "Ann Lee";
                        ' only the first-and-middle part is trimmed.
                        Dim responseBuyer As String = (buyers(i).BSFIRST + " " + buyers(i).BSMIDDLE).Trim
                        responseBuyer = responseBuyer + " " + buyers(i).BSLASTNAME

                        If Not String.Equals(tcName, responseBuyer, StringComparison.CurrentCultureIgnoreCase) Then
                            difference = New DataDifferences
                            difference.Code = "Buyer" + (i + 1).ToString
                            difference.Name = "Buyer" + (i + 1).ToString
                            difference.NewValue = responseBuyer
                            difference.CurrentValue = tcName
                            difference.Description = "Buyer " + (i + 1).ToString
                            differences.Add(difference)
                        End If
                    End If
                Next

                ' Sellers are paired the same way, with flag S on both stored lists.
                tcBSs = (From bs In ccFile.BSInfo Where bs.BSFLAG = "S" Order By bs.BSORDER Select bs).ToList
                tcSLs = (From bs In ccFile.Bscorp Where bs.CORPFLAG = "S" Order By bs.CORPORDER Select bs).ToList

                ' Sellers follow the buyer rules: the corporate name first, else the rebuilt
                ' personal name, with rows named Seller1, Seller2 and so on.
                For i As Integer = 0 To sellers.Count - 1
                    Dim tcName As String = String.Empty
                    Dim tcCurrentOneName As String = String.Empty

                    If i <= tcBSs.Count - 1 Then
                        tcName = tcBSs(i).BSNAME
                        tcCurrentOneName = tcBSs(i).BSNAME
                        If tcSLs IsNot Nothing AndAlso i <= tcSLs.Count - 1 Then
                            tcName = tcSLs(i).CORPNAME
                            tcCurrentOneName = tcSLs(i).CORPNAME
                        End If
                    End If
                    If sellers(i).BSNAME <> String.Empty Then
                        If Not String.Equals(tcCurrentOneName, sellers(i).BSNAME, StringComparison.CurrentCultureIgnoreCase) Then
                            difference = New DataDifferences
                            difference.Code = "Seller" + (i + 1).ToString
                            difference.Name = "Seller" + (i + 1).ToString
                            difference.NewValue = sellers(i).BSNAME
                            difference.CurrentValue = tcCurrentOneName
                            difference.Description = "Seller " + (i + 1).ToString
                            differences.Add(difference)
                        End If

                    Else
                        Dim responseSeller As String = (sellers(i).BSFIRST + " " + sellers(i).BSMIDDLE).Trim
                        responseSeller = responseSeller + " " + sellers(i).BSLASTNAME

                        If Not String.Equals(tcName, responseSeller, StringComparison.CurrentCultureIgnoreCase) Then
                            difference = New DataDifferences
                            difference.Code = "Seller" + (i + 1).ToString
                            difference.Name = "Seller" + (i + 1).ToString
                            difference.NewValue = responseSeller
                            difference.CurrentValue = tcName
                            difference.Description = "Seller " + (i + 1).ToString
                            differences.Add(difference)
                        End If
                    End If
                Next

                'get properties
                For i As Integer = 0 To props.Count - 1
                    ' Response properties are paired with stored ones by position; a response
                    ' property with no stored counterpart produces no rows.
                    If i <= ccFile.Property.Count - 1 Then
                        'county
                        If Not String.Equals(ccFile.Property(i).PROPCOUNTY, props(i).PROPCOUNTY, StringComparison.CurrentCultureIgnoreCase) Then
                            ' Codes follow Property, the one-based position and the field, so the
                            ' first property's parcel is Property1ParcelId. Each field is compared
                            ' on its own, so one property can yield many rows.
                            difference = New DataDifferences
                            difference.Code = "Property" + (i + 1).ToString + "County"
                            difference.Name = "Property" + (i + 1).ToString + "County"
                            difference.NewValue = props(i).PROPCOUNTY
                            difference.CurrentValue = ccFile.Property(i).PROPCOUNTY
                            difference.Description = "Property " + (i + 1).ToString + " County"
                            differences.Add(difference)
                        End If
                        'parcelID
                        If Not String.Equals(ccFile.Property(i).PARCELID, props(i).PARCELID, StringComparison.CurrentCultureIgnoreCase) Then
                            difference = New DataDifferences
                            difference.Code = "Property" + (i + 1).ToString + "ParcelId"
                            difference.Name = "Property" + (i + 1).ToString + "ParcelId"
                            difference.NewValue = props(i).PARCELID
                            difference.CurrentValue = ccFile.Property(i).PARCELID
                            difference.Description = "Property " + (i + 1).ToString + " Parcel Id"
                            differences.Add(difference)
                        End If
                        'Street
                        If Not String.Equals(ccFile.Property(i).PROPSTREET, props(i).PROPSTREET, StringComparison.CurrentCultureIgnoreCase) Then
                            ' The street joined from number and name during parsing is compared as
                            ' a whole with the stored PROPSTREET.
                            difference = New DataDifferences
                            difference.Code = "Property" + (i + 1).ToString + "Street"
                            difference.Name = "Property" + (i + 1).ToString + "Street"
                            difference.NewValue = props(i).PROPSTREET
                            difference.CurrentValue = ccFile.Property(i).PROPSTREET
                            difference.Description = "Property " + (i + 1).ToString + " Street"
                            differences.Add(difference)
                        End If
                        'City
                        If Not String.Equals(ccFile.Property(i).PROPCITY, props(i).PROPCITY, StringComparison.CurrentCultureIgnoreCase) Then
                            difference = New DataDifferences
                            difference.Code = "Property" + (i + 1).ToString + "City"
                            difference.Name = "Property" + (i + 1).ToString + "City"
                            difference.NewValue = props(i).PROPCITY
                            difference.CurrentValue = ccFile.Property(i).PROPCITY
                            difference.Description = "Property " + (i + 1).ToString + " City"
                            differences.Add(difference)
                        End If
                        'State
                        If Not String.Equals(ccFile.Property(i).PROPSTATE, props(i).PROPSTATE, StringComparison.CurrentCultureIgnoreCase) Then
                            ' The comparison uses the value StateInitialsToName produced during
                            ' parsing, so a stored PROPSTATE matches only when it is in that same
                            ' form.
                            difference = New DataDifferences
                            difference.Code = "Property" + (i + 1).ToString + "State"
                            difference.Name = "Property" + (i + 1).ToString + "State"
                            difference.NewValue = props(i).PROPSTATE
                            difference.CurrentValue = ccFile.Property(i).PROPSTATE
                            difference.Description = "Property " + (i + 1).ToString + " State"
                            differences.Add(difference)
                        End If
                        'Zip
                        If Not String.Equals(ccFile.Property(i).PROPZIP, props(i).PROPZIP, StringComparison.CurrentCultureIgnoreCase) Then
                            difference = New DataDifferences
                            difference.Code = "Property" + (i + 1).ToString + "Zip"
                            difference.Name = "Property" + (i + 1).ToString + "Zip"
                            difference.NewValue = props(i).PROPZIP
                            difference.CurrentValue = ccFile.Property(i).PROPZIP
                            difference.Description = "Property " + (i + 1).ToString + " Zip"
                            differences.Add(difference)
                        End If
                        'Book
                        If Not String.Equals(ccFile.Property(i).BOOKNO, props(i).BOOKNO, StringComparison.CurrentCultureIgnoreCase) Then
                            difference = New DataDifferences
                            difference.Code = "Property" + (i + 1).ToString + "Book"
                            difference.Name = "Property" + (i + 1).ToString + "Book"
                            difference.NewValue = props(i).BOOKNO
                            difference.CurrentValue = ccFile.Property(i).BOOKNO
                            difference.Description = "Property " + (i + 1).ToString + " Book"
                            differences.Add(difference)
                        End If
                        'Page
                        If Not String.Equals(ccFile.Property(i).PAGENO, props(i).PAGENO, StringComparison.CurrentCultureIgnoreCase) Then
                            difference = New DataDifferences
                            difference.Code = "Property" + (i + 1).ToString + "Page"
                            difference.Name = "Property" + (i + 1).ToString + "Page"
                            difference.NewValue = props(i).PAGENO
                            difference.CurrentValue = ccFile.Property(i).PAGENO
                            difference.Description = "Property " + (i + 1).ToString + " Page"
                            differences.Add(difference)
                        End If
                        'Lot
                        If Not String.Equals(ccFile.Property(i).LOTNO, props(i).LOTNO, StringComparison.CurrentCultureIgnoreCase) Then
                            difference = New DataDifferences
                            difference.Code = "Property" + (i + 1).ToString + "Lot"
                            difference.Name = "Property" + (i + 1).ToString + "Lot"
                            difference.NewValue = props(i).LOTNO
                            difference.CurrentValue = ccFile.Property(i).LOTNO
                            difference.Description = "Property " + (i + 1).ToString + " Lot"
                            differences.Add(difference)
                        End If
                        'Block
                        If Not String.Equals(ccFile.Property(i).BLOCKNO, props(i).BLOCKNO, StringComparison.CurrentCultureIgnoreCase) Then
                            difference = New DataDifferences
                            difference.Code = "Property" + (i + 1).ToString + "Block"
                            difference.Name = "Property" + (i + 1).ToString + "Block"
                            difference.NewValue = props(i).BLOCKNO
                            difference.CurrentValue = ccFile.Property(i).BLOCKNO
                            difference.Description = "Property " + (i + 1).ToString + " Block"
                            differences.Add(difference)
                        End If
                        'Unit
                        If Not String.Equals(ccFile.Property(i).UNITNO, props(i).UNITNO, StringComparison.CurrentCultureIgnoreCase) Then
                            difference = New DataDifferences
                            difference.Code = "Property" + (i + 1).ToString + "Unit"
                            difference.Name = "Property" + (i + 1).ToString + "Unit"
                            difference.NewValue = props(i).UNITNO
                            difference.CurrentValue = ccFile.Property(i).UNITNO
                            difference.Description = "Property " + (i + 1).ToString + " Unit"
                            differences.Add(difference)
                        End If
                        'LandLot
                        If Not String.Equals(ccFile.Property(i).LANDLOT, props(i).LANDLOT, StringComparison.CurrentCultureIgnoreCase) Then
                            ' On the response side, LANDLOT holds the value parsed from the Range
                            ' element.
                            difference = New DataDifferences
                            difference.Code = "Property" + (i + 1).ToString + "LandLot"
                            difference.Name = "Property" + (i + 1).ToString + "LandLot"
                            difference.NewValue = props(i).LANDLOT
                            difference.CurrentValue = ccFile.Property(i).LANDLOT
                            difference.Description = "Property " + (i + 1).ToString + " LandLot"
                            differences.Add(difference)
                        End If
                        'Section
                        If Not String.Equals(ccFile.Property(i).SECTION, props(i).SECTION, StringComparison.CurrentCultureIgnoreCase) Then
                            difference = New DataDifferences
                            difference.Code = "Property" + (i + 1).ToString + "Section"
                            difference.Name = "Property" + (i + 1).ToString + "Section"
                            difference.NewValue = props(i).SECTION
                            difference.CurrentValue = ccFile.Property(i).SECTION
                            difference.Description = "Property " + (i + 1).ToString + " Section"
                            differences.Add(difference)
                        End If
                        'Township
                        If Not String.Equals(ccFile.Property(i).PROPTWNSHP, props(i).PROPTWNSHP, StringComparison.CurrentCultureIgnoreCase) Then
                            difference = New DataDifferences
                            difference.Code = "Property" + (i + 1).ToString + "Township"
                            difference.Name = "Property" + (i + 1).ToString + "Township"
                            difference.NewValue = props(i).PROPTWNSHP
                            difference.CurrentValue = ccFile.Property(i).PROPTWNSHP
                            difference.Description = "Property " + (i + 1).ToString + " Township"
                            differences.Add(difference)
                        End If
                        'Subdivision
                        If Not String.Equals(ccFile.Property(i).SUBDCONDO, props(i).SUBDCONDO, StringComparison.CurrentCultureIgnoreCase) Then
                            difference = New DataDifferences
                            difference.Code = "Property" + (i + 1).ToString + "Subdivision"
                            difference.Name = "Property" + (i + 1).ToString + "Subdivision"
                            difference.NewValue = props(i).SUBDCONDO
                            difference.CurrentValue = ccFile.Property(i).SUBDCONDO
                            difference.Description = "Property " + (i + 1).ToString + " Subdivision"
                            differences.Add(difference)
                        End If
                    End If


                Next

                ' Parcels are looked up for the first stored property only, so ccFile.Property
                ' needs at least one entry here. With no LGL parcel yet, the legal checkbox is
                ' switched on; an existing one leaves the checkbox as it was.
                Dim doesLegalAlreadyExist = (From b In ccFile.Parcel Where b.PROPID = ccFile.Property(0).PROPIDENT AndAlso b.TYPECODE = "LGL" Select b).FirstOrDefault()
                If doesLegalAlreadyExist Is Nothing Then
                    uxLegalCheckBox.ToggleState = ToggleState.On
                End If

                ' The same variable is reused: CAR parcels decide the requirements checkbox.
                doesLegalAlreadyExist = (From b In ccFile.Parcel Where b.PROPID = ccFile.Property(0).PROPIDENT AndAlso b.TYPECODE = "CAR" Select b).FirstOrDefault()
                If doesLegalAlreadyExist Is Nothing Then
                    uxRequirementsCheckBox.ToggleState = ToggleState.On
                End If

                ' CE parcels decide the exceptions checkbox.
                doesLegalAlreadyExist = (From b In ccFile.Parcel Where b.PROPID = ccFile.Property(0).PROPIDENT AndAlso b.TYPECODE = "CE" Select b).FirstOrDefault()
                If doesLegalAlreadyExist Is Nothing Then
                    uxExceptionsCheckBox.ToggleState = ToggleState.On
                End If

                ' The grid is bound only after every comparison has run, so a failure earlier
                ' leaves it unbound even when some rows were already added to differences.
                uxLienSearchDocumentsGridView.DataSource = differences
                If differences.Count > 0 Then
                    ' With rows present, the first row is made current; with none, no current row
                    ' is set.
                    uxLienSearchDocumentsGridView.ChildRows(0).IsCurrent = True
                End If
                ' Columns are sized after binding, so the widths reflect the loaded differences.
                HelperFunctions.ResizeGridColumns(uxLienSearchDocumentsGridView)
            Catch ex As Exception
                ' Any exception inside the Try, whether from parsing, the service call, file
                ' access or the text control, is shown with its stack trace, and the form stays
                ' open.
                MessageBox.Show(ex.Message + ex.StackTrace.ToString)
            End Try
        End Using
    End Sub

End Class
