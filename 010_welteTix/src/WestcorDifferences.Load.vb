' Compares a title-search response against the file currently on record and lists each mismatch
' for the user to accept. On load, the response comes either from a ready XML string or from the
' first JSON response converted into XML under a "Westcor" root, and a copy is saved into the
' file's archive folder. Display options and the stored file record are then fetched. Each tvDTO
' element is checked against the matching record field, while parties, properties and clause texts
' are gathered into class-level lists and strings for later positional comparison. Finally the
' differences are bound to the grid, and the four section check boxes are set from the gathered
' clause text and the parcels already on file.
Imports Newtonsoft.Json
Imports Telerik.WinControls

Partial Public Class WestcorDifferences
    Inherits Telerik.WinControls.UI.RadForm

    ''' <summary>
    ''' Runs as the form loads and fills the class-level state the rest of the form works from:
    ''' differences, buyers, sellers, props, ccFile, tabStops, the font settings and the clause
    ''' strings. The order of steps matters: the comparisons need ccFile, and the check box logic
    ''' needs both the clause strings and ccFile's first property. Any exception inside the Try
    ''' block is only shown in a message box, leaving the form open with whatever had been filled
    ''' before the failure.
    ''' </summary>
    Private Sub WestcorDifferences_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim path As String = String.Empty
        Dim diff As DataDifferences = Nothing
        ' args(1) is the file number. It is trimmed here and again wherever it names files or is
        ' sent to the service. Refresh repaints the new caption before the slow work starts.
        Text = "Services Gateway - Title Search Accept Changes (WestCor) - " + args(1).Trim()
        Refresh()
        ' Leaving the Using block disposes the wait cursor, and that includes the early Exit Sub
        ' paths below.
        Using wc As New WaitCursor
            Try
                Dim doc As New Xml.XmlDocument
                ' A non-empty theXml takes priority over the received responses. It must already
                ' have a Westcor root element, or the XPath lookups below find nothing.
                If theXml <> String.Empty Then
                    doc.LoadXml(theXml)
                Else
                    ' With no responses at all, the form closes itself before any file or service
                    ' work is done.
                    If responses.Count = 0 Then
                        MessageBox.Show("No response has been received.", "No Response")
                        Close()
                        Exit Sub
                    End If

                    ' A first response with an empty TitleAgentXML closes the form the same way.
                    ' Only responses(0) is ever read; later responses are not tried.
                    If responses(0).TitleAgentXML = String.Empty Then
                        MessageBox.Show("No response has been received.", "No Response")
                        Close()
                        Exit Sub
                    End If

                    ' DeserializeXmlNode wraps the JSON in a root element named "Westcor", which
                    ' the "/Westcor/tvDTO" and "/Westcor/clauses" paths rely on. JSON arrays
                    ' become repeated sibling elements with the array's name, so each buyer,
                    ' seller or property turns into its own BUYERS, SELLERS or PROPERTIES child of
                    ' tvDTO.
                    doc = JsonConvert.DeserializeXmlNode(responses(0).TitleAgentXML, "Westcor")
                    ' Reparses the document from its own serialized markup, so this branch ends
                    ' with a document loaded from a string, just like the theXml branch.
                    doc.LoadXml(doc.InnerXml)
                End If

                ' flag stays True unless creating the archive folder is reported as failed, and it
                ' alone decides whether the XML copy is written.
                Dim flag As Boolean = True

                ' args(2) is used as a folder prefix by plain concatenation, so it must end with a
                ' backslash. The file number passes through ValidFileName both here and in the XML
                ' file name, so the folder and the file inside it share the same cleaned name.
                Dim docFolder As String = args(2) + "Archive Documents\" + HelperFunctions.ValidFileName(args(1).Trim()) + "\"

                If Not System.IO.Directory.Exists(docFolder) Then
                    ' flag is cleared only when CreateDirectory returns no folder. The rest of the
                    ' load continues either way, since only the archive copy depends on flag.
                    If System.IO.Directory.CreateDirectory(docFolder) Is Nothing Then
                        flag = False
                    End If
                End If

                'Save XML to file...
                If flag Then
                    Dim xmlFile As String = docFolder + HelperFunctions.ValidFileName(args(1).Trim()) + ".xml"
                    ' An existing archive copy is replaced. Its attributes are reset to Normal
                    ' first because File.Delete refuses a read-only file.
                    If System.IO.File.Exists(xmlFile) Then
                        System.IO.File.SetAttributes(xmlFile, System.IO.FileAttributes.Normal)
                        System.IO.File.Delete(xmlFile)
                    End If

                    ' The document is saved as it came from the response, before any comparison or
                    ' county cleanup, so the archive holds the converted data unchanged.
                    doc.Save(xmlFile)
                End If

                Dim settings As New Xml.XmlDocument
                ' Options.xml is located by uppercasing args(2), dropping its last six characters
                ' and appending "\Options.xml". When those six characters are a five-letter folder
                ' name plus its trailing backslash, the path lands in the parent folder. A missing
                ' file throws and ends the load through the Catch block.
                settings.Load(args(2).ToUpper.Substring(0, args(2).Length - 6) + "\Options.xml")
                ' If FontsMargins is absent, node is Nothing and the loop below throws. Child
                ' elements other than the three named ones are ignored, and a missing one leaves
                ' its field at its prior value.
                Dim node As Xml.XmlNode = settings.DocumentElement.SelectSingleNode("/CompanyOptions/FontsMargins")
                ' Only direct children are read. If a name repeats, the last element with that
                ' name wins.
                For Each xNode As Xml.XmlNode In node.ChildNodes
                    Select Case xNode.Name
                        Case "TextFontName"
                            fontName = xNode.InnerText
                        Case "TextFontSize"
                            fontSize = xNode.InnerText
                        Case "TextTabStops"
                            tabs = xNode.InnerText
                    End Select
                Next xNode

                Dim li As Integer = 0
                Dim tabsInTwips As Integer = 0
                ' An empty tab setting defaults to half an inch.
                If tabs = String.Empty Then tabs = ".5"

                ' tabs is a string holding inches and is converted implicitly. A twip is 1/1440
                ' inch, so ".5" gives 720. Text that is not a number throws an
                ' InvalidCastException, which is caught below.
                tabsInTwips = tabs * 1440

                ' Builds fourteen evenly spaced stops as running totals: with 720 twips they are
                ' 720, 1440, 2160 and so on up to 10080. They are appended to tabStops, which is
                ' not cleared here.
                For i = 1 To 14
                    li = li + tabsInTwips
                    tabStops.Add(li)
                Next i

                ' Fetches the full stored record for client args(0) and the trimmed file number.
                ' Every CurrentValue below comes from this ccFile.
                Using ccSvc As New ccLink.TelteNexClient
                    ccFile = ccSvc.GetFullFileInfoByClientIDAndFileNo(args(0), args(1).Trim)
                End Using

                ' Everything from here to the end of the comparisons happens only when a tvDTO
                ' element exists: the scalar checks, the clause text and the party and property
                ' comparisons. Without it no differences are found, and the clause strings keep
                ' whatever they held before.
                Dim tvNode As Xml.XmlNode = doc.DocumentElement.SelectSingleNode("/Westcor/tvDTO")
                If Not tvNode Is Nothing Then
                    ' Children are dispatched by upper-cased element name, so casing in the
                    ' response does not matter, and unmatched names are skipped. The
                    ' Console.WriteLine only traces each name.
                    For Each tvItem As Xml.XmlNode In tvNode.ChildNodes
                        Console.WriteLine(tvItem.Name.ToUpper)
                        Select Case tvItem.Name.ToUpper
                            Case "BUYERBORROWER"
                                ' Each scalar check follows one pattern. An empty Then branch
                                ' means the values agree; otherwise a DataDifferences row is
                                ' added, with Code and Name set to the response element name,
                                ' NewValue to the response text and CurrentValue to the stored
                                ' text. Here the buyer names are compared exactly and untrimmed,
                                ' so a trailing space or a change of case alone produces a row.
                                If tvItem.InnerText = ccFile.CCMaster.BNAMESJOIN Then
                                Else
                                    diff = New DataDifferences
                                    diff.Code = tvItem.Name
                                    diff.Name = tvItem.Name
                                    diff.NewValue = tvItem.InnerText
                                    diff.CurrentValue = ccFile.CCMaster.BNAMESJOIN
                                    diff.Description = "Buyer Names Joined"
                                    differences.Add(diff)
                                End If
                            Case "OWNERSELLER"
                                ' Seller names are not compared on a refinance. Otherwise the
                                ' response text is trimmed but the stored text is not, and the
                                ' comparison is case-sensitive.
                                If ccFile.CCMaster.REFINANCE = True Then
                                Else
                                    If tvItem.InnerText.Trim = ccFile.CCMaster.SNAMESJOIN Then
                                    Else
                                        diff = New DataDifferences
                                        diff.Code = tvItem.Name
                                        diff.Name = tvItem.Name
                                        diff.NewValue = tvItem.InnerText
                                        diff.CurrentValue = ccFile.CCMaster.SNAMESJOIN
                                        diff.Description = "Seller Names Joined"
                                        differences.Add(diff)
                                    End If
                                End If
                            Case "MORTGAGEAMOUNT"
                                ' When the record has no loan amount, this field is skipped
                                ' whatever the response holds.
                                If ccFile.CCMaster.LOANAMOUNT Is Nothing Then
                                Else
                                    Dim mtgAmt As String = String.Empty
                                    If Not tvItem.InnerText = String.Empty Then
                                        ' Both sides go through "{0:#.00}", so the comparison is
                                        ' between two-decimal strings. For example, 250000 and
                                        ' 250000.00 both become "250000.00", and zero becomes
                                        ' ".00" because # prints no leading digit. An empty
                                        ' response leaves mtgAmt empty, which cannot equal the
                                        ' formatted stored amount, so it is reported. Non-numeric
                                        ' text makes CDec throw and aborts the rest of the load.
                                        mtgAmt = String.Format("{0:#.00}", CDec(tvItem.InnerText))
                                    End If

                                    If mtgAmt = String.Format("{0:#.00}", CDec(ccFile.CCMaster.LOANAMOUNT)) Then
                                    Else
                                        diff = New DataDifferences
                                        diff.Code = tvItem.Name
                                        diff.Name = tvItem.Name
                                        diff.NewValue = mtgAmt
                                        diff.CurrentValue = String.Format("{0:#.00}", CDec(ccFile.CCMaster.LOANAMOUNT))
                                        diff.Description = "Loan Amount"
                                        differences.Add(diff)
                                    End If
                                End If
                            Case "PURCHASEPRICE"
                                If ccFile.CCMaster.SALESPRICE Is Nothing Then
                                Else
                                    Dim salesPrice As String = String.Empty
                                    If Not tvItem.InnerText = String.Empty Then
                                        salesPrice = String.Format("{0:#.00}", CDec(tvItem.InnerText))
                                    End If

                                    ' Uses the same two-decimal approach as the loan amount,
                                    ' except that the stored price is passed to String.Format
                                    ' directly instead of through CDec.
                                    If salesPrice = String.Format("{0:#.00}", ccFile.CCMaster.SALESPRICE) Then
                                    Else
                                        diff = New DataDifferences
                                        diff.Code = tvItem.Name
                                        diff.Name = tvItem.Name
                                        diff.NewValue = salesPrice
                                        diff.CurrentValue = String.Format("{0:#.00}", ccFile.CCMaster.SALESPRICE)
                                        diff.Description = "Sales Price"
                                        differences.Add(diff)
                                    End If
                                End If
                            ' Both element names are checked against the same stored COMMITNO, so
                            ' a response carrying both can add two rows that differ only in Code
                            ' and Name. The check trims the response value and ignores case.
                            Case "COMMITNO", "PLANTFILENUMBER"
                                If String.Equals(tvItem.InnerText.Trim, ccFile.TiCommit.COMMITNO, StringComparison.CurrentCultureIgnoreCase) Then
                                Else
                                    diff = New DataDifferences
                                    diff.Code = tvItem.Name
                                    diff.Name = tvItem.Name
                                    diff.NewValue = tvItem.InnerText
                                    diff.CurrentValue = ccFile.TiCommit.COMMITNO
                                    diff.Description = "Commitment Number"
                                    differences.Add(diff)
                                End If
                            ' Both dates are rebuilt as "MM/dd/yyyy HH:mm:ss" strings so they
                            ' compare as text. With no stored EFFDATE, effDate stays empty, and
                            ' any non-empty response date is reported.
                            Case "COMMITMENTEFFECTIVEDATE"
                                Dim xeffDate As String = String.Empty
                                Dim effDate As String = String.Empty
                                If Not ccFile.TiCommit.EFFDATE Is Nothing Then
                                    Dim tEffDate As Date = ccFile.TiCommit.EFFDATE
                                    xeffDate = tEffDate.ToString("MM/dd/yyyy")
                                    Dim tTime As String = String.Empty
                                    ' A missing EFFTIME leaves tTime empty. It is then padded to
                                    ' "000000", so the stored date is compared at midnight.
                                    If Not ccFile.TiCommit.EFFTIME Is Nothing Then
                                        tTime = ccFile.TiCommit.EFFTIME.ToString()
                                    End If
                                    ' An EFFTIME of -1 keeps only the "MM/dd/yyyy" date part, with
                                    ' no time appended.
                                    If tTime = "-1" Then
                                        effDate = xeffDate
                                    Else
                                        If tTime.Length < 6 Then tTime = tTime.PadLeft(6, "0"c)
                                        tTime = Mid(tTime, 1, 2) + ":" + Mid(tTime, 3, 2) + ":" + Mid(tTime, 5)
                                        ' EFFTIME holds the time as HHMMSS digits. Leading zeros
                                        ' are restored to six digits before splitting, so
                                        ' 93000 becomes "093000" and then "09:30:00", which is
                                        ' joined to the date and parsed.
                                        tEffDate = Date.Parse(xeffDate + " " + tTime, Globalization.CultureInfo.InvariantCulture)
                                        effDate = tEffDate.ToString("MM/dd/yyyy HH:mm:ss")
                                    End If
                                End If

                                Dim newDate As String = String.Empty
                                If Not tvItem.InnerText = String.Empty Then
                                    ' The response date is parsed by CDate and reformatted with
                                    ' the same pattern as the stored one. Unparseable text throws
                                    ' and ends the load through the Catch block.
                                    Dim nDate As Date = CDate("#" + tvItem.InnerText + "#")
                                    newDate = nDate.ToString("MM/dd/yyyy HH:mm:ss")
                                End If

                                ' Compared as plain strings, ignoring case. When there is no
                                ' stored date and no response text, both sides are empty and no
                                ' row is added.
                                If String.Equals(effDate, newDate, StringComparison.CurrentCultureIgnoreCase) Then
                                Else
                                    diff = New DataDifferences
                                    diff.Code = tvItem.Name
                                    diff.Name = tvItem.Name
                                    diff.NewValue = newDate
                                    diff.CurrentValue = effDate
                                    diff.Description = "Commitment Effective Date"
                                    differences.Add(diff)
                                End If
                            Case "ESTATE"
                                ' Not binds more loosely than =, so this reads Not (REFINANCE =
                                ' True). A purchase compares against the lender record's estate
                                ' type, and a refinance against the owner record's. Both
                                ' comparisons ignore case and do not trim.
                                If Not ccFile.CCMaster.REFINANCE = True Then
                                    If String.Equals(tvItem.InnerText, ccFile.TiLender.ESTATETYP, StringComparison.CurrentCultureIgnoreCase) Then
                                    Else
                                        diff = New DataDifferences
                                        diff.Code = tvItem.Name
                                        diff.Name = tvItem.Name
                                        diff.NewValue = tvItem.InnerText
                                        diff.CurrentValue = ccFile.TiLender.ESTATETYP
                                        diff.Description = "Estate Type"
                                        differences.Add(diff)
                                    End If
                                Else
                                    If String.Equals(tvItem.InnerText, ccFile.TiOwner.ESTATETYP, StringComparison.CurrentCultureIgnoreCase) Then
                                    Else
                                        diff = New DataDifferences
                                        diff.Code = tvItem.Name
                                        diff.Name = tvItem.Name
                                        diff.NewValue = tvItem.InnerText
                                        diff.CurrentValue = ccFile.TiOwner.ESTATETYP
                                        diff.Description = "Estate Type"
                                        differences.Add(diff)
                                    End If
                                End If
                            Case "TITLEVESTED"
                                ' Vesting is trimmed on the response side only and compared
                                ' without regard to case.
                                If String.Equals(tvItem.InnerText.Trim, ccFile.CCMaster.TITLEVEST, StringComparison.CurrentCultureIgnoreCase) Then
                                Else
                                    diff = New DataDifferences
                                    diff.Code = tvItem.Name
                                    diff.Name = tvItem.Name
                                    diff.NewValue = tvItem.InnerText
                                    diff.CurrentValue = ccFile.CCMaster.TITLEVEST
                                    diff.Description = "Title Vested"
                                    differences.Add(diff)
                                End If
                            Case "SELLERS"
                                ' On a refinance no seller entries are gathered, so the seller
                                ' comparison further down has nothing to check.
                                If ccFile.CCMaster.REFINANCE = True Then
                                Else
                                    ' Each SELLERS element is one party. Its children fill a new
                                    ' BSINFO flagged "S", and children with other names are
                                    ' ignored. Parties are kept in document order, not sorted by
                                    ' SEQUENCE.
                                    Dim seller As New ccLink.BSINFO
                                    seller.BSFLAG = "S"
                                    For Each mNode As Xml.XmlNode In tvItem.ChildNodes
                                        Select Case mNode.Name.ToUpper
                                            Case "LAST"
                                                seller.BSLASTNAME = mNode.InnerText
                                            Case "FIRST"
                                                seller.BSFIRST = mNode.InnerText
                                            Case "MIDDLE"
                                                seller.BSMIDDLE = mNode.InnerText
                                            Case "COMPANYNAME"
                                                seller.BSNAME = mNode.InnerText
                                            Case "JOININGPHRASE"
                                                seller.BSJOINING = mNode.InnerText
                                            Case "SEQUENCE"
                                                ' SEQUENCE must be an integer string; CInt throws
                                                ' otherwise and aborts the load.
                                                seller.BSORDER = CInt(mNode.InnerText)
                                        End Select
                                    Next mNode
                                    sellers.Add(seller)
                                End If
                            Case "BUYERS"
                                ' Buyers are gathered for every file, refinance or not, the same
                                ' way as sellers but flagged "B".
                                Dim buyer As New ccLink.BSINFO
                                buyer.BSFLAG = "B"
                                For Each mNode As Xml.XmlNode In tvItem.ChildNodes
                                    Select Case mNode.Name.ToUpper
                                        Case "LAST"
                                            buyer.BSLASTNAME = mNode.InnerText
                                        Case "FIRST"
                                            buyer.BSFIRST = mNode.InnerText
                                        Case "MIDDLE"
                                            buyer.BSMIDDLE = mNode.InnerText
                                        Case "COMPANYNAME"
                                            buyer.BSNAME = mNode.InnerText
                                        Case "JOININGPHRASE"
                                            buyer.BSJOINING = mNode.InnerText
                                        Case "SEQUENCE"
                                            buyer.BSORDER = CInt(mNode.InnerText)
                                    End Select
                                Next mNode
                                buyers.Add(buyer)
                            Case "PROPERTIES"
                                ' Each PROPERTIES element becomes one PROPERTY in props. The
                                ' county is stored as received here and loses the word "County"
                                ' only later, during comparison.
                                Dim prop As New ccLink.PROPERTY
                                For Each mNode As Xml.XmlNode In tvItem.ChildNodes
                                    Select Case mNode.Name.ToUpper
                                        Case "COUNTYNAME"
                                            prop.PROPCOUNTY = mNode.InnerText
                                        Case "PARCELID"
                                            prop.PARCELID = mNode.InnerText
                                        Case "SHORTLEGAL"
                                            prop.SHORTLEGAL = mNode.InnerText
                                        Case "STREETADDRESS"
                                            prop.PROPSTREET = mNode.InnerText
                                        Case "CITY"
                                            prop.PROPCITY = mNode.InnerText
                                        Case "STATE"
                                            prop.PROPSTATE = mNode.InnerText
                                        Case "ZIP"
                                            prop.PROPZIP = mNode.InnerText
                                        Case "BOOKNUMBER"
                                            prop.BOOKNO = mNode.InnerText
                                        Case "PAGENUMBER"
                                            prop.PAGENO = mNode.InnerText
                                        Case "LOT"
                                            prop.LOTNO = mNode.InnerText
                                        Case "BLOCK"
                                            prop.BLOCKNO = mNode.InnerText
                                        Case "UNITNUMBER"
                                            prop.UNITNO = mNode.InnerText
                                        Case "LANDLOT"
                                            prop.LANDLOT = mNode.InnerText
                                        Case "DISTRICT"
                                            prop.DISTRICT = mNode.InnerText
                                        Case "SECTION"
                                            prop.SECTION = mNode.InnerText
                                        Case "TOWNSHIP"
                                            prop.PROPTWNSHP = mNode.InnerText
                                        Case "RANGE"
                                        Case "SUBDIVISIONCONDO"
                                            prop.SUBDCONDO = mNode.InnerText
                                    End Select
                                Next mNode
                                ' props, like buyers and sellers, are appended in document order
                                ' and later paired by index with the stored rows.
                                props.Add(prop)
                        End Select
                    Next tvItem
                    ' Clause text is read only inside the tvDTO check, so a response with clauses
                    ' but no tvDTO leaves all five clause strings untouched.
                    Dim clauseNode As Xml.XmlNode = doc.DocumentElement.SelectSingleNode("/Westcor/clauses")
                    If Not clauseNode Is Nothing Then
                        For Each tNode As Xml.XmlNode In clauseNode.ChildNodes
                            Select Case tNode.Name.ToUpper
                                Case "FULLLEGALS"
                                    ' Every LONGCLAUSE under FULLLEGALS is appended to legal
                                    ' followed by one line break, with no length filter and no
                                    ' marker.
                                    For Each lNode As Xml.XmlNode In tNode.ChildNodes
                                        Select Case lNode.Name.ToUpper
                                            Case "LONGCLAUSE"
                                                legal += lNode.InnerText + vbCrLf
                                        End Select
                                    Next lNode
                                Case "COMMITMENTEXCEPTIONS"
                                    For Each cNode As Xml.XmlNode In tNode.ChildNodes
                                        Select Case cNode.Name.ToUpper
                                            Case "LONGCLAUSE"
                                                ' The four exception and requirement sections share
                                                ' one rule. A clause of five characters or fewer is
                                                ' dropped, which also keeps Substring(0, 5) in
                                                ' range. A clause starting with "NOTE:" in any case
                                                ' is kept as written; any other gets a "[#]" marker
                                                ' and a tab, so "Easement of record" becomes "[#]" +
                                                ' tab + "Easement of record". Each kept clause is
                                                ' followed by a blank line.
                                                If cNode.InnerText.Length > 5 Then
                                                    If cNode.InnerText.Substring(0, 5).ToUpper = "NOTE:" Then
                                                        cExceptions += cNode.InnerText + vbCrLf + vbCrLf
                                                    Else
                                                        cExceptions += "[#]" + vbTab + cNode.InnerText + vbCrLf + vbCrLf
                                                    End If
                                                End If
                                        End Select
                                    Next cNode
                                ' OWNERSEXCEPTIONS clauses go to oExceptions under the same length
                                ' and marker rule.
                                Case "OWNERSEXCEPTIONS"
                                    For Each oNode As Xml.XmlNode In tNode.ChildNodes
                                        Select Case oNode.Name.ToUpper
                                            Case "LONGCLAUSE"
                                                If oNode.InnerText.Length > 5 Then
                                                    If oNode.InnerText.Substring(0, 5).ToUpper = "NOTE:" Then
                                                        oExceptions += oNode.InnerText + vbCrLf + vbCrLf
                                                    Else
                                                        oExceptions += "[#]" + vbTab + oNode.InnerText + vbCrLf + vbCrLf
                                                    End If
                                                End If
                                        End Select
                                    Next oNode
                                ' LOANEXCEPTIONS clauses go to lExceptions under the same rule.
                                Case "LOANEXCEPTIONS"
                                    For Each lNode As Xml.XmlNode In tNode.ChildNodes
                                        Select Case lNode.Name.ToUpper
                                            Case "LONGCLAUSE"
                                                If lNode.InnerText.Length > 5 Then
                                                    If lNode.InnerText.Substring(0, 5).ToUpper = "NOTE:" Then
                                                        lExceptions += lNode.InnerText + vbCrLf + vbCrLf
                                                    Else
                                                        lExceptions += "[#]" + vbTab + lNode.InnerText + vbCrLf + vbCrLf
                                                    End If
                                                End If
                                        End Select
                                    Next lNode
                                ' REQUIREMENTS clauses go to requirements under the same rule.
                                Case "REQUIREMENTS"
                                    For Each qNode As Xml.XmlNode In tNode.ChildNodes
                                        Select Case qNode.Name.ToUpper
                                            Case "LONGCLAUSE"
                                                If qNode.InnerText.Length > 5 Then
                                                    If qNode.InnerText.Substring(0, 5).ToUpper = "NOTE:" Then
                                                        requirements += qNode.InnerText + vbCrLf + vbCrLf
                                                    Else
                                                        requirements += "[#]" + vbTab + qNode.InnerText + vbCrLf + vbCrLf
                                                    End If
                                                End If
                                        End Select
                                    Next qNode
                                ' INSUREDREQUIREMENTS clauses go to insured under the same rule.
                                ' The insured instruments check box below depends on this string.
                                Case "INSUREDREQUIREMENTS"
                                    For Each iNode As Xml.XmlNode In tNode.ChildNodes
                                        Select Case iNode.Name.ToUpper
                                            Case "LONGCLAUSE"
                                                If iNode.InnerText.Length > 5 Then
                                                    If iNode.InnerText.Substring(0, 5).ToUpper = "NOTE:" Then
                                                        insured += iNode.InnerText + vbCrLf + vbCrLf
                                                    Else
                                                        insured += "[#]" + vbTab + iNode.InnerText + vbCrLf + vbCrLf
                                                    End If
                                                End If
                                        End Select
                                    Next iNode
                            End Select
                        Next tNode
                    End If

                    ' Stored buyers are sorted by BSORDER and paired with response buyers by
                    ' position. The first response buyer is therefore matched to the
                    ' lowest-ordered stored buyer, whatever SEQUENCE the response gave it.
                    Dim tBuyers As List(Of ccLink.BSINFO) = (From bs As ccLink.BSINFO In ccFile.BSInfo Where bs.BSFLAG = "B" Order By bs.BSORDER Select bs).ToList()
                    ' The loop runs over the response buyers only. A response buyer with no stored
                    ' counterpart is compared against empty strings and reported, while extra
                    ' stored buyers produce no row.
                    For i As Integer = 0 To buyers.Count - 1
                        Dim tFullName As String = String.Empty
                        Dim tFullJoining As String = String.Empty
                        If i <= tBuyers.Count - 1 Then
                            tFullName = tBuyers(i).BSFIRST + " " + tBuyers(i).BSMIDDLE
                            tFullName = tFullName.Trim + " " + tBuyers(i).BSLASTNAME
                            tFullJoining = tBuyers(i).BSJOINING
                        End If

                        ' A full name is first plus middle, trimmed, then a space and the last
                        ' name: "Ann", "", "Lee" gives "Ann Lee", and "Ann", "B", "Lee" gives "Ann
                        ' B Lee". An entry with no personal names comes out as a single space. The
                        ' company name is not part of this comparison.
                        Dim fullName As String = buyers(i).BSFIRST + " " + buyers(i).BSMIDDLE
                        fullName = fullName.Trim + " " + buyers(i).BSLASTNAME

                        ' Names compare case-insensitively. Row codes are 1-based, so the third
                        ' pair yields "Buyer3" and "Buyer3JoiningPhrase".
                        If String.Equals(tFullName, fullName, StringComparison.CurrentCultureIgnoreCase) Then
                        Else
                            diff = New DataDifferences
                            diff.Code = "Buyer" + (i + 1).ToString
                            diff.Name = "Buyer" + (i + 1).ToString
                            diff.NewValue = fullName
                            diff.CurrentValue = tFullName
                            diff.Description = "Buyer " + (i + 1).ToString
                            differences.Add(diff)
                        End If

                        ' The joining phrase is checked separately, so one buyer can yield two
                        ' rows: one for the name and one for the phrase.
                        If String.Equals(buyers(i).BSJOINING, tFullJoining, StringComparison.CurrentCultureIgnoreCase) Then
                        Else
                            diff = New DataDifferences
                            diff.Code = "Buyer" + (i + 1).ToString + "JoiningPhrase"
                            diff.Name = "Buyer" + (i + 1).ToString + "JoiningPhrase"
                            diff.NewValue = buyers(i).BSJOINING
                            diff.CurrentValue = tFullJoining
                            diff.Description = "Buyer " + (i + 1).ToString + " Joining Phrase"
                            differences.Add(diff)
                        End If
                    Next i

                    ' Sellers are compared the same way as buyers, but only when the file is not a
                    ' refinance.
                    If ccFile.CCMaster.REFINANCE = True Then
                    Else
                        ' Takes stored entries flagged "S" and sorts them by BSORDER, mirroring
                        ' the buyer query, so buyers and sellers never mix in either comparison.
                        Dim tSellers As List(Of ccLink.BSINFO) = (From bs As ccLink.BSINFO In ccFile.BSInfo Where bs.BSFLAG = "S" Order By bs.BSORDER Select bs).ToList()
                        For i As Integer = 0 To sellers.Count - 1
                            Dim tFullName As String = String.Empty
                            Dim tFullJoining As String = String.Empty
                            If i <= tSellers.Count - 1 Then
                                tFullName = tSellers(i).BSFIRST + " " + tSellers(i).BSMIDDLE
                                tFullName = tFullName.Trim + " " + tSellers(i).BSLASTNAME
                                tFullJoining = tSellers(i).BSJOINING
                            End If

                            Dim fullName As String = sellers(i).BSFIRST + " " + sellers(i).BSMIDDLE
                            fullName = fullName.Trim + " " + sellers(i).BSLASTNAME

                            If String.Equals(tFullName, fullName, StringComparison.CurrentCultureIgnoreCase) Then
                            Else
                                diff = New DataDifferences
                                diff.Code = "Seller" + (i + 1).ToString
                                diff.Name = "Seller" + (i + 1).ToString
                                diff.NewValue = fullName
                                diff.CurrentValue = tFullName
                                diff.Description = "Seller " + (i + 1).ToString
                                differences.Add(diff)
                            End If

                            If String.Equals(sellers(i).BSJOINING, tFullJoining, StringComparison.CurrentCultureIgnoreCase) Then
                            Else
                                diff = New DataDifferences
                                diff.Code = "Seller" + (i + 1).ToString + "JoiningPhrase"
                                diff.Name = "Seller" + (i + 1).ToString + "JoiningPhrase"
                                diff.NewValue = sellers(i).BSJOINING
                                diff.CurrentValue = tFullJoining
                                diff.Description = "Seller " + (i + 1).ToString + " Joining Phrase"
                                differences.Add(diff)
                            End If
                        Next i
                    End If

                    ' Properties are compared only for indices present on both sides. A response
                    ' property beyond the stored count, or a stored property beyond the response
                    ' count, produces no row.
                    For j As Integer = 0 To props.Count - 1
                        If j <= ccFile.Property.Count - 1 Then
                            ' Removes the word "County" in any case and trims, so "Fulton County"
                            ' becomes "Fulton" before comparison. The cleaned value is written
                            ' back into props(j), and it is what NewValue shows.
                            If props(j).PROPCOUNTY.ToLower.Contains("county") Then
                                props(j).PROPCOUNTY = Replace(props(j).PROPCOUNTY, "County", "", 1, -1, CompareMethod.Text).Trim
                            End If
                            ' Each property field from here on uses the same case-insensitive
                            ' comparison. Codes take the form "Property" + 1-based index + field
                            ' name, for example "Property2Zip".
                            If String.Equals(ccFile.Property(j).PROPCOUNTY, props(j).PROPCOUNTY, StringComparison.CurrentCultureIgnoreCase) Then
                            Else
                                diff = New DataDifferences
                                diff.Code = "Property" + (j + 1).ToString + "County"
                                diff.Name = "Property" + (j + 1).ToString + "County"
                                diff.NewValue = props(j).PROPCOUNTY
                                diff.CurrentValue = ccFile.Property(j).PROPCOUNTY
                                diff.Description = "Property " + (j + 1).ToString + " County"
                                differences.Add(diff)
                            End If

                            If String.Equals(ccFile.Property(j).PARCELID, props(j).PARCELID, StringComparison.CurrentCultureIgnoreCase) Then
                            Else
                                diff = New DataDifferences
                                diff.Code = "Property" + (j + 1).ToString + "ParcelId"
                                diff.Name = "Property" + (j + 1).ToString + "ParcelId"
                                diff.NewValue = props(j).PARCELID
                                diff.CurrentValue = ccFile.Property(j).PARCELID
                                diff.Description = "Property " + (j + 1).ToString + " Parcel Id"
                                differences.Add(diff)
                            End If

                            If String.Equals(ccFile.Property(j).SHORTLEGAL, props(j).SHORTLEGAL, StringComparison.CurrentCultureIgnoreCase) Then
                            Else
                                diff = New DataDifferences
                                diff.Code = "Property" + (j + 1).ToString + "ShortLegal"
                                diff.Name = "Property" + (j + 1).ToString + "ShortLegal"
                                diff.NewValue = props(j).SHORTLEGAL
                                diff.CurrentValue = ccFile.Property(j).SHORTLEGAL
                                diff.Description = "Property " + (j + 1).ToString + " Short Legal"
                                differences.Add(diff)
                            End If

                            If String.Equals(ccFile.Property(j).PROPSTREET, props(j).PROPSTREET, StringComparison.CurrentCultureIgnoreCase) Then
                            Else
                                diff = New DataDifferences
                                diff.Code = "Property" + (j + 1).ToString + "Street"
                                diff.Name = "Property" + (j + 1).ToString + "Street"
                                diff.NewValue = props(j).PROPSTREET
                                diff.CurrentValue = ccFile.Property(j).PROPSTREET
                                diff.Description = "Property " + (j + 1).ToString + " Street"
                                differences.Add(diff)
                            End If

                            If String.Equals(ccFile.Property(j).PROPCITY, props(j).PROPCITY, StringComparison.CurrentCultureIgnoreCase) Then
                            Else
                                diff = New DataDifferences
                                diff.Code = "Property" + (j + 1).ToString + "City"
                                diff.Name = "Property" + (j + 1).ToString + "City"
                                diff.NewValue = props(j).PROPCITY
                                diff.CurrentValue = ccFile.Property(j).PROPCITY
                                diff.Description = "Property " + (j + 1).ToString + " City"
                                differences.Add(diff)
                            End If

                            ' The stored state is converted with StateNameToInitials both for the
                            ' comparison and for display as CurrentValue, while the response value
                            ' is used as received.
                            If String.Equals(HelperFunctions.StateNameToInitials(ccFile.Property(j).PROPSTATE), props(j).PROPSTATE, StringComparison.CurrentCultureIgnoreCase) Then
                            Else
                                diff = New DataDifferences
                                diff.Code = "Property" + (j + 1).ToString + "State"
                                diff.Name = "Property" + (j + 1).ToString + "State"
                                diff.NewValue = props(j).PROPSTATE
                                diff.CurrentValue = HelperFunctions.StateNameToInitials(ccFile.Property(j).PROPSTATE)
                                diff.Description = "Property " + (j + 1).ToString + " State"
                                differences.Add(diff)
                            End If

                            If String.Equals(ccFile.Property(j).PROPZIP, props(j).PROPZIP, StringComparison.CurrentCultureIgnoreCase) Then
                            Else
                                diff = New DataDifferences
                                diff.Code = "Property" + (j + 1).ToString + "Zip"
                                diff.Name = "Property" + (j + 1).ToString + "Zip"
                                diff.NewValue = props(j).PROPZIP
                                diff.CurrentValue = ccFile.Property(j).PROPZIP
                                diff.Description = "Property " + (j + 1).ToString + " Zip"
                                differences.Add(diff)
                            End If

                            If String.Equals(ccFile.Property(j).BOOKNO, props(j).BOOKNO, StringComparison.CurrentCultureIgnoreCase) Then
                            Else
                                diff = New DataDifferences
                                diff.Code = "Property" + (j + 1).ToString + "Book"
                                diff.Name = "Property" + (j + 1).ToString + "Book"
                                diff.NewValue = props(j).BOOKNO
                                diff.CurrentValue = ccFile.Property(j).BOOKNO
                                diff.Description = "Property " + (j + 1).ToString + " Book"
                                differences.Add(diff)
                            End If

                            If String.Equals(ccFile.Property(j).PAGENO, props(j).PAGENO, StringComparison.CurrentCultureIgnoreCase) Then
                            Else
                                diff = New DataDifferences
                                diff.Code = "Property" + (j + 1).ToString + "Page"
                                diff.Name = "Property" + (j + 1).ToString + "Page"
                                diff.NewValue = props(j).PAGENO
                                diff.CurrentValue = ccFile.Property(j).PAGENO
                                diff.Description = "Property " + (j + 1).ToString + " Page"
                                differences.Add(diff)
                            End If

                            If String.Equals(ccFile.Property(j).LOTNO, props(j).LOTNO, StringComparison.CurrentCultureIgnoreCase) Then
                            Else
                                diff = New DataDifferences
                                diff.Code = "Property" + (j + 1).ToString + "Lot"
                                diff.Name = "Property" + (j + 1).ToString + "Lot"
                                diff.NewValue = props(j).LOTNO
                                diff.CurrentValue = ccFile.Property(j).LOTNO
                                diff.Description = "Property " + (j + 1).ToString + " Lot"
                                differences.Add(diff)
                            End If

                            If String.Equals(ccFile.Property(j).BLOCKNO, props(j).BLOCKNO, StringComparison.CurrentCultureIgnoreCase) Then
                            Else
                                diff = New DataDifferences
                                diff.Code = "Property" + (j + 1).ToString + "Block"
                                diff.Name = "Property" + (j + 1).ToString + "Block"
                                diff.NewValue = props(j).BLOCKNO
                                diff.CurrentValue = ccFile.Property(j).BLOCKNO
                                diff.Description = "Property " + (j + 1).ToString + " Block"
                                differences.Add(diff)
                            End If

                            If String.Equals(ccFile.Property(j).UNITNO, props(j).UNITNO, StringComparison.CurrentCultureIgnoreCase) Then
                            Else
                                diff = New DataDifferences
                                diff.Code = "Property" + (j + 1).ToString + "Unit"
                                diff.Name = "Property" + (j + 1).ToString + "Unit"
                                diff.NewValue = props(j).UNITNO
                                diff.CurrentValue = ccFile.Property(j).UNITNO
                                diff.Description = "Property " + (j + 1).ToString + " Unit"
                                differences.Add(diff)
                            End If

                            If String.Equals(ccFile.Property(j).LANDLOT, props(j).LANDLOT, StringComparison.CurrentCultureIgnoreCase) Then
                            Else
                                diff = New DataDifferences
                                diff.Code = "Property" + (j + 1).ToString + "LandLot"
                                diff.Name = "Property" + (j + 1).ToString + "LandLot"
                                diff.NewValue = props(j).LANDLOT
                                diff.CurrentValue = ccFile.Property(j).LANDLOT
                                diff.Description = "Property " + (j + 1).ToString + " LandLot"
                                differences.Add(diff)
                            End If

                            If String.Equals(ccFile.Property(j).DISTRICT, props(j).DISTRICT, StringComparison.CurrentCultureIgnoreCase) Then
                            Else
                                diff = New DataDifferences
                                diff.Code = "Property" + (j + 1).ToString + "District"
                                diff.Name = "Property" + (j + 1).ToString + "District"
                                diff.NewValue = props(j).DISTRICT
                                diff.CurrentValue = ccFile.Property(j).DISTRICT
                                diff.Description = "Property " + (j + 1).ToString + " District"
                                differences.Add(diff)
                            End If

                            If String.Equals(ccFile.Property(j).SECTION, props(j).SECTION, StringComparison.CurrentCultureIgnoreCase) Then
                            Else
                                diff = New DataDifferences
                                diff.Code = "Property" + (j + 1).ToString + "Section"
                                diff.Name = "Property" + (j + 1).ToString + "Section"
                                diff.NewValue = props(j).SECTION
                                diff.CurrentValue = ccFile.Property(j).SECTION
                                diff.Description = "Property " + (j + 1).ToString + " Section"
                                differences.Add(diff)
                            End If

                            If String.Equals(ccFile.Property(j).PROPTWNSHP, props(j).PROPTWNSHP, StringComparison.CurrentCultureIgnoreCase) Then
                            Else
                                diff = New DataDifferences
                                diff.Code = "Property" + (j + 1).ToString + "Township"
                                diff.Name = "Property" + (j + 1).ToString + "Township"
                                diff.NewValue = props(j).PROPTWNSHP
                                diff.CurrentValue = ccFile.Property(j).PROPTWNSHP
                                diff.Description = "Property " + (j + 1).ToString + " Township"
                                differences.Add(diff)
                            End If

                            If String.Equals(ccFile.Property(j).SUBDCONDO, props(j).SUBDCONDO, StringComparison.CurrentCultureIgnoreCase) Then
                            Else
                                diff = New DataDifferences
                                diff.Code = "Property" + (j + 1).ToString + "Subdivision"
                                diff.Name = "Property" + (j + 1).ToString + "Subdivision"
                                diff.NewValue = props(j).SUBDCONDO
                                diff.CurrentValue = ccFile.Property(j).SUBDCONDO
                                diff.Description = "Property " + (j + 1).ToString + " Subdivision"
                                differences.Add(diff)
                            End If
                        End If
                    Next j
                End If

                ' differences is bound only after all comparisons, so an exception earlier leaves
                ' the grid unbound. The first row is made current only when at least one row
                ' exists, since ChildRows(0) would not be there otherwise.
                uxLienSearchDocumentsGridView.DataSource = differences
                If differences.Count > 0 Then
                    uxLienSearchDocumentsGridView.ChildRows(0).IsCurrent = True
                End If

                HelperFunctions.ResizeGridColumns(uxLienSearchDocumentsGridView)

                'DISABLES LEGAL SECTION IF NOT AVAILABLE...
                If legal.Trim.Length = 0 Then
                    ' With no legal text, the legal check box is forced off and disabled so it
                    ' cannot be selected.
                    uxLegalCheckBox.ToggleState = Enumerations.ToggleState.Off
                    uxLegalCheckBox.Enabled = False
                Else
                    ' When legal text exists, the box is preselected only if the first stored
                    ' property has no parcel row of type "LGL"; an existing row leaves it off.
                    ' SingleOrDefault throws if more than one such row exists, and
                    ' ccFile.Property(0) requires at least one stored property.
                    Dim Parcel = (From b In ccFile.Parcel
                              Where b.PROPID = ccFile.Property(0).PROPIDENT _
                              AndAlso b.TYPECODE = "LGL"
                              Select b).SingleOrDefault()

                    If Parcel Is Nothing Then
                        uxLegalCheckBox.ToggleState = Enumerations.ToggleState.On
                    Else
                        uxLegalCheckBox.ToggleState = Enumerations.ToggleState.Off
                    End If
                End If

                'DISABLES REQUIREMENTS SECTION IF NOT AVAILABLE...
                If requirements.Trim.Length = 0 Then
                    ' With no requirements text, the requirements box is forced off and disabled.
                    uxRequirementsCheckBox.ToggleState = Enumerations.ToggleState.Off
                    uxRequirementsCheckBox.Enabled = False
                Else
                    ' When there is requirements text, the same rule as the legal box applies,
                    ' keyed on parcel type "CAR" for the first property.
                    Dim ReqPar = (From b In ccFile.Parcel
                              Where b.PROPID = ccFile.Property(0).PROPIDENT _
                              AndAlso b.TYPECODE = "CAR"
                              Select b).SingleOrDefault()

                    If ReqPar Is Nothing Then
                        uxRequirementsCheckBox.ToggleState = Enumerations.ToggleState.On
                    Else
                        uxRequirementsCheckBox.ToggleState = Enumerations.ToggleState.Off
                    End If
                End If

                'DISABLES Exceptions SECTION IF NOT AVAILABLE...
                Dim ExcPar As List(Of ccLink.PARCEL) = Nothing
                ' The exceptions box is disabled only when all three exception strings are blank;
                ' text in any one of them enables it.
                If cExceptions.Trim.Length = 0 AndAlso oExceptions.Trim.Length = 0 AndAlso lExceptions.Trim.Length = 0 Then
                    uxExceptionsCheckBox.ToggleState = Enumerations.ToggleState.Off
                    uxExceptionsCheckBox.Enabled = False
                Else
                    ' A parcel of type "CE", "LE" or "OE" on the first property counts. ToList
                    ' returns an empty list rather than Nothing, and unlike the single-type
                    ' lookups, several matches are allowed here.
                    ExcPar = (From b In ccFile.Parcel
                            Where b.PROPID = ccFile.Property(0).PROPIDENT _
                                AndAlso (b.TYPECODE = "CE" OrElse b.TYPECODE = "LE" OrElse b.TYPECODE = "OE")).Select(Function(b) b).ToList()

                    If ExcPar Is Nothing OrElse ExcPar.Count = 0 Then
                        uxExceptionsCheckBox.ToggleState = Enumerations.ToggleState.On
                    Else
                        uxExceptionsCheckBox.ToggleState = Enumerations.ToggleState.Off
                    End If
                End If

                'DISABLES INSURED INSTRUMENTS SECTION IF NOT AVAILABLE...
                If insured.Trim.Length = 0 Then
                    ' With no insured text, the insured instruments box is forced off and
                    ' disabled.
                    uxInsuredInstrumentsCheckBox.ToggleState = Enumerations.ToggleState.Off
                    uxInsuredInstrumentsCheckBox.Enabled = False
                Else
                    ' When there is insured text, the same rule applies, keyed on parcel type "CR"
                    ' for the first property.
                    Dim InsPar = (From b In ccFile.Parcel
                                    Where b.PROPID = ccFile.Property(0).PROPIDENT _
                                    AndAlso b.TYPECODE = "CR"
                                    Select b).SingleOrDefault()

                    If InsPar Is Nothing Then
                        uxInsuredInstrumentsCheckBox.ToggleState = Enumerations.ToggleState.On
                    Else
                        uxInsuredInstrumentsCheckBox.ToggleState = Enumerations.ToggleState.Off
                    End If
                End If
            Catch ex As Exception
                ' Only the exception's message text is shown. The method then ends, so any later
                ' step, such as grid binding or check box setup, is skipped when an earlier step
                ' throws.
                MessageBox.Show(ex.Message)
            End Try
        End Using
    End Sub
End Class
