' Shows a dialog that compares an XML commitment report with the stored closing file and writes
' chosen report values back. Load parses the report, reads font and tab settings from Options.xml,
' fetches the full file into ccFile, adds one DataDifferences row per differing field, and at once
' saves four formatted text sections and a deed. Accept Changes walks the checked grid rows by
' Code, edits ccFile and the party records in memory, writes each changed table once, then may
' mark the partner response. args, responses and dbEngine must be set before Load runs, and
' buyerInfoRed and sellerInfoRed carry report names from Load to Accept Changes by position.
Imports welteTix.ccLink
Imports System.Xml
Imports Telerik.WinControls.UI

''' <summary>
''' Compares a RedVision commitment report with the stored closing file and lists each differing
''' field as a row. Checked rows are written back to the file when changes are accepted.
''' </summary>
Public Class RedVisionDifferences
    ''' <summary>
    ''' Must be set before the form loads. Both handlers read indexes 0, 1 and 2.
    ''' </summary>
    Public args() As String
    ''' <summary>
    ''' When not empty, Load parses this instead of the first partner response. Malformed XML makes
    ''' LoadXml throw, and the load stops at the error message with nothing saved.
    ''' </summary>
    Public theXml As String = String.Empty
    Private xmlFile As String = String.Empty
    ''' <summary>
    ''' Rows shown in the grid, in the order the report's nodes are read.
    ''' </summary>
    Dim differences As New List(Of DataDifferences)
    ''' <summary>
    ''' Filled once in Load and reused by Accept Changes, which edits this same object and writes
    ''' parts of it back. The saved records therefore carry the values read at load time plus the
    ''' accepted rows.
    ''' </summary>
    Dim ccFile As ccLink.FullFile
    Public orderId As Long = 0
    ''' <summary>
    ''' Load reads only element 0, and Accept Changes passes its OrderId when setting the response
    ''' status. When theXml is empty, this must hold at least one response with report XML, or the
    ''' load shows No Response and closes.
    ''' </summary>
    Public responses() As tblTitlePartnerResponse
    ''' <summary>
    ''' Font name, point size and tab width, kept as the text read from Options.xml. The name and
    ''' size stay empty when the options lack those nodes.
    ''' </summary>
    Dim fontName As String = String.Empty
    Dim fontSize As String = String.Empty
    Dim tabs As String = String.Empty
    ''' <summary>
    ''' Twip positions computed once in Load and applied to each of the four texts saved there.
    ''' </summary>
    Dim tabStops As New List(Of Integer)
    ''' <summary>
    ''' Passed unchanged to every data access object that either handler creates.
    ''' </summary>
    Public dbEngine As DbRoutines = Nothing
    ''' <summary>
    ''' Report buyers by position, including blank padding. Accept Changes reads these lists.
    ''' </summary>
    Dim buyerInfoRed As New List(Of BuyersSellers)
    ''' <summary>
    ''' Same role as buyerInfoRed, for the report's sellers. Index i - 1 matches the row code Seller
    ''' i.
    ''' </summary>
    Dim sellerInfoRed As New List(Of BuyersSellers)
    ''' <summary>
    ''' Built from the report's vesting node during load and written once at the end of load.
    ''' </summary>
    Dim deeds As DEED = Nothing
    ''' <summary>
    ''' Everything after the caption runs inside one Try. The first exception shows its message and
    ''' skips all later steps, while any saves that already finished stay in place. The order is
    ''' report XML, options, file record, rows, grid binding, the four text sections, then the deed.
    ''' </summary>
    Private Sub RedVisionDifferences_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim xmlInfo As String = String.Empty
        Dim HTML_BODY As String = String.Empty
        Dim diff As DataDifferences = Nothing
        ' Receives the report's legaltext. It is saved as the LGL section, and it is empty when
        ' the report has none.
        Dim legal As String = String.Empty
        Dim commitmentText As String = String.Empty
        Dim requirementText As String = String.Empty
        Dim exceptionText As String = String.Empty
        ' Holds the joined vesting phrases. It is reset at each vesting node and compared with
        ' TITLEVEST.
        Dim vesting As String = String.Empty
        ' args(0) is the client ID, args(1) is the file number (always trimmed before use), and
        ' args(2) is the path given to the options file and every data access object.
        Text = String.Format("Services Gateway - Title Search Accept Changes (RedVision) - {0}", args(1).Trim())
        ' Repaints so the new caption shows before the long load starts.
        Refresh()
        Using New WaitCursor
            Try
                Dim xDoc As New XmlDocument
                ' XML passed in through theXml takes precedence. Otherwise only the first response
                ' is used.
                If theXml <> String.Empty Then
                    xDoc.LoadXml(theXml)
                Else
                    ' responses must not be Nothing here. Otherwise Count throws and the load ends
                    ' at the error message.
                    If responses.Count = 0 Then
                        MessageBox.Show("No response has been received.", "No Response")
                        ' Closing from Load and returning at once skips the rest of the load. The
                        ' Using block still restores the cursor.
                        Close()
                        Return
                    End If
                    ' In Visual Basic a string of Nothing equals String.Empty here, so a missing
                    ' response XML is also treated as no response.
                    If responses(0).TitleAgentXML = String.Empty Then
                        MessageBox.Show("No response has been received.", "No Response")
                        Close()
                        Return
                    End If
                    ' Malformed response XML throws here and ends the load before any save.
                    xDoc.LoadXml(responses(0).TitleAgentXML)
                End If

                ' The options folder is args(2), upper-cased, with its last six characters
                ' removed. args(2) must be at least six characters long, or Substring throws.
                Dim optionsFile As String = String.Format("{0}\Options.xml", args(2).ToUpper.Substring(0, args(2).Length - 6))
                Dim OptionsXml As New XmlDocument()
                ' A missing or unreadable options file throws here, before the file record is
                ' fetched and before anything is saved.
                OptionsXml.Load(optionsFile)
                ' The XPath is absolute, so the root of the options document must be
                ' CompanyOptions.
                Dim fonts As XmlNode = OptionsXml.DocumentElement.SelectSingleNode("/CompanyOptions/FontsMargins")
                ' The FontsMargins node must exist. If SelectSingleNode returns Nothing, this loop
                ' throws and the load stops before anything is saved.
                For Each node As XmlNode In fonts.ChildNodes
                    ' Unknown child names are ignored, and a repeated name keeps its last value.
                    Select Case node.Name
                        Case "TextFontName"
                            fontName = node.InnerText
                        Case "TextFontSize"
                            fontSize = node.InnerText
                        Case "TextTabStops"
                            tabs = node.InnerText
                    End Select
                Next
                Dim currentTab As Integer = 0
                Dim newTab As Integer = 0
                ' Only an empty value gets the default. Any other text, including spaces, goes to
                ' the conversion below unchanged.
                If tabs = String.Empty Then tabs = ".5"
                ' TextTabStops is in inches and tab positions are in twips (1440 per inch). The
                ' default ".5" gives 720, so the stops fall at 720, 1440, up to 10080. The value
                ' is parsed with the current culture, and a non-numeric value throws and ends the
                ' whole load.
                newTab = CType(tabs, Double) * 1440
                ' Fourteen evenly spaced stops are built. Each stop is the previous one plus the
                ' configured width.
                For i As Integer = 1 To 14
                    ' With TextTabStops "0.25", newTab is 360 and the stops run 360, 720 and so on
                    ' up to 5040. The product of the conversion is rounded to a whole twip when it
                    ' is stored in the Integer.
                    currentTab = (currentTab + newTab)
                    tabStops.Add(currentTab)
                Next

                Using ccfiles As New ccLink.TelteNexClient
                    ' The file number is trimmed here and in every later save, so stray spaces in
                    ' args(1) do not change which file is read or written.
                    ccFile = ccfiles.GetFullFileInfoByClientIDAndFileNo(args(0), args(1).Trim())
                End Using

                ' The path is absolute, so the report root must be RVSCommitmentReport. A missing
                ' section adds no rows, and the rest of the load continues.
                Dim nodeList As XmlNode = xDoc.DocumentElement.SelectSingleNode("/RVSCommitmentReport/ReportInfo")
                If nodeList IsNot Nothing Then
                    ' Only direct children are read. If a name appears twice, two rows with the
                    ' same Code result, and Accept Changes applies both in grid order, so the
                    ' later one wins.
                    For Each node As XmlNode In nodeList.ChildNodes
                        Select Case node.Name
                            Case "propertyaddress"
                                ' All field comparisons ignore case under the current culture, so
                                ' a value that differs only in case produces no row. Every
                                ' comparison here reads ccFile.Property(0), so the file must have
                                ' at least one property.
                                If String.Equals(node.InnerText, ccFile.Property(0).PROPSTREET, StringComparison.CurrentCultureIgnoreCase) Then Continue For
                                ' Each row keeps Code and Name equal to the node name, NewValue
                                ' from the report, CurrentValue from the file, and a display
                                ' label. Code is the key that Accept Changes switches on, so a new
                                ' case here needs a matching case there.
                                diff = New DataDifferences
                                diff.Code = node.Name
                                diff.Name = node.Name
                                diff.NewValue = node.InnerText
                                diff.CurrentValue = ccFile.Property(0).PROPSTREET
                                diff.Description = "Property Address"
                                differences.Add(diff)
                            Case "city"
                                If String.Equals(node.InnerText, ccFile.Property(0).PROPCITY, StringComparison.CurrentCultureIgnoreCase) Then Continue For
                                diff = New DataDifferences
                                diff.Code = node.Name
                                diff.Name = node.Name
                                diff.NewValue = node.InnerText
                                diff.CurrentValue = ccFile.Property(0).PROPCITY
                                diff.Description = "Property City"
                                differences.Add(diff)
                            Case "statecode"
                                ' The report gives a state code and the file stores the state
                                ' name. The code is converted both for the comparison and for the
                                ' new value, so accepting the row writes the name.
                                If String.Equals(HelperFunctions.StateInitialsToName(node.InnerText), ccFile.Property(0).PROPSTATE, StringComparison.CurrentCultureIgnoreCase) Then Continue For
                                diff = New DataDifferences
                                diff.Code = node.Name
                                diff.Name = node.Name
                                diff.NewValue = HelperFunctions.StateInitialsToName(node.InnerText)
                                diff.CurrentValue = ccFile.Property(0).PROPSTATE
                                diff.Description = "Property State"
                                differences.Add(diff)
                            Case "zipcode"
                                ' Zip codes are compared as plain text. A five-digit report value
                                ' against a stored nine-digit value with a hyphen therefore gives
                                ' a row.
                                If String.Equals(node.InnerText, ccFile.Property(0).PROPZIP, StringComparison.CurrentCultureIgnoreCase) Then Continue For
                                diff = New DataDifferences
                                diff.Code = node.Name
                                diff.Name = node.Name
                                diff.NewValue = node.InnerText
                                diff.CurrentValue = ccFile.Property(0).PROPZIP
                                diff.Description = "Property Zip Code"
                                differences.Add(diff)
                            Case "countyname"
                                If String.Equals(node.InnerText, ccFile.Property(0).PROPCOUNTY, StringComparison.CurrentCultureIgnoreCase) Then Continue For
                                diff = New DataDifferences
                                diff.Code = node.Name
                                diff.Name = node.Name
                                diff.NewValue = node.InnerText
                                diff.CurrentValue = ccFile.Property(0).PROPCOUNTY
                                diff.Description = "Property County"
                                differences.Add(diff)
                            Case "reporttype"
                                ' The report type is checked against the master's AGNTCODE, and
                                ' accepting the row writes it there.
                                If String.Equals(node.InnerText, ccFile.CCMaster.AGNTCODE, StringComparison.CurrentCultureIgnoreCase) Then Continue For
                                diff = New DataDifferences
                                diff.Code = node.Name
                                diff.Name = node.Name
                                diff.NewValue = node.InnerText
                                diff.CurrentValue = ccFile.CCMaster.AGNTCODE
                                diff.Description = "Search Type Ordered"
                                differences.Add(diff)
                            Case "cheffectivedate"
                                ' EFFDATE can be Nothing. In that case a row is always added, even
                                ' when the report date is empty too, and its new value is the
                                ' report's raw text rather than the reformatted date used below.
                                If ccFile.TiCommit.EFFDATE IsNot Nothing Then
                                    Dim efdate As String = CDate(ccFile.TiCommit.EFFDATE).ToString("MM/dd/yyyy")
                                    ' EFFTIME is read as text so it can be padded and then split
                                    ' into hours, minutes and seconds.
                                    Dim eftime As String = ccFile.TiCommit.EFFTIME.ToString()
                                    Dim ccDate As DateTime = DateTime.MinValue
                                    ' EFFTIME holds the time as an HHmmss integer, and -1 means no
                                    ' time is stored. A value of 93000 is padded to "093000" and
                                    ' read as 09:30:00.
                                    If eftime = "-1" Then
                                        ccDate = Date.Parse(efdate, Globalization.CultureInfo.InvariantCulture)
                                    Else
                                        If eftime.Length < 6 Then eftime = eftime.PadLeft(6, "0"c)
                                        eftime = Mid(eftime, 1, 2) + ":" + Mid(eftime, 3, 2) + ":" + Mid(eftime, 5)
                                        ccDate = Date.Parse(efdate & " " & eftime, Globalization.CultureInfo.InvariantCulture)
                                    End If
                                    ' oldDate holds the report's date in the same format as the
                                    ' stored one, and it becomes the row's new value.
                                    Dim oldDate As String = String.Empty
                                    ' An empty report date gives an empty new value. Accepting
                                    ' that row changes nothing, because the accept handler skips
                                    ' empty effective dates.
                                    If node.InnerText <> String.Empty Then
                                        ' CDate reads the report date with the current culture.
                                        ' Text it cannot read throws and ends the load before any
                                        ' save.
                                        Dim dtDate As DateTime = CDate(node.InnerText)
                                        oldDate = dtDate.ToString("MM/dd/yyyy HH:mm:ss")
                                    End If
                                    ' Both sides go through the same format under the same
                                    ' culture, so they differ only when the values differ. A
                                    ' report date with no time becomes midnight, which matches a
                                    ' stored EFFTIME of -1 but not 93000.
                                    If Not String.Equals(oldDate, ccDate.ToString("MM/dd/yyyy HH:mm:ss"), StringComparison.CurrentCultureIgnoreCase) Then
                                        diff = New DataDifferences
                                        diff.Code = node.Name
                                        diff.Name = node.Name
                                        diff.NewValue = oldDate
                                        diff.CurrentValue = ccDate.ToString("MM/dd/yyyy HH:mm:ss")
                                        diff.Description = "Commitment Effective Date"
                                        differences.Add(diff)
                                    End If
                                Else
                                    ' Accepting this row hands the raw report text to
                                    ' Convert.ToDateTime. An empty value is skipped there.
                                    diff = New DataDifferences
                                    diff.Code = node.Name
                                    diff.Name = node.Name
                                    diff.NewValue = node.InnerText
                                    diff.CurrentValue = String.Empty
                                    diff.Description = "Commitment Effective Date"
                                    differences.Add(diff)
                                End If
                        End Select
                    Next
                End If
                ' GeneralInfo is read the same way after all ReportInfo rows, so its rows follow
                ' those rows in the grid.
                nodeList = xDoc.DocumentElement.SelectSingleNode("/RVSCommitmentReport/GeneralInfo")
                If nodeList IsNot Nothing Then
                    For Each node As XmlNode In nodeList.ChildNodes
                        Select Case node.Name
                            Case "ownerspolicyamount"
                                ' The format rounds to two places. A report amount of 1234.567
                                ' shows as 1,234.57, and that rounded figure is what accepting
                                ' saves.
                                Dim policyAmount As Decimal = 0.0
                                If node.InnerText <> String.Empty Then Decimal.TryParse(node.InnerText, policyAmount)
                                Dim OwnerPolicyAmount As Decimal = 0.0
                                ' A stored coverage of Nothing is treated as 0. So a missing
                                ' stored amount and a zero report amount produce no row.
                                If ccFile.TiOwner.COVERAGE IsNot Nothing Then OwnerPolicyAmount = ccFile.TiOwner.COVERAGE
                                ' Amounts are compared as text with two decimals, so 1234.5 and
                                ' 1234.50 match as "1,234.50". A missing or unparsable report
                                ' amount counts as 0, and zero formats as ".00".
                                If String.Equals(policyAmount.ToString("###,###,###.00"), OwnerPolicyAmount.ToString("###,###,###.00"), StringComparison.CurrentCultureIgnoreCase) Then Continue For
                                diff = New DataDifferences
                                diff.Code = node.Name
                                diff.Name = node.Name
                                diff.NewValue = policyAmount.ToString("###,###,###.00")
                                diff.CurrentValue = OwnerPolicyAmount.ToString("###,###,###.00")
                                diff.Description = "Owner's Policy Amount"
                                differences.Add(diff)
                            Case "loanpolicyamount"
                                ' Follows the same rules as the owner amount, compared with the
                                ' lender record's COVERAGE.
                                Dim policyAmount As Decimal = 0.0
                                If node.InnerText <> String.Empty Then Decimal.TryParse(node.InnerText, policyAmount)
                                Dim LoanPolicyAmount As Decimal = 0.0
                                If ccFile.TiLender.COVERAGE IsNot Nothing Then LoanPolicyAmount = ccFile.TiLender.COVERAGE
                                If String.Equals(policyAmount.ToString("###,###,###.00"), LoanPolicyAmount.ToString("###,###,###.00"), StringComparison.CurrentCultureIgnoreCase) Then Continue For
                                diff = New DataDifferences
                                diff.Code = node.Name
                                diff.Name = node.Name
                                diff.NewValue = policyAmount.ToString("###,###,###.00")
                                diff.CurrentValue = LoanPolicyAmount.ToString("###,###,###.00")
                                diff.Description = "Loan Policy Amount"
                                differences.Add(diff)
                            Case "lendersname"
                                If String.Equals(node.InnerText, ccFile.CCMaster.LENDNAME, StringComparison.CurrentCultureIgnoreCase) Then Continue For
                                diff = New DataDifferences
                                diff.Code = node.Name
                                diff.Name = node.Name
                                diff.NewValue = node.InnerText
                                diff.CurrentValue = ccFile.CCMaster.LENDNAME
                                diff.Description = "Lender's Name"
                                differences.Add(diff)
                            Case "vestingdeed"
                                ' Checked against the same TITLEVEST field as the joined vesting
                                ' phrases below, but under this node's own code.
                                If String.Equals(node.InnerText, ccFile.CCMaster.TITLEVEST, StringComparison.CurrentCultureIgnoreCase) Then Continue For
                                diff = New DataDifferences
                                diff.Code = node.Name
                                diff.Name = node.Name
                                diff.NewValue = node.InnerText
                                diff.CurrentValue = ccFile.CCMaster.TITLEVEST
                                diff.Description = "Title Vested"
                                differences.Add(diff)
                            Case "legaldescription"
                                ' Only direct children of legaldescription are read. If several
                                ' legaltext elements appear, the last one is the one saved.
                                For Each subNode As XmlNode In node.ChildNodes
                                    Select Case subNode.Name
                                        ' legaltext adds no row. It is kept for the LGL section
                                        ' saved later in the load.
                                        Case "legaltext"
                                            legal = subNode.InnerText
                                        Case "lot"
                                            ' Continue For here moves to the next child of
                                            ' legaldescription, not to the next GeneralInfo node,
                                            ' so the later legal fields are still compared.
                                            If String.Equals(subNode.InnerText, ccFile.Property(0).LOTNO, StringComparison.CurrentCultureIgnoreCase) Then Continue For
                                            diff = New DataDifferences
                                            diff.Code = subNode.Name
                                            diff.Name = subNode.Name
                                            diff.NewValue = subNode.InnerText
                                            diff.CurrentValue = ccFile.Property(0).LOTNO
                                            diff.Description = "Lot Number"
                                            differences.Add(diff)
                                        Case "block"
                                            If String.Equals(subNode.InnerText, ccFile.Property(0).BLOCKNO, StringComparison.CurrentCultureIgnoreCase) Then Continue For
                                            diff = New DataDifferences
                                            diff.Code = subNode.Name
                                            diff.Name = subNode.Name
                                            diff.NewValue = subNode.InnerText
                                            diff.CurrentValue = ccFile.Property(0).BLOCKNO
                                            diff.Description = "Block Number"
                                            differences.Add(diff)
                                        Case "subdivision"
                                            If String.Equals(subNode.InnerText, ccFile.Property(0).SUBDCONDO, StringComparison.CurrentCultureIgnoreCase) Then Continue For
                                            diff = New DataDifferences
                                            diff.Code = subNode.Name
                                            diff.Name = subNode.Name
                                            diff.NewValue = subNode.InnerText
                                            diff.CurrentValue = ccFile.Property(0).SUBDCONDO
                                            diff.Description = "Subdivision Name"
                                            differences.Add(diff)
                                        Case "unit"
                                            If String.Equals(subNode.InnerText, ccFile.Property(0).UNITNO, StringComparison.CurrentCultureIgnoreCase) Then Continue For
                                            diff = New DataDifferences
                                            diff.Code = subNode.Name
                                            diff.Name = subNode.Name
                                            diff.NewValue = subNode.InnerText
                                            diff.CurrentValue = ccFile.Property(0).UNITNO
                                            diff.Description = "Unit Number"
                                            differences.Add(diff)
                                        Case "week"
                                            If String.Equals(subNode.InnerText, ccFile.Property(0).WEEKNO, StringComparison.CurrentCultureIgnoreCase) Then Continue For
                                            diff = New DataDifferences
                                            diff.Code = subNode.Name
                                            diff.Name = subNode.Name
                                            diff.NewValue = subNode.InnerText
                                            diff.CurrentValue = ccFile.Property(0).WEEKNO
                                            diff.Description = "Week Number"
                                            differences.Add(diff)
                                        Case "book"
                                            If String.Equals(subNode.InnerText, ccFile.Property(0).BOOKNO, StringComparison.CurrentCultureIgnoreCase) Then Continue For
                                            diff = New DataDifferences
                                            diff.Code = subNode.Name
                                            diff.Name = subNode.Name
                                            diff.NewValue = subNode.InnerText
                                            diff.CurrentValue = ccFile.Property(0).BOOKNO
                                            diff.Description = "Book Number"
                                            differences.Add(diff)
                                        Case "page"
                                            If String.Equals(subNode.InnerText, ccFile.Property(0).PAGENO, StringComparison.CurrentCultureIgnoreCase) Then Continue For
                                            diff = New DataDifferences
                                            diff.Code = subNode.Name
                                            diff.Name = subNode.Name
                                            diff.NewValue = subNode.InnerText
                                            diff.CurrentValue = ccFile.Property(0).PAGENO
                                            diff.Description = "Page Number"
                                            differences.Add(diff)
                                        ' The report's section is compared with and accepted into
                                        ' LANDLOT, its township into DISTRICT, and its range into
                                        ' SECTION.
                                        Case "section"
                                            If String.Equals(subNode.InnerText, ccFile.Property(0).LANDLOT, StringComparison.CurrentCultureIgnoreCase) Then Continue For
                                            diff = New DataDifferences
                                            diff.Code = subNode.Name
                                            diff.Name = subNode.Name
                                            diff.NewValue = subNode.InnerText
                                            diff.CurrentValue = ccFile.Property(0).LANDLOT
                                            diff.Description = "Section"
                                            differences.Add(diff)
                                        Case "township"
                                            If String.Equals(subNode.InnerText, ccFile.Property(0).DISTRICT, StringComparison.CurrentCultureIgnoreCase) Then Continue For
                                            diff = New DataDifferences
                                            diff.Code = subNode.Name
                                            diff.Name = subNode.Name
                                            diff.NewValue = subNode.InnerText
                                            diff.CurrentValue = ccFile.Property(0).DISTRICT
                                            diff.Description = "Township"
                                            differences.Add(diff)
                                        Case "range"
                                            ' Written as If Not rather than Continue For, with the
                                            ' same effect: matching text adds no row.
                                            If Not String.Equals(subNode.InnerText, ccFile.Property(0).SECTION, StringComparison.CurrentCultureIgnoreCase) Then
                                                diff = New DataDifferences
                                                diff.Code = subNode.Name
                                                diff.Name = subNode.Name
                                                diff.NewValue = subNode.InnerText
                                                diff.CurrentValue = ccFile.Property(0).SECTION
                                                diff.Description = "Range"
                                                differences.Add(diff)
                                            End If
                                    End Select
                                Next
                            Case "parcelid"
                                If String.Equals(node.InnerText, ccFile.Property(0).PARCELID, StringComparison.CurrentCultureIgnoreCase) Then Continue For
                                diff = New DataDifferences
                                diff.Code = node.Name
                                diff.Name = node.Name
                                diff.NewValue = node.InnerText
                                diff.CurrentValue = ccFile.Property(0).PARCELID
                                diff.Description = "Parcel Id"
                                differences.Add(diff)
                            Case "estatetype"
                                ' The estate type lives on the lender record, so accepting it
                                ' marks the lender table for writing.
                                If String.Equals(node.InnerText, ccFile.TiLender.ESTATETYP, StringComparison.CurrentCultureIgnoreCase) Then Continue For
                                diff = New DataDifferences
                                diff.Code = node.Name
                                diff.Name = node.Name
                                diff.NewValue = node.InnerText
                                diff.CurrentValue = ccFile.TiLender.ESTATETYP
                                diff.Description = "Estate Type"
                                differences.Add(diff)
                            Case "vesting"
                                ' Only vesting is reset for each vesting node, and deeds is not. A
                                ' second vesting node therefore overwrites the deed fields it
                                ' carries and leaves the others from the first node.
                                vesting = String.Empty
                                For Each subNode As XmlNode In node.ChildNodes
                                    Select Case subNode.Name
                                        Case "book"
                                            ' The deed is created by whichever of book, page,
                                            ' recording date or vesting text comes first. It
                                            ' carries the file's property and master IDs.
                                            If deeds Is Nothing Then
                                                deeds = New DEED()
                                                deeds.PROPID = ccFile.Property(0).PROPIDENT
                                                deeds.CCMasterID = ccFile.CCMaster.CCMasterID
                                            End If
                                            ' The report's book number goes into BOOKPAGE, and its
                                            ' page goes into PAGENO.
                                            deeds.BOOKPAGE = subNode.InnerText
                                        ' The vesting book and page feed only the deed. The book
                                        ' and page rows come from the legal description's book and
                                        ' page.
                                        Case "page"
                                            If deeds Is Nothing Then
                                                deeds = New DEED()
                                                deeds.PROPID = ccFile.Property(0).PROPIDENT
                                                deeds.CCMasterID = ccFile.CCMaster.CCMasterID
                                            End If
                                            deeds.PAGENO = subNode.InnerText
                                        ' The deed is created even when the recording date turns
                                        ' out blank. A blank date on its own therefore still
                                        ' causes the deed delete and add at the end of the load.
                                        Case "recordingdate"
                                            If deeds Is Nothing Then
                                                deeds = New DEED()
                                                deeds.PROPID = ccFile.Property(0).PROPIDENT
                                                deeds.CCMasterID = ccFile.CCMaster.CCMasterID
                                            End If
                                            ' A blank recording date skips to the next vesting
                                            ' child. A non-date value leaves RECDATE unset.
                                            If subNode.InnerText.Trim() = String.Empty Then Continue For
                                            If IsDate(subNode.InnerText.Trim()) Then
                                                deeds.RECDATE = CDate(subNode.InnerText)
                                            End If
                                        Case "vestingnames"
                                            ' Each child of vestingnames is one name, and only its
                                            ' vestingphrase children are read. The element names
                                            ' at the middle level are not checked.
                                            For Each name As XmlNode In subNode
                                                For Each entry As XmlNode In name
                                                    Select Case entry.Name
                                                        Case "vestingphrase"
                                                            ' Vesting phrases from all vesting names are joined
                                                            ' with single spaces, with none before the first.
                                                            ' For example, "A" and "B" give "A B".
                                                            If vesting = String.Empty Then
                                                                vesting = vesting & entry.InnerText
                                                            Else
                                                                vesting = vesting & " " & entry.InnerText
                                                            End If
                                                    End Select
                                                Next
                                            Next
                                    End Select
                                Next
                                Dim trimmedVesting As String = vesting.Trim()
                                ' The trimmed text only decides whether a grantee is set. GRANTEE
                                ' and the comparison below use the untrimmed text.
                                If trimmedVesting <> String.Empty Then
                                    If deeds Is Nothing Then
                                        deeds = New DEED()
                                        deeds.PROPID = ccFile.Property(0).PROPIDENT
                                        deeds.CCMasterID = ccFile.CCMaster.CCMasterID
                                    End If
                                    deeds.GRANTEE = vesting
                                End If
                                ' This row uses the code "TitleVesting" rather than the node name.
                                ' The accept handler maps that code to TITLEVEST.
                                If String.Equals(vesting, ccFile.CCMaster.TITLEVEST, StringComparison.CurrentCultureIgnoreCase) Then Continue For
                                ' A vesting node without phrases leaves vesting empty. A stored
                                ' TITLEVEST then gives a row with an empty new value, and
                                ' accepting that row clears TITLEVEST.
                                diff = New DataDifferences
                                diff.Code = "TitleVesting"
                                diff.Name = "TitleVesting"
                                diff.NewValue = vesting
                                diff.CurrentValue = ccFile.CCMaster.TITLEVEST
                                diff.Description = "Title Vesting"
                                differences.Add(diff)
                            Case "buyers"
                                ' Clearing here means a second buyers node replaces the recorded
                                ' positions. The first node's Buyer rows still stay in the grid
                                ' beside the new ones.
                                Me.buyerInfoRed.Clear()
                                Dim RedBuyers As New List(Of BuyersSellers)
                                Dim dBuyers As New List(Of BuyersSellers)
                                Dim MaxBuyers As Integer = 0
                                ' Each child of buyers is one buyer. Its first, middle, last and
                                ' suffix children fill the name parts, and any other child is
                                ' ignored.
                                For Each buyers As XmlNode In node.ChildNodes
                                    Dim ccBuyers As New BuyersSellers
                                    ' Iterating a node walks its child nodes. Text or comment
                                    ' children match no case and are skipped.
                                    For Each buyer As XmlNode In buyers
                                        Select Case buyer.Name
                                            Case "first"
                                                ccBuyers.firstName = buyer.InnerText
                                            Case "middle"
                                                ccBuyers.middleName = buyer.InnerText
                                            Case "last"
                                                ccBuyers.lastName = buyer.InnerText
                                            Case "suffix"
                                                ccBuyers.suffixName = buyer.InnerText
                                        End Select
                                    Next
                                    ' The full name is built here so that report names and stored
                                    ' names are compared by a single value.
                                    ccBuyers.fullName = BuildFullName(ccBuyers)
                                    RedBuyers.Add(ccBuyers)
                                Next
                                ' Stored buyers are taken in the order ccFile.BSInfo returns them.
                                ' The accept handler looks them up by BSORDER, so the two agree
                                ' only when BSInfo lists each party in BSORDER order 1, 2, 3 and
                                ' so on.
                                For Each buyer As BSINFO In ccFile.BSInfo
                                    ' Stored parties flagged B are buyers and those flagged S are
                                    ' sellers. Any other flag is ignored.
                                    If buyer.BSFLAG = "B" Then
                                        Dim ccBuyers As New BuyersSellers
                                        ccBuyers.firstName = buyer.BSFIRST
                                        ccBuyers.middleName = buyer.BSMIDDLE
                                        ccBuyers.lastName = buyer.BSLASTNAME
                                        ccBuyers.suffixName = buyer.BSSUFFIX
                                        ccBuyers.fullName = buyer.BSNAME
                                        dBuyers.Add(ccBuyers)
                                    End If
                                Next
                                ' With three report buyers and one stored buyer, MaxBuyers is 3,
                                ' and positions 2 and 3 are compared against blanks.
                                MaxBuyers = RedBuyers.Count
                                If dBuyers.Count > MaxBuyers Then MaxBuyers = dBuyers.Count
                                ' Report buyers and stored buyers are paired by position, and the
                                ' shorter list is padded with blank entries. If the report has one
                                ' buyer and the file has two, "Buyer2" shows an empty new value,
                                ' and accepting it blanks the stored second buyer.
                                For i = 1 To MaxBuyers
                                    ' Blank padding uses empty strings rather than Nothing, so
                                    ' both the comparison and a later save see empty text.
                                    Dim xBuyer As BuyersSellers = Nothing
                                    Dim yBuyer As BuyersSellers = Nothing
                                    If i > RedBuyers.Count Then
                                        xBuyer = New BuyersSellers
                                        xBuyer.firstName = String.Empty
                                        xBuyer.middleName = String.Empty
                                        xBuyer.lastName = String.Empty
                                        xBuyer.suffixName = String.Empty
                                        xBuyer.fullName = String.Empty
                                    Else
                                        xBuyer = RedBuyers(i - 1)
                                    End If
                                    If i > dBuyers.Count Then
                                        yBuyer = New BuyersSellers
                                        yBuyer.firstName = String.Empty
                                        yBuyer.middleName = String.Empty
                                        yBuyer.lastName = String.Empty
                                        yBuyer.suffixName = String.Empty
                                        yBuyer.fullName = String.Empty
                                    Else
                                        yBuyer = dBuyers(i - 1)
                                    End If
                                    ' Every position is recorded, including blank padding and
                                    ' matching names. This keeps buyerInfoRed(i - 1) aligned with
                                    ' the row code "Buyer" & i that the accept handler reads.
                                    buyerInfoRed.Add(xBuyer)
                                    ' Only full names are compared. The report name is built by
                                    ' BuildFullName, while the stored one is BSNAME as saved, so
                                    ' spacing or suffix punctuation that differs shows up as a
                                    ' difference.
                                    If String.Equals(xBuyer.fullName, yBuyer.fullName, StringComparison.CurrentCultureIgnoreCase) Then Continue For
                                    diff = New DataDifferences()
                                    ' Row codes count from 1 while list indexes count from 0, so
                                    ' Buyer2 reads buyerInfoRed(1) in Accept Changes.
                                    diff.Code = "Buyer" & i.ToString()
                                    diff.Name = "Buyer" & i.ToString()
                                    diff.NewValue = xBuyer.fullName
                                    diff.CurrentValue = yBuyer.fullName
                                    diff.Description = "Buyer " & i.ToString()
                                    differences.Add(diff)
                                Next
                            Case "sellers"
                                ' Cleared for the same reason as buyerInfoRed.
                                Me.sellerInfoRed.Clear()
                                Dim RedSellers As New List(Of BuyersSellers)
                                Dim dSellers As New List(Of BuyersSellers)
                                Dim MaxSellers As Integer = 0
                                ' Each child of sellers is read exactly as a buyer is.
                                For Each sellers As XmlNode In node.ChildNodes
                                    Dim ccSellers As New BuyersSellers
                                    For Each seller As XmlNode In sellers
                                        Select Case seller.Name
                                            Case "first"
                                                ccSellers.firstName = seller.InnerText
                                            Case "middle"
                                                ccSellers.middleName = seller.InnerText
                                            Case "last"
                                                ccSellers.lastName = seller.InnerText
                                            Case "suffix"
                                                ccSellers.suffixName = seller.InnerText
                                        End Select
                                    Next
                                    ccSellers.fullName = BuildFullName(ccSellers)
                                    RedSellers.Add(ccSellers)
                                Next
                                ' Sellers follow the same positional pairing as buyers. Position i
                                ' in sellerInfoRed matches the row code "Seller" & i.
                                For Each seller As BSINFO In ccFile.BSInfo
                                    If seller.BSFLAG = "S" Then
                                        Dim ccSellers As New BuyersSellers
                                        ccSellers.firstName = seller.BSFIRST
                                        ccSellers.middleName = seller.BSMIDDLE
                                        ccSellers.lastName = seller.BSLASTNAME
                                        ccSellers.suffixName = seller.BSSUFFIX
                                        ccSellers.fullName = seller.BSNAME
                                        dSellers.Add(ccSellers)
                                    End If
                                Next
                                MaxSellers = RedSellers.Count
                                If dSellers.Count > MaxSellers Then MaxSellers = dSellers.Count
                                ' MaxSellers covers the longer of the two seller lists, and the
                                ' shorter list is padded with blanks.
                                For i = 1 To MaxSellers
                                    Dim xSeller As BuyersSellers = Nothing
                                    Dim ySeller As BuyersSellers = Nothing
                                    If i > RedSellers.Count Then
                                        xSeller = New BuyersSellers
                                        xSeller.firstName = String.Empty
                                        xSeller.middleName = String.Empty
                                        xSeller.lastName = String.Empty
                                        xSeller.suffixName = String.Empty
                                        xSeller.fullName = String.Empty
                                    Else
                                        xSeller = RedSellers(i - 1)
                                    End If
                                    If i > dSellers.Count Then
                                        ySeller = New BuyersSellers
                                        ySeller.firstName = String.Empty
                                        ySeller.middleName = String.Empty
                                        ySeller.lastName = String.Empty
                                        ySeller.suffixName = String.Empty
                                        ySeller.fullName = String.Empty
                                    Else
                                        ySeller = dSellers(i - 1)
                                    End If
                                    sellerInfoRed.Add(xSeller)
                                    ' As with buyers, only full names are compared, and position i
                                    ' is recorded before the check.
                                    If String.Equals(xSeller.fullName, ySeller.fullName, StringComparison.CurrentCultureIgnoreCase) Then Continue For
                                    diff = New DataDifferences()
                                    diff.Code = "Seller" & i.ToString()
                                    diff.Name = "Seller" & i.ToString()
                                    diff.NewValue = xSeller.fullName
                                    diff.CurrentValue = ySeller.fullName
                                    diff.Description = "Seller " & i.ToString()
                                    differences.Add(diff)
                                Next
                        End Select
                    Next
                End If
                ' The grid is bound straight to the differences list. The hidden Code column
                ' carries the key that the accept handler switches on.
                uxLienSearchDocumentsGridView.DataSource = differences
                ' ChildRows(0) exists only when rows were bound, which is why the count is checked
                ' first. The first row becomes current.
                If differences.Count > 0 Then uxLienSearchDocumentsGridView.ChildRows(0).IsCurrent = True
                ' Column widths are adjusted after binding, so they follow the bound values.
                HelperFunctions.ResizeGridColumns(uxLienSearchDocumentsGridView)

                commitmentText = String.Empty
                requirementText = String.Empty
                ' Requirements and exceptions are gathered after the grid is bound. They become
                ' saved text, not rows.
                nodeList = xDoc.DocumentElement.SelectSingleNode("/RVSCommitmentReport/Requirements")
                If nodeList IsNot Nothing Then
                    ' Children other than Requirement are skipped.
                    For Each node As XmlNode In nodeList.ChildNodes
                        Select Case node.Name
                            Case "Requirement"
                                ' Every Requirement must carry a type attribute, or this throws
                                ' and the whole save sequence below is skipped. Insured Instrument
                                ' entries go to the commitment text, Standard and Note entries go
                                ' to the requirement text, and other types are dropped.
                                Dim requirementType As String = node.Attributes("type").InnerText
                                Select Case requirementType
                                    Case "Insured Instrument"
                                        ' Typed entries get a "[#]" and tab prefix while Notes do
                                        ' not. Each entry is followed by a blank line.
                                        commitmentText = commitmentText & "[#]" & vbTab & node.InnerText & vbCrLf & vbCrLf
                                    Case "Standard"
                                        ' Two Standard requirements A and B give "[#]", a tab, A
                                        ' and two line breaks, then the same for B.
                                        requirementText = requirementText & "[#]" & vbTab & node.InnerText & vbCrLf & vbCrLf
                                    Case "Note"
                                        requirementText = requirementText & node.InnerText & vbCrLf & vbCrLf
                                End Select
                        End Select
                    Next
                End If

                exceptionText = String.Empty
                nodeList = xDoc.DocumentElement.SelectSingleNode("/RVSCommitmentReport/Exceptions")
                If nodeList IsNot Nothing Then
                    ' Children other than Exception are skipped.
                    For Each node As XmlNode In nodeList.ChildNodes
                        Select Case node.Name
                            Case "Exception"
                                ' Every Exception must carry a type attribute as well. Only
                                ' Standard and Note entries are kept.
                                Dim exceptionType As String = node.Attributes("type").InnerText
                                Select Case exceptionType
                                    Case "Standard"
                                        exceptionText = exceptionText & "[#]" & vbTab & node.InnerText & vbCrLf & vbCrLf
                                    Case "Note"
                                        exceptionText = exceptionText & node.InnerText & vbCrLf & vbCrLf
                                End Select
                        End Select
                    Next
                End If
                ' The four report sections (CR, CAR, CE, LGL) and the deed are written here while
                ' the dialog loads, before the user accepts or cancels anything. A section missing
                ' from the report is still saved, with empty text, under its type code.
                _textControl.Text = commitmentText
                ' Refresh and SelectAll come before the formatting so that the font and tabs cover
                ' the whole new text.
                _textControl.Refresh()
                _textControl.SelectAll()
                ' fontName is applied as read, and it is empty when the options lack TextFontName.
                _textControl.Selection.FontName = fontName
                ' TextFontSize is in points and Selection.FontSize takes twentieths of a point, so
                ' "10" becomes 200. If TextFontSize is missing, fontSize stays empty and CInt
                ' throws. The handler then catches it, and this and every later save are skipped.
                _textControl.Selection.FontSize = CInt(fontSize) * 20
                ' A fresh array is built from tabStops for each section, so every saved text gets
                ' the same fourteen stops.
                _textControl.ParagraphFormat.TabPositions = tabStops.ToArray()
                ' Each section gets its own PARCEL, which carries the type code and the ID of the
                ' file's first property.
                Dim parcel As ccLink.PARCEL = New ccLink.PARCEL()
                parcel.TYPECODE = "CR"
                parcel.PROPID = ccFile.Property(0).PROPIDENT
                ' Formatting is reapplied for each of the four texts because assigning Text
                ' replaces the whole content. Save writes the formatted content into parcel.TEXT,
                ' and that is what SaveParcel stores under the type code.
                _textControl.Save(parcel.TEXT, CType(8, TXTextControl.StringStreamType))
                Dim parcelDB As ParcelDAL = New ParcelDAL(args(2), dbEngine)
                ' SaveParcel receives the trimmed file number, the property ID and the type code
                ' as its keys.
                parcelDB.SaveParcel(parcel, args(1).Trim(), parcel.PROPID, parcel.TYPECODE)
                ' The requirement text replaces the commitment text in the same control and is
                ' formatted again from scratch.
                _textControl.Text = requirementText
                _textControl.Refresh()
                _textControl.SelectAll()
                _textControl.Selection.FontName = fontName
                _textControl.Selection.FontSize = CInt(fontSize) * 20
                _textControl.ParagraphFormat.TabPositions = tabStops.ToArray()
                Dim parcel0 As ccLink.PARCEL = New ccLink.PARCEL()
                parcel0.TYPECODE = "CAR"
                parcel0.PROPID = ccFile.Property(0).PROPIDENT
                _textControl.Save(parcel0.TEXT, CType(8, TXTextControl.StringStreamType))
                Dim parcelDB0 As ParcelDAL = New ParcelDAL(args(2), dbEngine)
                parcelDB0.SaveParcel(parcel0, args(1).Trim(), parcel0.PROPID, parcel0.TYPECODE)

                ' The exception text goes through the same steps under type code CE.
                _textControl.Text = exceptionText
                _textControl.Refresh()
                _textControl.SelectAll()
                _textControl.Selection.FontName = fontName
                _textControl.Selection.FontSize = CInt(fontSize) * 20
                _textControl.ParagraphFormat.TabPositions = tabStops.ToArray()
                Dim parcel1 As ccLink.PARCEL = New ccLink.PARCEL()
                parcel1.TYPECODE = "CE"
                parcel1.PROPID = ccFile.Property(0).PROPIDENT
                _textControl.Save(parcel1.TEXT, CType(8, TXTextControl.StringStreamType))
                Dim parcelDB1 As ParcelDAL = New ParcelDAL(args(2), dbEngine)
                parcelDB1.SaveParcel(parcel1, args(1).Trim(), parcel1.PROPID, parcel1.TYPECODE)

                ' The legal text follows under type code LGL. An empty legal string is still
                ' saved.
                _textControl.Text = legal
                _textControl.Refresh()
                _textControl.SelectAll()
                _textControl.Selection.FontName = fontName
                _textControl.Selection.FontSize = CInt(fontSize) * 20
                _textControl.ParagraphFormat.TabPositions = tabStops.ToArray()
                Dim parcel2 As ccLink.PARCEL = New ccLink.PARCEL()
                parcel2.TYPECODE = "LGL"
                parcel2.PROPID = ccFile.Property(0).PROPIDENT
                _textControl.Save(parcel2.TEXT, CType(8, TXTextControl.StringStreamType))
                Dim parcelDB2 As ParcelDAL = New ParcelDAL(args(2), dbEngine)
                parcelDB2.SaveParcel(parcel2, args(1).Trim(), parcel2.PROPID, parcel2.TYPECODE)

                ' The deed object exists only if the vesting node had a book, page or recording
                ' date, or a non-blank vesting phrase. When it exists, every deed record for this
                ' file and property is deleted first, then this one deed is added.
                If deeds IsNot Nothing Then
                    ' The deed is written only after all four sections, so a failure in any
                    ' section save skips it.
                    Dim db As DeedsDAL = New DeedsDAL(args(2), dbEngine)
                    db.DeleteRecord(args(1).Trim(), ccFile.Property(0).PROPIDENT)
                    ' The deed already carries PROPID and CCMasterID from the moment it was
                    ' created.
                    db.AddRecord(deeds, args(1).Trim())
                End If
            Catch ex As Exception
                ' After the message the dialog stays open. Shown then closes it only when no rows
                ' were collected before the failure.
                MessageBox.Show(ex.Message)
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' Applies each checked row to the in-memory file, then saves only the records that changed.
    ''' </summary>
    Private Sub uxAcceptChanges_Click(sender As Object, e As EventArgs) Handles uxAcceptChanges.Click
        ' Each flag stands for one table. Any checked row that edits that table in ccFile sets its
        ' flag, and the table is written once after the loop.
        Dim updateCcMaster As Boolean = False
        Dim updatePropertyInfo As Boolean = False
        Dim updateDisclosure As Boolean = False
        Dim updateCommitment As Boolean = False
        Dim updateOwner As Boolean = False
        Dim updateLender As Boolean = False

        ' One slot for each party position 1 to 4. A slot stays Nothing unless its row is checked,
        ' and only filled slots are written.
        Dim buyer1InfoRed As BSINFO = Nothing
        Dim buyer2InfoRed As BSINFO = Nothing
        Dim buyer3InfoRed As BSINFO = Nothing
        Dim buyer4InfoRed As BSINFO = Nothing

        Dim seller1InfoRed As BSINFO = Nothing
        Dim seller2InfoRed As BSINFO = Nothing
        Dim seller3InfoRed As BSINFO = Nothing
        Dim seller4InfoRed As BSINFO = Nothing

        Using New WaitCursor
            Try
                ' Rows are read in grid order, which is the order they were added during load.
                For Each row As GridViewRowInfo In uxLienSearchDocumentsGridView.Rows
                    ' Column 0 is the unbound check box. An unchecked or never-set cell converts
                    ' to False, so that row is skipped.
                    If row.Cells(0).Value = True Then
                        ' An empty string still passes this check. Only a missing value is
                        ' skipped.
                        If row.Cells("New").Value Is Nothing Then Continue For
                        Console.WriteLine(row.Cells("Code").Value)
                        ' The codes are the node names set during load, plus TitleVesting, Buyer1
                        ' to Buyer4 and Seller1 to Seller4.
                        Select Case row.Cells("Code").Value
                            Case "propertyaddress"
                                ' The New cell holds the row's new value from load. Accepting it
                                ' replaces the in-memory value, which is written after the loop.
                                ccFile.Property(0).PROPSTREET = CStr(row.Cells("New").Value)
                                updatePropertyInfo = True
                            Case "city"
                                ccFile.Property(0).PROPCITY = CStr(row.Cells("New").Value)
                                updatePropertyInfo = True
                            ' The new value is already the state name converted during load.
                            Case "statecode"
                                ccFile.Property(0).PROPSTATE = CStr(row.Cells("New").Value)
                                updatePropertyInfo = True
                            Case "zipcode"
                                ccFile.Property(0).PROPZIP = CStr(row.Cells("New").Value)
                                updatePropertyInfo = True
                            Case "countyname"
                                ccFile.Property(0).PROPCOUNTY = CStr(row.Cells("New").Value)
                                updatePropertyInfo = True
                            Case "reporttype"
                                ccFile.CCMaster.AGNTCODE = CStr(row.Cells("New").Value)
                                updateCcMaster = True
                            Case "cheffectivedate"
                                ' An empty new value leaves EFFDATE and EFFTIME unchanged and does
                                ' not mark the commitment for writing.
                                If row.Cells("New").Value <> String.Empty Then
                                    ' The text is either the MM/dd/yyyy HH:mm:ss value built
                                    ' during load or, when no date was stored, the report's raw
                                    ' text. Periods are removed and Convert.ToDateTime reads the
                                    ' rest with the current culture.
                                    Dim dtDate As DateTime = Convert.ToDateTime(row.Cells("New").Value.ToString().Replace(".", String.Empty))
                                    ' Only the date part goes to EFFDATE, and the time is stored
                                    ' separately below.
                                    ccFile.TiCommit.EFFDATE = dtDate.Date
                                    ' The time is stored back as an HHmmss integer; 09:30:00
                                    ' becomes 93000. The load path pads it back to six digits.
                                    ccFile.TiCommit.EFFTIME = CInt(dtDate.ToString("HHmmss"))
                                    updateCommitment = True
                                End If
                            Case "ownerspolicyamount"
                                ' A zero amount arrives as ".00", not as empty text, and CDec
                                ' reads it as 0.
                                If row.Cells("New").Value = String.Empty Then
                                    ccFile.TiOwner.COVERAGE = 0D
                                Else
                                    ' The new value is the formatted amount, such as "1,234.50".
                                    ' CDec reads the grouping and decimal separators with the
                                    ' current culture.
                                    ccFile.TiOwner.COVERAGE = CDec(row.Cells("New").Value)
                                End If
                                ' The owner flag is set in both branches, so the owner record is
                                ' written either way.
                                updateOwner = True
                            Case "loanpolicyamount"
                                ' Works like the owner amount, for the lender's coverage. It sets
                                ' the lender flag, which the estate type row also sets.
                                If row.Cells("New").Value = String.Empty Then
                                    ccFile.TiLender.COVERAGE = 0D
                                Else
                                    ccFile.TiLender.COVERAGE = CDec(row.Cells("New").Value)
                                End If
                                updateLender = True
                            Case "lendersname"
                                ccFile.CCMaster.LENDNAME = CStr(row.Cells("New").Value)
                                updateCcMaster = True
                            ' All legal description fields write to ccFile.Property(0) and share
                            ' one property update.
                            Case "lot"
                                ccFile.Property(0).LOTNO = CStr(row.Cells("New").Value)
                                updatePropertyInfo = True
                            Case "block"
                                ccFile.Property(0).BLOCKNO = CStr(row.Cells("New").Value)
                                updatePropertyInfo = True
                            Case "subdivision"
                                ccFile.Property(0).SUBDCONDO = CStr(row.Cells("New").Value)
                                updatePropertyInfo = True
                            Case "unit"
                                ccFile.Property(0).UNITNO = CStr(row.Cells("New").Value)
                                updatePropertyInfo = True
                            Case "week"
                                ccFile.Property(0).WEEKNO = CStr(row.Cells("New").Value)
                                updatePropertyInfo = True
                            ' This is the legal description's book from the report. The vesting
                            ' book went only to the deed.
                            Case "book"
                                ccFile.Property(0).BOOKNO = CStr(row.Cells("New").Value)
                                updatePropertyInfo = True
                            Case "page"
                                ccFile.Property(0).PAGENO = CStr(row.Cells("New").Value)
                                updatePropertyInfo = True
                            Case "section"
                                ccFile.Property(0).LANDLOT = CStr(row.Cells("New").Value)
                                updatePropertyInfo = True
                            Case "township"
                                ccFile.Property(0).DISTRICT = CStr(row.Cells("New").Value)
                                updatePropertyInfo = True
                            Case "range"
                                ccFile.Property(0).SECTION = CStr(row.Cells("New").Value)
                                updatePropertyInfo = True
                            Case "parcelid"
                                ccFile.Property(0).PARCELID = CStr(row.Cells("New").Value)
                                updatePropertyInfo = True
                            Case "estatetype"
                                ccFile.TiLender.ESTATETYP = CStr(row.Cells("New").Value)
                                updateLender = True
                            Case "TitleVesting"
                                ' TitleVesting comes from the joined vesting phrases and is
                                ' written to the master's TITLEVEST.
                                ccFile.CCMaster.TITLEVEST = CStr(row.Cells("New").Value)
                                updateCcMaster = True
                            Case "Buyer1"
                                ' At most one BSINFO may exist per flag and BSORDER, or
                                ' SingleOrDefault throws. When none exists, a new record with that
                                ' flag and order is filled and saved.
                                buyer1InfoRed = ccFile.BSInfo.Where(Function(ByVal bs As BSINFO) bs.BSFLAG = "B" AndAlso bs.BSORDER = 1).Select(Function(ByVal bs As BSINFO) bs).SingleOrDefault()
                                ' A new BSINFO gets only its flag and order here. The name fields
                                ' are filled below from the report.
                                If buyer1InfoRed Is Nothing Then
                                    buyer1InfoRed = New BSINFO()
                                    buyer1InfoRed.BSFLAG = "B"
                                    buyer1InfoRed.BSORDER = 1
                                End If
                                ' buyerInfoRed holds the report's names by position, not the grid
                                ' text. Accepting a row copies the separate first, middle, last
                                ' and suffix parts as well as the full name. Only positions 1 to 4
                                ' have a case here.
                                Dim buyer As BuyersSellers = buyerInfoRed(0)
                                buyer1InfoRed.BSFIRST = buyer.firstName
                                buyer1InfoRed.BSMIDDLE = buyer.middleName
                                buyer1InfoRed.BSLASTNAME = buyer.lastName
                                buyer1InfoRed.BSSUFFIX = buyer.suffixName
                                buyer1InfoRed.BSNAME = buyer.fullName
                            Case "Buyer2"
                                ' Looked up by BSORDER 2 rather than by position in BSInfo, while
                                ' load paired buyers by their position in BSInfo.
                                buyer2InfoRed = ccFile.BSInfo.Where(Function(ByVal bs As BSINFO) bs.BSFLAG = "B" AndAlso bs.BSORDER = 2).Select(Function(ByVal bs As BSINFO) bs).SingleOrDefault()
                                If buyer2InfoRed Is Nothing Then
                                    buyer2InfoRed = New BSINFO()
                                    buyer2InfoRed.BSFLAG = "B"
                                    buyer2InfoRed.BSORDER = 2
                                End If
                                ' When the report had fewer buyers, buyerInfoRed(1) is a blank
                                ' entry, so every name field of the stored second buyer is set to
                                ' empty text.
                                Dim buyer As BuyersSellers = buyerInfoRed(1)
                                buyer2InfoRed.BSFIRST = buyer.firstName
                                buyer2InfoRed.BSMIDDLE = buyer.middleName
                                buyer2InfoRed.BSLASTNAME = buyer.lastName
                                buyer2InfoRed.BSSUFFIX = buyer.suffixName
                                buyer2InfoRed.BSNAME = buyer.fullName
                            Case "Buyer3"
                                buyer3InfoRed = ccFile.BSInfo.Where(Function(ByVal bs As BSINFO) bs.BSFLAG = "B" AndAlso bs.BSORDER = 3).Select(Function(ByVal bs As BSINFO) bs).SingleOrDefault()
                                If buyer3InfoRed Is Nothing Then
                                    buyer3InfoRed = New BSINFO()
                                    buyer3InfoRed.BSFLAG = "B"
                                    buyer3InfoRed.BSORDER = 3
                                End If
                                Dim buyer As BuyersSellers = buyerInfoRed(2)
                                buyer3InfoRed.BSFIRST = buyer.firstName
                                buyer3InfoRed.BSMIDDLE = buyer.middleName
                                buyer3InfoRed.BSLASTNAME = buyer.lastName
                                buyer3InfoRed.BSSUFFIX = buyer.suffixName
                                buyer3InfoRed.BSNAME = buyer.fullName
                            Case "Buyer4"
                                buyer4InfoRed = ccFile.BSInfo.Where(Function(ByVal bs As BSINFO) bs.BSFLAG = "B" AndAlso bs.BSORDER = 4).Select(Function(ByVal bs As BSINFO) bs).SingleOrDefault()
                                If buyer4InfoRed Is Nothing Then
                                    buyer4InfoRed = New BSINFO()
                                    buyer4InfoRed.BSFLAG = "B"
                                    buyer4InfoRed.BSORDER = 4
                                End If
                                Dim buyer As BuyersSellers = buyerInfoRed(3)
                                buyer4InfoRed.BSFIRST = buyer.firstName
                                buyer4InfoRed.BSMIDDLE = buyer.middleName
                                buyer4InfoRed.BSLASTNAME = buyer.lastName
                                buyer4InfoRed.BSSUFFIX = buyer.suffixName
                                buyer4InfoRed.BSNAME = buyer.fullName
                            Case "Seller1"
                                ' Sellers are looked up by flag S and order, with the same rules
                                ' as buyers.
                                seller1InfoRed = ccFile.BSInfo.Where(Function(ByVal bs As BSINFO) bs.BSFLAG = "S" AndAlso bs.BSORDER = 1).Select(Function(ByVal bs As BSINFO) bs).SingleOrDefault()
                                If seller1InfoRed Is Nothing Then
                                    seller1InfoRed = New BSINFO()
                                    seller1InfoRed.BSFLAG = "S"
                                    seller1InfoRed.BSORDER = 1
                                End If
                                ' sellerInfoRed(0) exists whenever a Seller1 row exists, because
                                ' load records every position before comparing.
                                Dim seller As BuyersSellers = sellerInfoRed(0)
                                seller1InfoRed.BSFIRST = seller.firstName
                                seller1InfoRed.BSMIDDLE = seller.middleName
                                seller1InfoRed.BSLASTNAME = seller.lastName
                                seller1InfoRed.BSSUFFIX = seller.suffixName
                                seller1InfoRed.BSNAME = seller.fullName
                            Case "Seller2"
                                seller2InfoRed = ccFile.BSInfo.Where(Function(ByVal bs As BSINFO) bs.BSFLAG = "S" AndAlso bs.BSORDER = 2).Select(Function(ByVal bs As BSINFO) bs).SingleOrDefault()
                                If seller2InfoRed Is Nothing Then
                                    seller2InfoRed = New BSINFO()
                                    seller2InfoRed.BSFLAG = "S"
                                    seller2InfoRed.BSORDER = 2
                                End If
                                Dim seller As BuyersSellers = sellerInfoRed(1)
                                seller2InfoRed.BSFIRST = seller.firstName
                                seller2InfoRed.BSMIDDLE = seller.middleName
                                seller2InfoRed.BSLASTNAME = seller.lastName
                                seller2InfoRed.BSSUFFIX = seller.suffixName
                                seller2InfoRed.BSNAME = seller.fullName
                            Case "Seller3"
                                seller3InfoRed = ccFile.BSInfo.Where(Function(ByVal bs As BSINFO) bs.BSFLAG = "S" AndAlso bs.BSORDER = 3).Select(Function(ByVal bs As BSINFO) bs).SingleOrDefault()
                                If seller3InfoRed Is Nothing Then
                                    seller3InfoRed = New BSINFO()
                                    seller3InfoRed.BSFLAG = "S"
                                    seller3InfoRed.BSORDER = 3
                                End If
                                Dim seller As BuyersSellers = sellerInfoRed(2)
                                seller3InfoRed.BSFIRST = seller.firstName
                                seller3InfoRed.BSMIDDLE = seller.middleName
                                seller3InfoRed.BSLASTNAME = seller.lastName
                                seller3InfoRed.BSSUFFIX = seller.suffixName
                                seller3InfoRed.BSNAME = seller.fullName
                            Case "Seller4"
                                seller4InfoRed = ccFile.BSInfo.Where(Function(ByVal bs As BSINFO) bs.BSFLAG = "S" AndAlso bs.BSORDER = 4).Select(Function(ByVal bs As BSINFO) bs).SingleOrDefault()
                                If seller4InfoRed Is Nothing Then
                                    seller4InfoRed = New BSINFO()
                                    seller4InfoRed.BSFLAG = "S"
                                    seller4InfoRed.BSORDER = 4
                                End If
                                Dim seller As BuyersSellers = sellerInfoRed(3)
                                seller4InfoRed.BSFIRST = seller.firstName
                                seller4InfoRed.BSMIDDLE = seller.middleName
                                seller4InfoRed.BSLASTNAME = seller.lastName
                                seller4InfoRed.BSSUFFIX = seller.suffixName
                                seller4InfoRed.BSNAME = seller.fullName
                        End Select
                    End If
                Next
                ' Each table is written at most once, after all checked rows have been applied to
                ' ccFile in memory. The writes run one after another, so an exception part way
                ' through leaves the earlier writes in place.
                If updateCcMaster Then
                    Dim db As CcMasterDAL = New CcMasterDAL(args(2), dbEngine)
                    ' Each update is keyed by the trimmed file number.
                    db.UpdateRecord(ccFile.CCMaster, args(1).Trim())
                End If
                If updatePropertyInfo Then
                    Dim db As PropertyDAL = New PropertyDAL(args(2), dbEngine)
                    ' Only the first property is written, which is the same property every
                    ' comparison used.
                    db.UpdateRecord(ccFile.Property(0), args(1).Trim())
                End If
                If updateDisclosure Then
                    Dim db As DisclosureDAL = New DisclosureDAL(args(2), dbEngine)
                    db.SaveDisclosure(ccFile.Disclosure(0), args(1).Trim())
                End If
                If updateCommitment Then
                    ' Changes to EFFDATE and EFFTIME go out together in one commitment update.
                    Dim db As TiCommitsDAL = New TiCommitsDAL(args(2), dbEngine)
                    db.UpdateRecord(ccFile.TiCommit, args(1).Trim())
                End If
                If updateLender Then
                    Dim db As TiLendersDAL = New TiLendersDAL(args(2), dbEngine)
                    db.UpdateRecord(ccFile.TiLender, args(1).Trim())
                End If
                If updateOwner Then
                    Dim db As TiOwnersDAL = New TiOwnersDAL(args(2), dbEngine)
                    db.UpdateRecord(ccFile.TiOwner, args(1).Trim())
                End If
                If buyer1InfoRed IsNot Nothing Then
                    Dim db As BsInfoDAL = New BsInfoDAL(args(2), dbEngine)
                    ' A BSINFO built new above goes to the same UpdateRecord call as an existing
                    ' one.
                    db.UpdateRecord(buyer1InfoRed, args(1).Trim())
                End If
                If buyer2InfoRed IsNot Nothing Then
                    Dim db As BsInfoDAL = New BsInfoDAL(args(2), dbEngine)
                    db.UpdateRecord(buyer2InfoRed, args(1).Trim())
                End If
                If buyer3InfoRed IsNot Nothing Then
                    Dim db As BsInfoDAL = New BsInfoDAL(args(2), dbEngine)
                    db.UpdateRecord(buyer3InfoRed, args(1).Trim())
                End If
                If buyer4InfoRed IsNot Nothing Then
                    Dim db As BsInfoDAL = New BsInfoDAL(args(2), dbEngine)
                    db.UpdateRecord(buyer4InfoRed, args(1).Trim())
                End If
                If seller1InfoRed IsNot Nothing Then
                    Dim db As BsInfoDAL = New BsInfoDAL(args(2), dbEngine)
                    db.UpdateRecord(seller1InfoRed, args(1).Trim())
                End If
                If seller2InfoRed IsNot Nothing Then
                    Dim db As BsInfoDAL = New BsInfoDAL(args(2), dbEngine)
                    db.UpdateRecord(seller2InfoRed, args(1).Trim())
                End If
                If seller3InfoRed IsNot Nothing Then
                    Dim db As BsInfoDAL = New BsInfoDAL(args(2), dbEngine)
                    db.UpdateRecord(seller3InfoRed, args(1).Trim())
                End If
                If seller4InfoRed IsNot Nothing Then
                    Dim db As BsInfoDAL = New BsInfoDAL(args(2), dbEngine)
                    db.UpdateRecord(seller4InfoRed, args(1).Trim())
                End If
                ' The partner response status is set only after every update above has succeeded,
                ' and never for client 591.
                If ccFile.CCMaster.ClientID <> 591 Then
                    ' The status is set only when at least one response exists. This step runs
                    ' even when no rows were checked.
                    If responses.Count > 0 Then
                        Using ccfiles As New ccLink.TelteNexClient
                            ccfiles.SetTblTitlePartnerResponseStatus(responses(0).OrderId, ccFile.CCMaster.CCMasterID, ccFile.CCMaster.ClientID, "RedVisionTitleSearch", False)
                        End Using
                    End If
                End If
            Catch ex As Exception
                ' The message shows any failure. Updates that finished before it stay written, and
                ' the status is not set.
                MessageBox.Show(ex.Message)
            End Try
        End Using
        ' This runs outside the Try, so the dialog closes after an error message as well as after
        ' success.
        Close()
    End Sub

    Private Sub uxCancel_Click(sender As Object, e As EventArgs) Handles uxCancel.Click
        ' Closing here writes nothing more, but the sections and deed saved during load remain.
        Close()
    End Sub

    ''' <summary>
    ''' Sets only the check box column. The change takes effect when Accept Changes reads the rows.
    ''' </summary>
    Private Sub uxSelectAll_Click(sender As Object, e As EventArgs) Handles uxSelectAll.Click
        For Each row As GridViewRowInfo In uxLienSearchDocumentsGridView.Rows
            ' True in column 0 is the value Accept Changes tests for each row.
            row.Cells(0).Value = True
        Next
    End Sub

    Private Sub uxUnselectAll_Click(sender As Object, e As EventArgs) Handles uxUnselectAll.Click
        ' With every box cleared, Accept Changes writes no table but still reaches the response
        ' status step and then closes.
        For Each row As GridViewRowInfo In uxLienSearchDocumentsGridView.Rows
            row.Cells(0).Value = False
        Next
    End Sub

    ''' <summary>
    ''' Joins first, middle and last names with spaces and adds ", suffix" at the end, skipping
    ''' empty parts. First "A", last "B" and suffix "Jr" give "A B, Jr". Parts the report omitted
    ''' stay Nothing and are skipped the same way.
    ''' </summary>
    Private Function BuildFullName(buyerSeller As BuyersSellers) As String
        Dim fullName As String = String.Empty
        ' fullName starts as the first name alone, so a first name with no other parts is returned
        ' only trimmed.
        fullName = buyerSeller.firstName
        ' The Trim after each join drops the leading space when earlier parts are empty, so a
        ' middle "M" and last "L" alone give "M L".
        If buyerSeller.middleName <> String.Empty Then fullName = Trim(fullName & " " & buyerSeller.middleName)
        If buyerSeller.lastName <> String.Empty Then fullName = Trim(fullName & " " & buyerSeller.lastName)
        ' A name made of only the suffix "Jr" becomes ", Jr".
        If buyerSeller.suffixName <> String.Empty Then fullName = Trim(fullName & ", " & buyerSeller.suffixName)
        Return fullName.Trim()
    End Function

    ''' <summary>
    ''' The empty check runs after Load has finished, so the report sections and deed are already
    ''' saved even when no differences are shown.
    ''' </summary>
    Private Sub RedVisionDifferences_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' differences is the list bound to the grid, so its count equals the number of rows shown.
        If differences.Count = 0 Then
            MessageBox.Show("No data differences found.", "Data Differences")
            Close()
        End If
    End Sub
End Class
