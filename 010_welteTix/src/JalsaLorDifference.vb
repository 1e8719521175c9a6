' Compares a title search response for one file against the file's stored data and lets the user
' pick which changes to write back. On load the form fetches the file through the service client
' and reads the response XML, taken from theXml or from the last received response. It builds a
' grid of field differences, collects deed data and the legal description, assembles requirement,
' insured-instrument and exception text, and presets the five section checkboxes. All state passes
' from the load handler to the accept handler through the form's fields, so Load must finish
' before anything is saved. A response that begins with a C2GoResult element takes a shorter path
' that offers only the parcel id and the legal description.
Imports System.Windows.Forms
Imports Telerik.WinControls

''' <summary>
''' The form reads its inputs from public fields that nothing in this class assigns: args,
''' responses, dbEngine and optionally theXml. These must be filled before the form loads, because
''' Load indexes args and responses without checking them first.
''' </summary>
Public Class JalsaLorDifference
    ''' <summary>
    ''' args(0) is passed as the client id and args(1), trimmed, as the file number when the file is
    ''' fetched. args(1) also appears in every window title and every save call. args(2), with its
    ''' last six characters cut off, locates Options.xml and is handed unchanged to every data
    ''' access object built when saving.
    ''' </summary>
    Public args As String()
    ''' <summary>
    ''' When non-empty, this XML is parsed instead of the last response's TitleAgentXML. The C2Go
    ''' check further down still reads the last response, so responses must hold at least one entry
    ''' either way.
    ''' </summary>
    Public theXml As String = String.Empty
    Private xmlFile As String = String.Empty
    ''' <summary>
    ''' One row per field whose incoming value differs from the stored one, bound to the grid. The
    ''' accept handler reads the rows back through the grid's cells, including the user's checkbox
    ''' column, rather than from this list.
    ''' </summary>
    Dim differences As New List(Of DataDifferences)
    ''' <summary>
    ''' The full file fetched during Load. The accept handler edits its parts in place and then
    ''' passes those same objects to the data access objects, so the edits and the saves must use
    ''' this one instance.
    ''' </summary>
    Dim ccFile As ccLink.FullFile
    Public orderId As Long = 0
    ''' <summary>
    ''' Responses received for the order. Load parses the last entry, while the accept handler
    ''' passes the OrderId of the first entry when it sets the response status.
    ''' </summary>
    Public responses() As ccLink.tblTitlePartnerResponse
    ''' <summary>
    ''' Font name and size in points, read from Options.xml. The size is multiplied by 20 wherever
    ''' it is applied, because the text controls take twips; a size of 12 becomes 240.
    ''' </summary>
    Dim fontName As String = String.Empty
    Dim fontSize As String = String.Empty
    ''' <summary>
    ''' Tab spacing in inches from Options.xml. It defaults to ".5" when blank and is turned into
    ''' the cumulative twip positions in tabStops.
    ''' </summary>
    Dim tabs As String = String.Empty
    ''' <summary>
    ''' Fourteen cumulative tab positions in twips, built once in Load and applied to the scratch
    ''' and collecting text controls and to each new-format phrase's paragraph format.
    ''' </summary>
    Dim tabStops As New List(Of Integer)
    ''' <summary>
    ''' Passed unchanged to every data access object constructed in the accept handler.
    ''' </summary>
    Public dbEngine As DbRoutines = Nothing
    ''' <summary>
    ''' Deed built lazily from the TXT* data fields. It stays Nothing when the response carries none
    ''' of them, which disables the deeds checkbox and skips the deed save.
    ''' </summary>
    Dim Deeds As ccLink.DEED = Nothing
    ''' <summary>
    ''' Insured-instrument, requirement, exception and legal texts collected during Load. In the
    ''' older XML format the first three are plain text with "[#]" markers. In the newer format they
    ''' hold RTF saved from the collecting text controls, and the accept handler stores them in
    ''' whichever form they hold. The legal text is plain in every path.
    ''' </summary>
    Dim additional As String = String.Empty
    Dim requirements As String = String.Empty
    Dim exceptions As String = String.Empty
    Dim legal As String = String.Empty
    Dim additionalRtf As New List(Of JALROVIOParagraphs)
    Dim requirementsRtf As New List(Of JALROVIOParagraphs)
    Dim exceptionsRtf As New List(Of JALROVIOParagraphs)
    Dim legalRtf As New List(Of JALROVIOParagraphs)
    ''' <summary>
    ''' True when any exception phrase in the response carries a ShowNumbering element. It decides
    ''' how phrases are parsed in Load, and whether the section texts must still pass through the
    ''' scratch control before being saved as parcels.
    ''' </summary>
    Dim isNewFormat As Boolean = False


    ''' <summary>
    ''' Builds all of the form's state. The work runs inside a WaitCursor and a single Try, so any
    ''' failure is shown in a message box and the form stays open with whatever had been filled so
    ''' far. Such failures include an unreachable service, a missing Options.xml, malformed XML or a
    ''' missing element.
    ''' </summary>
    Private Sub JalsaLorDifference_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim textFontName As String = String.Empty
        Dim textFontSize As String = String.Empty
        Dim diff As DataDifferences = Nothing

        Dim columnNode As Xml.XmlNode = Nothing
        Dim nameNode As Xml.XmlNode = Nothing
        Dim valueNode As Xml.XmlNode = Nothing
        Dim vested As String = String.Empty

        ' The title is set and repainted before the slow work below, so the file number is visible
        ' while the wait cursor shows.
        Me.Text = "Services Gateway - Title Search Accept Changes (JALROVIO) - " & Me.args(1).Trim
        Me.Refresh()
        Using New WaitCursor
            Try
                Dim doc As New Xml.XmlDocument
                ' A non-empty theXml takes priority. Otherwise an empty response list, or a last
                ' response with empty XML, closes the form with a message. The Exit Sub inside the
                ' Using still disposes the wait cursor.
                If Me.theXml <> String.Empty Then
                    doc.LoadXml(Me.theXml)
                Else
                    If Me.responses.Count = 0 Then
                        MessageBox.Show("No response has been received.", "No Response")
                        Me.Close()
                        Exit Sub
                    End If
                    If Me.responses(Me.responses.Count - 1).TitleAgentXML = String.Empty Then
                        MessageBox.Show("No response has been received.", "No Response")
                        Me.Close()
                        Exit Sub
                    End If
                    doc.LoadXml(Me.responses(Me.responses.Count - 1).TitleAgentXML)
                End If

                Dim topMargin As String = String.Empty
                Dim rightMargin As String = String.Empty
                Dim bottomMargin As String = String.Empty
                Dim leftMargin As String = String.Empty


                Dim parentDoc As New Xml.XmlDocument
                ' The Options.xml path comes from args(2): it is upper-cased, its last six
                ' characters are cut off, and "\Options.xml" is appended. For example,
                ' "C:\ROOT\FILES" keeps its first seven characters, "C:\ROOT", giving
                ' "C:\ROOT\Options.xml". A value shorter than six characters makes Substring
                ' throw.
                parentDoc.Load(Me.args(2).ToUpper.Substring(0, Me.args(2).Length - 6) & "\Options.xml")
                ' Only the children of /CompanyOptions/FontsMargins are read. Unknown child names
                ' are ignored, and missing ones keep their empty defaults.
                Dim fontsNode As Xml.XmlNode = parentDoc.DocumentElement.SelectSingleNode("/CompanyOptions/FontsMargins")
                For Each childnode As Xml.XmlNode In fontsNode.ChildNodes
                    Select Case childnode.Name
                        Case "TextFontName"
                            Me.fontName = childnode.InnerText
                        Case "TextFontSize"
                            Me.fontSize = childnode.InnerText
                        Case "TextTabStops"
                            Me.tabs = childnode.InnerText
                        Case "TextMarginLeft"
                            leftMargin = childnode.InnerText
                        Case "TextMarginRight"
                            rightMargin = childnode.InnerText
                        Case "TextMarginTop"
                            topMargin = childnode.InnerText
                        Case "TextMarginBottom"
                            bottomMargin = childnode.InnerText
                    End Select
                Next
                ' The left margin is forced to zero whatever Options.xml says. Because leftMargin
                ' is a String, it becomes "0", which CDbl later reads back as 0.
                leftMargin = 0
                Dim tabTotal As Integer = 0
                Dim tabTwips As Integer = 0
                ' ".5" inch times 1440 twips per inch gives 720, and the loop adds that step
                ' fourteen times: 720, 1440, 2160 … up to 10080. CDbl uses the current culture, so
                ' the option value must be written in that culture's decimal form.
                If Me.tabs = String.Empty Then Me.tabs = ".5"
                tabTwips = CDbl(Me.tabs) * 1440
                For i As Integer = 1 To 14
                    tabTotal += tabTwips
                    Me.tabStops.Add(tabTotal)
                Next

                ' The file is fetched fresh by client id and trimmed file number. The Using
                ' disposes the client right after the single call.
                Using cc As New ccLink.TelteNexClient
                    Me.ccFile = cc.GetFullFileInfoByClientIDAndFileNo(Me.args(0), Me.args(1).Trim)
                End Using

                ' C2Go responses are deserialized with XmlSerializer and handled entirely in this
                ' block, which ends with Exit Sub. None of the DataFields, vesting, phrase or deed
                ' parsing below runs for them. The test reads the last response even when theXml
                ' was supplied.
                If Me.responses(Me.responses.Count - 1).TitleAgentXML.StartsWith("<C2GoResult>") Then
                    Dim xmlSer As New Xml.Serialization.XmlSerializer(GetType(FATICC2Go.C2GoResult))
                    Dim xmlResults As FATICC2Go.C2GoResult
                    Using reader = New IO.StringReader(Me.responses(Me.responses.Count - 1).TitleAgentXML)
                        xmlResults = xmlSer.Deserialize(reader)
                    End Using
                    ' Only the legal description and the parcel number are taken from a C2Go
                    ' result; a result without PropertyInfo yields an empty grid.
                    If Not xmlResults.PropertyInfo Is Nothing Then
                        If Not xmlResults.PropertyInfo.LegalDescription Is Nothing Then
                            Me.legal = xmlResults.PropertyInfo.LegalDescription.Text
                            ' This legal checkbox rule repeats the one near the end of Load. Blank
                            ' text disables the box. Otherwise the box starts checked only when
                            ' Property(0) has no existing parcel of type "LGL", so an existing
                            ' legal description is replaced only if the user checks it.
                            ' SingleOrDefault throws if two or more such parcels exist.
                            If Me.legal.Trim.Length = 0 Then
                                Me.uxLegalCheckBox.ToggleState = Enumerations.ToggleState.Off
                                Me.uxLegalCheckBox.Enabled = False
                            Else
                                If (From b In Me.ccFile.Parcel
                                    Where b.PROPID = Me.ccFile.Property(0).PROPIDENT AndAlso b.TYPECODE = "LGL" Select b).SingleOrDefault Is Nothing Then
                                    Me.uxLegalCheckBox.ToggleState = Enumerations.ToggleState.On
                                Else
                                    Me.uxLegalCheckBox.ToggleState = Enumerations.ToggleState.Off
                                End If
                            End If
                            ' A C2Go result feeds none of the other four sections, so their
                            ' checkboxes are disabled here. This happens only inside the
                            ' LegalDescription branch; without that element they keep whatever
                            ' state they already had.
                            Me.uxInsuredInstrumentsCheckBox.Enabled = False
                            Me.uxRequirementsCheckBox.Enabled = False
                            Me.uxExceptionsCheckBox.Enabled = False
                            Me.uxDeedsCheckBox.Enabled = False
                        End If
                        If Not xmlResults.PropertyInfo.LegalDescription Is Nothing AndAlso Not xmlResults.PropertyInfo.LegalDescription.LegalPropertyAddress Is Nothing Then
                            ' The parcel number is compared case-insensitively with the stored
                            ' parcel id. A mismatch is recorded under the code "PARCELID", which
                            ' the accept handler writes to the same column as "1PI1TXIDA".
                            If Not String.Equals(xmlResults.PropertyInfo.LegalDescription.LegalPropertyAddress.ParcelNumber, Me.ccFile.Property(0).PARCELID, StringComparison.CurrentCultureIgnoreCase) Then
                                diff = New DataDifferences
                                diff.Code = "PARCELID"
                                diff.Name = "Parcel ID"
                                diff.NewValue = xmlResults.PropertyInfo.LegalDescription.LegalPropertyAddress.ParcelNumber
                                diff.CurrentValue = Me.ccFile.Property(0).PARCELID
                                diff.Description = "Parcel Id"
                                Me.differences.Add(diff)
                            End If
                        End If
                    End If

                    ' The title, grid binding and empty-grid text follow the same steps as the XML
                    ' path further down.
                    Me.Text = "Services Gateway - Clear2Go Accept Changes (JALROVIO) - " & Me.args(1).Trim
                    Me.uxLienSearchDocumentsGridView.DataSource = Me.differences
                    If Me.differences.Count > 0 Then
                        Me.uxLienSearchDocumentsGridView.ChildRows.Item(0).IsCurrent = True
                    Else
                        Me.uxLienSearchDocumentsGridView.TableElement.Text = "No differences found"
                    End If
                    Call HelperFunctions.ResizeGridColumns(Me.uxLienSearchDocumentsGridView)

                    Exit Sub
                End If
                ' Every DataFields child must have Code, Name and Value children. Codes are
                ' matched upper-cased, and codes that are not listed, or that have empty Case
                ' branches, add no row. Each comparison below adds a row only when the incoming
                ' text differs from the stored value; most comparisons ignore case.
                Dim dataFieldsNode As Xml.XmlNode = doc.DocumentElement.SelectSingleNode("/Document/DataFields")
                If Not dataFieldsNode Is Nothing Then
                    For Each dataFieldNode As Xml.XmlNode In dataFieldsNode.ChildNodes
                        columnNode = dataFieldNode.SelectSingleNode("Code")
                        nameNode = dataFieldNode.SelectSingleNode("Name")
                        valueNode = dataFieldNode.SelectSingleNode("Value")
                        Select Case columnNode.InnerText.ToUpper
                            Case "TCFILEA"

                            Case "BSNAMEA"

                            Case "BSMADAA"

                            Case "BSMCSZA"

                            ' The stored effective date and time are rebuilt as a Date, the
                            ' incoming value is normalised, and the two are compared as
                            ' "MM/dd/yyyy hh:mm tt" strings.
                            Case "C1EFDTA"
                                If Me.ccFile.TiCommit.EFFDATE.HasValue Then
                                    Dim currentDate As String = Me.ccFile.TiCommit.EFFDATE.Value.ToString("MM/dd/yyyy")
                                    Dim currentTime As String = String.Empty
                                    If Me.ccFile.TiCommit.EFFTIME.HasValue Then
                                        currentTime = Me.ccFile.TiCommit.EFFTIME.ToString
                                    End If
                                    Dim currentEffective As Date = Date.MinValue
                                    ' EFFTIME holds the time as HHmmss digits, with "-1" or "0"
                                    ' meaning date only. For example, 93000 pads to "093000", is
                                    ' split into "09:30:00", and together with EFFDATE 06/15/2020
                                    ' parses as 06/15/2020 09:30 AM.
                                    If currentTime = "-1" OrElse currentTime = "0" Then
                                        currentEffective = Date.Parse(currentDate, Globalization.CultureInfo.InvariantCulture)
                                    Else
                                        If currentTime.Length < 6 Then currentTime = currentTime.PadLeft(6, "0"c)
                                        currentTime = Mid(currentTime, 1, 2) & ":" & Mid(currentTime, 3, 2) & ":" & Mid(currentTime, 5)
                                        currentEffective = Date.Parse(currentDate & " " & currentTime, Globalization.CultureInfo.InvariantCulture)
                                    End If
                                    ' Dots are removed and the text upper-cased so "a.m." parses
                                    ' as "AM". A parsed time of exactly midnight is treated as no
                                    ' time and replaced with 08:00 AM. For example, "6/15/2020"
                                    ' formats as "06/15/2020 12:00 AM" and then becomes
                                    ' "06/15/2020 08:00 AM". An empty value stays empty.
                                    Dim newEffective As String = valueNode.InnerText.Replace(".", String.Empty).ToUpper
                                    If newEffective <> String.Empty Then
                                        newEffective = CDate(newEffective).ToString("MM/dd/yyyy hh:mm tt")
                                        If CDate(newEffective).ToString("hh:mm tt") = "12:00 AM" Then
                                            newEffective = CDate(newEffective).ToString("MM/dd/yyyy") & " 08:00 AM"
                                        End If
                                    End If
                                    If Not String.Equals(newEffective, currentEffective.ToString("MM/dd/yyyy hh:mm tt"), StringComparison.CurrentCultureIgnoreCase) Then
                                        diff = New DataDifferences
                                        diff.Code = columnNode.InnerText.ToUpper
                                        diff.Name = nameNode.InnerText
                                        diff.NewValue = newEffective
                                        diff.CurrentValue = currentEffective.ToString("MM/dd/yyyy hh:mm tt")
                                        diff.Description = "Commitment Effective Date"
                                        Me.differences.Add(diff)
                                    End If
                                Else
                                    ' With no stored effective date, a row is always added with an
                                    ' empty current value, even when the incoming value is empty
                                    ' as well.
                                    Dim newEffective As String = valueNode.InnerText.Replace(".", String.Empty).ToUpper
                                    If newEffective <> String.Empty Then
                                        newEffective = CDate(newEffective).ToString("MM/dd/yyyy hh:mm tt")
                                        If CDate(newEffective).ToString("hh:mm tt") = "12:00 AM" Then
                                            newEffective = CDate(newEffective).ToString("MM/dd/yyyy") & " 08:00 AM"
                                        End If
                                    End If
                                    diff = New DataDifferences
                                    diff.Code = columnNode.InnerText.ToUpper
                                    diff.Name = nameNode.InnerText
                                    diff.NewValue = newEffective
                                    diff.CurrentValue = String.Empty
                                    diff.Description = "Commitment Effective Date"
                                    Me.differences.Add(diff)
                                End If
                            Case "OWNLIABA"
                                ' Coverage is compared as text against the stored decimal
                                ' converted to a whole number. Convert.ToInt64 rounds to the
                                ' nearest integer with halves going to even, so a stored 250000.00
                                ' reads as "250000".
                                If valueNode.InnerText <> Convert.ToInt64(Me.ccFile.TiOwner.COVERAGE.Value).ToString Then
                                    diff = New DataDifferences
                                    diff.Code = columnNode.InnerText.ToUpper
                                    diff.Name = nameNode.InnerText
                                    diff.NewValue = valueNode.InnerText
                                    diff.CurrentValue = Convert.ToInt64(Me.ccFile.TiOwner.COVERAGE.Value).ToString
                                    diff.Description = "Owner's Policy Coverage"
                                    Me.differences.Add(diff)
                                End If
                            Case "NLLIABA"
                                ' The loan amount is compared only when one is stored; with none
                                ' stored, no row is added whatever the response says. The
                                ' comparison uses the stored value's exact ToString text.
                                If Me.ccFile.CCMaster.LOANAMOUNT.HasValue Then
                                    If valueNode.InnerText <> Me.ccFile.CCMaster.LOANAMOUNT.ToString Then
                                        diff = New DataDifferences
                                        diff.Code = columnNode.InnerText.ToUpper
                                        diff.Name = nameNode.InnerText
                                        diff.NewValue = valueNode.InnerText
                                        diff.CurrentValue = CStr(Me.ccFile.CCMaster.LOANAMOUNT.Value)
                                        diff.Description = "Loan Amount"
                                        Me.differences.Add(diff)
                                    End If
                                End If
                            Case "EST1TYPA"
                                ' Estate type is compared with the lender record for non-refinance
                                ' files and with the owner record for refinances. The accept
                                ' handler writes back to the same record by the same rule, so the
                                ' two branches must stay in step.
                                If Me.ccFile.CCMaster.REFINANCE = False Then
                                    If Not String.Equals(valueNode.InnerText, Me.ccFile.TiLender.ESTATETYP, StringComparison.CurrentCultureIgnoreCase) Then
                                        diff = New DataDifferences
                                        diff.Code = columnNode.InnerText.ToUpper
                                        diff.Name = nameNode.InnerText
                                        diff.NewValue = valueNode.InnerText
                                        diff.CurrentValue = Me.ccFile.TiLender.ESTATETYP
                                        diff.Description = "Estate Type"
                                        Me.differences.Add(diff)
                                    End If
                                Else
                                    If Not String.Equals(valueNode.InnerText, Me.ccFile.TiOwner.ESTATETYP, StringComparison.CurrentCultureIgnoreCase) Then
                                        diff = New DataDifferences
                                        diff.Code = columnNode.InnerText.ToUpper
                                        diff.Name = nameNode.InnerText
                                        diff.NewValue = valueNode.InnerText
                                        diff.CurrentValue = Me.ccFile.TiOwner.ESTATETYP
                                        diff.Description = "Estate Type"
                                        Me.differences.Add(diff)
                                    End If
                                End If
                            Case "BUNAMRELA"
                                ' Buyer names joined are compared case-insensitively with the
                                ' master record's BNAMESJOIN.
                                If Not String.Equals(valueNode.InnerText, Me.ccFile.CCMaster.BNAMESJOIN, StringComparison.CurrentCultureIgnoreCase) Then
                                    diff = New DataDifferences
                                    diff.Code = columnNode.InnerText.ToUpper
                                    diff.Name = nameNode.InnerText
                                    diff.NewValue = valueNode.InnerText
                                    diff.CurrentValue = Me.ccFile.CCMaster.BNAMESJOIN
                                    diff.Description = "Buyer's Names Joined"
                                    Me.differences.Add(diff)
                                End If
                            Case "BUVESTA"
                                ' A buyer vesting value is kept only while nothing has been
                                ' captured yet, while any non-empty seller vesting overwrites it.
                                ' A non-empty seller value therefore wins whatever the field
                                ' order. The result is compared once, after the loop.
                                If vested = String.Empty Then
                                    vested = valueNode.InnerText.Trim
                                End If
                            Case "SEVESTA"
                                If valueNode.InnerText <> String.Empty Then
                                    vested = valueNode.InnerText.Trim
                                End If
                            Case "1NLMTGCLA"
                                ' The incoming value is compared against LENDINSURE and LENDATTACH
                                ' joined end to end, so stored "ABC" and "DEF" compare as
                                ' "ABCDEF".
                                If Not String.Equals(valueNode.InnerText, Me.ccFile.CCMaster.LENDINSURE & Me.ccFile.CCMaster.LENDATTACH, StringComparison.CurrentCultureIgnoreCase) Then
                                    diff = New DataDifferences
                                    diff.Code = columnNode.InnerText.ToUpper
                                    diff.Name = nameNode.InnerText
                                    diff.NewValue = valueNode.InnerText
                                    diff.CurrentValue = Me.ccFile.CCMaster.LENDINSURE & Me.ccFile.CCMaster.LENDATTACH
                                    diff.Description = "Lender Insured & Attachment"
                                    Me.differences.Add(diff)
                                End If
                            Case "PI1LLEGA"
                                ' The legal description is not put in the grid; it is offered
                                ' through the legal checkbox instead. A later PI1LLEGA field
                                ' replaces an earlier one.
                                Me.legal = valueNode.InnerText
                            Case "EMPEMAILA"

                            Case "1PIADAB"
                                ' Every property comparison here and below targets Property(0),
                                ' the file's first property, case-insensitively. A file without
                                ' properties fails into the Catch.
                                If Not String.Equals(valueNode.InnerText, Me.ccFile.Property(0).PROPSTREET, StringComparison.CurrentCultureIgnoreCase) Then
                                    diff = New DataDifferences
                                    diff.Code = columnNode.InnerText.ToUpper
                                    diff.Name = nameNode.InnerText
                                    diff.NewValue = valueNode.InnerText
                                    diff.CurrentValue = Me.ccFile.Property(0).PROPSTREET
                                    diff.Description = "Property Street"
                                    Me.differences.Add(diff)
                                End If
                            Case "1PI1CTYB"
                                If Not String.Equals(valueNode.InnerText, Me.ccFile.Property(0).PROPCITY, StringComparison.CurrentCultureIgnoreCase) Then
                                    diff = New DataDifferences
                                    diff.Code = columnNode.InnerText.ToUpper
                                    diff.Name = nameNode.InnerText
                                    diff.NewValue = valueNode.InnerText
                                    diff.CurrentValue = Me.ccFile.Property(0).PROPCITY
                                    diff.Description = "Property City"
                                    Me.differences.Add(diff)
                                End If
                            Case "1PI1FSTAB"

                            Case "1PI1ZIPB"
                                If Not String.Equals(valueNode.InnerText, Me.ccFile.Property(0).PROPZIP, StringComparison.CurrentCultureIgnoreCase) Then
                                    diff = New DataDifferences
                                    diff.Code = columnNode.InnerText.ToUpper
                                    diff.Name = nameNode.InnerText
                                    diff.NewValue = valueNode.InnerText
                                    diff.CurrentValue = Me.ccFile.Property(0).PROPZIP
                                    diff.Description = "Property Zip"
                                    Me.differences.Add(diff)
                                End If
                            Case "1PI1BORG"
                                If Not String.Equals(valueNode.InnerText, Me.ccFile.Property(0).PROPTWNSHP, StringComparison.CurrentCultureIgnoreCase) Then
                                    diff = New DataDifferences
                                    diff.Code = columnNode.InnerText.ToUpper
                                    diff.Name = nameNode.InnerText
                                    diff.NewValue = valueNode.InnerText
                                    diff.CurrentValue = Me.ccFile.Property(0).PROPTWNSHP
                                    diff.Description = "Property Township"
                                    Me.differences.Add(diff)
                                End If
                            Case "1PI1CNTA"
                                If Not String.Equals(valueNode.InnerText, Me.ccFile.Property(0).PROPCOUNTY, StringComparison.CurrentCultureIgnoreCase) Then
                                    diff = New DataDifferences
                                    diff.Code = columnNode.InnerText.ToUpper
                                    diff.Name = nameNode.InnerText
                                    diff.NewValue = valueNode.InnerText
                                    diff.CurrentValue = Me.ccFile.Property(0).PROPCOUNTY
                                    diff.Description = "Property County"
                                    Me.differences.Add(diff)
                                End If
                            Case "1PI1FSTAA"
                                If Not String.Equals(valueNode.InnerText, Me.ccFile.Property(0).PROPSTATE, StringComparison.CurrentCultureIgnoreCase) Then
                                    diff = New DataDifferences
                                    diff.Code = columnNode.InnerText.ToUpper
                                    diff.Name = nameNode.InnerText
                                    diff.NewValue = valueNode.InnerText
                                    diff.CurrentValue = Me.ccFile.Property(0).PROPSTATE
                                    diff.Description = "Property State"
                                    Me.differences.Add(diff)
                                End If
                            Case "1PI1TXIDA"
                                If Not String.Equals(valueNode.InnerText, Me.ccFile.Property(0).PARCELID, StringComparison.CurrentCultureIgnoreCase) Then
                                    diff = New DataDifferences
                                    diff.Code = columnNode.InnerText.ToUpper
                                    diff.Name = nameNode.InnerText
                                    diff.NewValue = valueNode.InnerText
                                    diff.CurrentValue = Me.ccFile.Property(0).PARCELID
                                    diff.Description = "Parcel Id"
                                    Me.differences.Add(diff)
                                End If
                            Case "UWNAMEA"

                            Case "LOANNUM"
                                If Not String.Equals(valueNode.InnerText, Me.ccFile.CCMaster.LOANNO, StringComparison.CurrentCultureIgnoreCase) Then
                                    diff = New DataDifferences
                                    diff.Code = columnNode.InnerText.ToUpper
                                    diff.Name = nameNode.InnerText
                                    diff.NewValue = valueNode.InnerText
                                    diff.CurrentValue = Me.ccFile.CCMaster.LOANNO
                                    diff.Description = "Loan Number"
                                    Me.differences.Add(diff)
                                End If
                            Case "TXTDERVINSTRUTYPE"
                                ' The first TXT* code seen creates the deed, tied to Property(0)
                                ' and the file's master record. Each later code fills one column,
                                ' and a repeated code overwrites the earlier value. Dates go
                                ' through IsNullDate.
                                If Me.Deeds Is Nothing Then
                                    Me.Deeds = New ccLink.DEED
                                    Me.Deeds.PROPID = Me.ccFile.Property(0).PROPIDENT
                                    Me.Deeds.CCMasterID = Me.ccFile.CCMaster.CCMasterID
                                End If
                                Me.Deeds.TYPEOFDEED = valueNode.InnerText
                            Case "TXTGRANTOR"
                                If Me.Deeds Is Nothing Then
                                    Me.Deeds = New ccLink.DEED
                                    Me.Deeds.PROPID = Me.ccFile.Property(0).PROPIDENT
                                    Me.Deeds.CCMasterID = Me.ccFile.CCMaster.CCMasterID
                                End If
                                Me.Deeds.GRANTOR = valueNode.InnerText
                            Case "TXTGRANTEE"
                                If Me.Deeds Is Nothing Then
                                    Me.Deeds = New ccLink.DEED
                                    Me.Deeds.PROPID = Me.ccFile.Property(0).PROPIDENT
                                    Me.Deeds.CCMasterID = Me.ccFile.CCMaster.CCMasterID
                                End If
                                Me.Deeds.GRANTEE = valueNode.InnerText
                            Case "TXTDERVDEEDDATE"
                                If Me.Deeds Is Nothing Then
                                    Me.Deeds = New ccLink.DEED
                                    Me.Deeds.PROPID = Me.ccFile.Property(0).PROPIDENT
                                    Me.Deeds.CCMasterID = Me.ccFile.CCMaster.CCMasterID
                                End If
                                Me.Deeds.INSTRDATE = IsNullDate(valueNode.InnerText)
                            Case "TXTDERVRECDATE"
                                If Me.Deeds Is Nothing Then
                                    Me.Deeds = New ccLink.DEED
                                    Me.Deeds.PROPID = Me.ccFile.Property(0).PROPIDENT
                                    Me.Deeds.CCMasterID = Me.ccFile.CCMaster.CCMasterID
                                End If
                                Me.Deeds.RECDATE = IsNullDate(valueNode.InnerText)
                            Case "TXTDERVBOOK"
                                If Me.Deeds Is Nothing Then
                                    Me.Deeds = New ccLink.DEED
                                    Me.Deeds.PROPID = Me.ccFile.Property(0).PROPIDENT
                                    Me.Deeds.CCMasterID = Me.ccFile.CCMaster.CCMasterID
                                End If
                                Me.Deeds.BOOKPAGE = valueNode.InnerText
                            Case "TXTDERVPAGE"
                                If Me.Deeds Is Nothing Then
                                    Me.Deeds = New ccLink.DEED
                                    Me.Deeds.PROPID = Me.ccFile.Property(0).PROPIDENT
                                    Me.Deeds.CCMasterID = Me.ccFile.CCMaster.CCMasterID
                                End If
                                Me.Deeds.PAGENO = valueNode.InnerText
                            Case "TXTDERVINSTRUNO"
                                If Me.Deeds Is Nothing Then
                                    Me.Deeds = New ccLink.DEED
                                    Me.Deeds.PROPID = Me.ccFile.Property(0).PROPIDENT
                                    Me.Deeds.CCMasterID = Me.ccFile.CCMaster.CCMasterID
                                End If
                                Me.Deeds.DOCNUMBER = valueNode.InnerText
                        End Select
                    Next
                End If
                ' Vesting is compared once all fields are read. With no vesting field, vested
                ' stays empty, so any stored TITLEVEST other than an empty string produces a row.
                ' The row uses the code "TITLEVESTED", which the accept handler maps back to
                ' TITLEVEST.
                If Not String.Equals(vested, Me.ccFile.CCMaster.TITLEVEST, StringComparison.CurrentCultureIgnoreCase) Then
                    diff = New DataDifferences
                    diff.Code = "TITLEVESTED"
                    diff.Name = "TITLEVESTED"
                    diff.NewValue = vested
                    diff.CurrentValue = Me.ccFile.CCMaster.TITLEVEST
                    diff.Description = "Title Vested"
                    Me.differences.Add(diff)
                End If

                ' With rows present, making row 0 current selects the first difference; with none,
                ' the table shows the "No differences found" text instead.
                Me.uxLienSearchDocumentsGridView.DataSource = Me.differences
                If Me.differences.Count > 0 Then
                    Me.uxLienSearchDocumentsGridView.ChildRows.Item(0).IsCurrent = True
                Else
                    Me.uxLienSearchDocumentsGridView.TableElement.Text = "No differences found"
                End If
                Call HelperFunctions.ResizeGridColumns(Me.uxLienSearchDocumentsGridView)

                ' The format is chosen by whether any exception phrase has a ShowNumbering
                ' element. The title suffix shows which parser ran.
                If Not doc.DocumentElement.SelectSingleNode("/Document/Phrases/ExceptionPhrase/Phrase/ShowNumbering") Is Nothing Then
                    Me.isNewFormat = True
                    Me.Text = "Services Gateway - Title Search Accept Changes (JALROVIO)(esp) - " & Me.args(1).Trim
                Else
                    Me.Text = "Services Gateway - Title Search Accept Changes (JALROVIO)(xml) - " & Me.args(1).Trim
                End If

                ' exCount numbers requirement phrases across the whole response. Only the first
                ' one, or first two, decide whether a deed or mortgage text goes to insured
                ' instruments instead of requirements.
                Dim exCount As Integer = 0
                If Not Me.isNewFormat Then
                    ' In the old format each child of /Document/Phrases is a section element whose
                    ' Phrase child holds Text nodes. Section names other than RequirementPhrase
                    ' and ExceptionPhrase, and child names other than Text, are skipped. The
                    ' Phrases element and each section's Phrase child must exist.
                    Dim nodes As Xml.XmlNode = doc.DocumentElement.SelectSingleNode("/Document/Phrases")
                    For Each phraseNode As Xml.XmlNode In nodes.ChildNodes
                        Dim testNode As Xml.XmlNode = phraseNode.SelectSingleNode("Phrase")
                        For Each cNode As Xml.XmlNode In testNode.ChildNodes
                            Select Case cNode.Name
                                Case "Text"
                                    Dim sectionName As String = phraseNode.Name
                                    Select Case sectionName
                                        ' exCount counts every requirement Text node, including
                                        ' ones later dropped for being short. For a purchase
                                        ' (REFINANCE False), the first and second texts (exCount 1
                                        ' and 2) go to additional when they mention "deed" or
                                        ' "mortgage", but only outside Pennsylvania. Everything
                                        ' else goes to requirements. Additional entries are always
                                        ' numbered and skip the length check.
                                        Case "RequirementPhrase"
                                            exCount += 1
                                            If Me.ccFile.CCMaster.REFINANCE = False Then
                                                If exCount < 3 Then
                                                    If Me.ccFile.Property(0).PROPSTATE.ToLower <> "pennsylvania" Then
                                                        If cNode.InnerText.ToLower.Contains("deed") OrElse cNode.InnerText.ToLower.Contains("mortgage") Then
                                                            Me.additional &= "[#]" & vbTab & cNode.InnerText & vbCrLf & vbCrLf
                                                        Else
                                                            ' Entries shorter than five characters are dropped.
                                                            ' Those starting "NOTE:" or "NOTES" in any case are
                                                            ' kept without a number, and all others get the
                                                            ' "[#]" marker and a tab. Every entry ends with a
                                                            ' blank line, e.g. "Pay taxes" becomes "[#]", a tab,
                                                            ' "Pay taxes" and two line breaks.
                                                            If cNode.InnerText.Length >= 5 Then
                                                                If cNode.InnerText.Substring(0, 5).ToUpper = "NOTE:" OrElse cNode.InnerText.Substring(0, 5).ToUpper = "NOTES" Then
                                                                    Me.requirements &= cNode.InnerText & vbCrLf & vbCrLf
                                                                Else
                                                                    Me.requirements &= "[#]" & vbTab & cNode.InnerText & vbCrLf & vbCrLf
                                                                End If
                                                            End If
                                                        End If
                                                    Else
                                                        If cNode.InnerText.Length >= 5 Then
                                                            If cNode.InnerText.Substring(0, 5).ToUpper = "NOTE:" OrElse cNode.InnerText.Substring(0, 5).ToUpper = "NOTES" Then
                                                                Me.requirements &= cNode.InnerText & vbCrLf & vbCrLf
                                                            Else
                                                                Me.requirements &= "[#]" & vbTab & cNode.InnerText & vbCrLf & vbCrLf
                                                            End If
                                                        End If
                                                    End If
                                                Else
                                                    If cNode.InnerText.Length >= 5 Then
                                                        Console.WriteLine(cNode.InnerText.Substring(0, 5))
                                                        If cNode.InnerText.Substring(0, 5).ToUpper = "NOTE:" OrElse cNode.InnerText.Substring(0, 5).ToUpper = "NOTES" Then
                                                            Me.requirements &= cNode.InnerText & vbCrLf & vbCrLf
                                                        Else
                                                            Me.requirements &= "[#]" & vbTab & cNode.InnerText & vbCrLf & vbCrLf
                                                        End If
                                                    End If
                                                End If
                                            Else
                                                ' For a refinance the same rules apply, but only the
                                                ' first requirement text (exCount 1) can go to
                                                ' additional.
                                                If exCount < 2 Then
                                                    If Me.ccFile.Property(0).PROPSTATE.ToLower <> "pennsylvania" Then
                                                        If cNode.InnerText.ToLower.Contains("deed") OrElse cNode.InnerText.ToLower.Contains("mortgage") Then
                                                            Me.additional &= "[#]" & vbTab & cNode.InnerText & vbCrLf & vbCrLf
                                                        Else
                                                            If cNode.InnerText.Length >= 5 Then
                                                                If cNode.InnerText.Substring(0, 5).ToUpper = "NOTE:" OrElse cNode.InnerText.Substring(0, 5).ToUpper = "NOTES" Then
                                                                    Me.requirements &= cNode.InnerText & vbCrLf & vbCrLf
                                                                Else
                                                                    Me.requirements &= "[#]" & vbTab & cNode.InnerText & vbCrLf & vbCrLf
                                                                End If
                                                            End If
                                                        End If
                                                    Else
                                                        If cNode.InnerText.Length >= 5 Then
                                                            If cNode.InnerText.Substring(0, 5).ToUpper = "NOTE:" OrElse cNode.InnerText.Substring(0, 5).ToUpper = "NOTES" Then
                                                                Me.requirements &= cNode.InnerText & vbCrLf & vbCrLf
                                                            Else
                                                                Me.requirements &= "[#]" & vbTab & cNode.InnerText & vbCrLf & vbCrLf
                                                            End If
                                                        End If
                                                    End If
                                                Else
                                                    If cNode.InnerText.Length >= 5 Then
                                                        Console.WriteLine(cNode.InnerText.Substring(0, 5))
                                                        If cNode.InnerText.Substring(0, 5).ToUpper = "NOTE:" OrElse cNode.InnerText.Substring(0, 5).ToUpper = "NOTES" Then
                                                            Me.requirements &= cNode.InnerText & vbCrLf & vbCrLf
                                                        Else
                                                            Me.requirements &= "[#]" & vbTab & cNode.InnerText & vbCrLf & vbCrLf
                                                        End If
                                                    End If
                                                End If
                                            End If

                                        Case "ExceptionPhrase"
                                            ' Exceptions follow the same note and length rules
                                            ' with no routing, so every kept exception goes to
                                            ' exceptions.
                                            If cNode.InnerText.Length >= 5 Then
                                                If cNode.InnerText.Substring(0, 5).ToUpper = "NOTE:" OrElse cNode.InnerText.Substring(0, 5).ToUpper = "NOTES" Then
                                                    Me.exceptions &= cNode.InnerText & vbCrLf & vbCrLf
                                                Else
                                                    Me.exceptions &= "[#]" & vbTab & cNode.InnerText & vbCrLf & vbCrLf
                                                End If
                                            End If
                                    End Select
                            End Select
                        Next
                    Next
                Else
                    ' In the new format, phrases arrive as RTF or HTML in rtftext and are
                    ' assembled with text controls. _textControl is a scratch control rebuilt for
                    ' each phrase, while _textControl1, _textControl2 and _textControl3 collect
                    ' exceptions, requirements and insured instruments.
                    Dim fields As Xml.XmlNode = doc.DocumentElement.SelectSingleNode("/Document/Phrases")
                    ' Letter numbering for indent level 2 starts at 97, the character code of "a".
                    ' It counts up across every phrase of the response without resetting per
                    ' section, so the third numbered level-2 phrase gets "c.".
                    Dim docNum As Integer = 97
                    ' All four controls are cleared and given the same margins, font, tab stops
                    ' and zero indent before any phrase is appended. Each margin string from
                    ' Options.xml must convert to a number.
                    Me._textControl.Clear()
                    Me._textControl.PageMargins = New TXTextControl.PageMargins(CDbl(leftMargin), CDbl(topMargin), CDbl(rightMargin), CDbl(bottomMargin))
                    Me._textControl.Selection.FontName = Me.fontName
                    Me._textControl.Selection.FontSize = CInt(Me.fontSize) * 20
                    Me._textControl.ParagraphFormat.TabPositions = Me.tabStops.ToArray
                    Me._textControl.ParagraphFormat.LeftIndent = 0
                    Me._textControl1.Clear()
                    Me._textControl1.PageMargins = New TXTextControl.PageMargins(CDbl(leftMargin), CDbl(topMargin), CDbl(rightMargin), CDbl(bottomMargin))
                    Me._textControl1.Selection.FontName = Me.fontName
                    Me._textControl1.Selection.FontSize = CInt(Me.fontSize) * 20
                    Me._textControl1.ParagraphFormat.TabPositions = Me.tabStops.ToArray
                    Me._textControl1.ParagraphFormat.LeftIndent = 0

                    Me._textControl2.Clear()
                    Me._textControl2.PageMargins = New TXTextControl.PageMargins(CDbl(leftMargin), CDbl(topMargin), CDbl(rightMargin), CDbl(bottomMargin))
                    Me._textControl2.Selection.FontName = Me.fontName
                    Me._textControl2.Selection.FontSize = CInt(Me.fontSize) * 20
                    Me._textControl2.ParagraphFormat.TabPositions = Me.tabStops.ToArray
                    Me._textControl2.ParagraphFormat.LeftIndent = 0

                    Me._textControl3.Clear()
                    Me._textControl3.PageMargins = New TXTextControl.PageMargins(CDbl(leftMargin), CDbl(topMargin), CDbl(rightMargin), CDbl(bottomMargin))
                    Me._textControl3.Selection.FontName = Me.fontName
                    Me._textControl3.Selection.FontSize = CInt(Me.fontSize) * 20
                    Me._textControl3.ParagraphFormat.TabPositions = Me.tabStops.ToArray
                    Me._textControl3.ParagraphFormat.LeftIndent = 0

                    For Each fieldNode As Xml.XmlNode In fields.ChildNodes
                        ' A phrase is shown unless ShowOnDocuments reads "false", numbered only if
                        ' ShowNumbering reads "true", and placed at IndentLevel 0 when that
                        ' element is absent; each test ignores case.
                        Dim show As Boolean = True
                        Dim showNode As Xml.XmlNode = fieldNode.SelectSingleNode("Phrase/ShowOnDocuments")
                        If Not showNode Is Nothing Then
                            If showNode.InnerText.ToLower = "false" Then
                                show = False
                            End If
                        End If
                        Dim showNumbering As Boolean = False
                        Dim needsNumbering As Xml.XmlNode = fieldNode.SelectSingleNode("Phrase/ShowNumbering")
                        If Not needsNumbering Is Nothing Then
                            If needsNumbering.InnerText.ToLower = "true" Then
                                showNumbering = True
                            End If
                        End If
                        Dim indentLevel As Integer = 0
                        Dim indentNode As Xml.XmlNode = fieldNode.SelectSingleNode("Phrase/IndentLevel")
                        If Not indentNode Is Nothing Then
                            indentLevel = CInt(indentNode.InnerText)
                        End If
                        Dim textNode As Xml.XmlNode = fieldNode.SelectSingleNode("Phrase/Text")
                        Dim rtfTextNode As Xml.XmlNode = fieldNode.SelectSingleNode("Phrase/rtftext")
                        ' The scratch control is reset for each phrase, so only this phrase ends
                        ' up in the RTF saved below.
                        Me._textControl.Clear()
                        Me._textControl.PageMargins = New TXTextControl.PageMargins(CDbl(leftMargin), CDbl(topMargin), CDbl(rightMargin), CDbl(bottomMargin))
                        Me._textControl.Selection.FontName = Me.fontName
                        Me._textControl.Selection.FontSize = CInt(Me.fontSize) * 20
                        Me._textControl.ParagraphFormat.TabPositions = Me.tabStops.ToArray
                        Me._textControl.ParagraphFormat.LeftIndent = 0
                        ' Blank or hidden phrases are skipped entirely and do not count toward
                        ' exCount. The plain Text node decides emptiness and routing, while
                        ' rtftext supplies the content that is stored, so both must be present.
                        If textNode.InnerText.Trim <> String.Empty Then
                            If show Then
                                Dim pf As New TXTextControl.ParagraphFormat
                                pf.TabPositions = Me.tabStops.ToArray
                                ' Levels 0 and 1 sit at the margin. Each level above 1 indents 720
                                ' twips more, so level 2 starts at 720 and level 3 at 1440 twips,
                                ' one inch.
                                Select Case indentLevel
                                    Case 0, 1
                                        pf.LeftIndent = 0
                                    Case Else
                                        pf.LeftIndent = 720 * (indentLevel - 1)
                                End Select

                                Dim ls As New TXTextControl.LoadSettings
                                ls.LoadHypertextLinks = True
                                ls.LoadImages = True

                                Dim length As Integer = Me._textControl.Text.Length

                                ' rtftext is loaded as RTF when HelperFunctions.IsRTFText accepts
                                ' it and as HTML otherwise, keeping hyperlinks and images.
                                If HelperFunctions.IsRTFText(rtfTextNode.InnerText.Trim) Then
                                    Me._textControl.Load(rtfTextNode.InnerText.Trim, TXTextControl.StringStreamType.RichTextFormat, ls)
                                Else
                                    Me._textControl.Load(rtfTextNode.InnerText.Trim, TXTextControl.StringStreamType.HTMLFormat, ls)
                                End If

                                ' A line break is added at the end so each appended phrase closes
                                ' its own paragraph in the collecting control.
                                Me._textControl.Selection.Start = Me._textControl.Text.Length
                                Me._textControl.Selection.Length = 0
                                Me._textControl.Selection.Text = vbCrLf
                                ' The number goes at the very start: "[#]" and a tab for levels 0
                                ' and 1, the next letter and "." for level 2, and nothing for any
                                ' other level. Every numbered phrase gets a 720-twip hanging
                                ' indent, matching the first tab stop, so wrapped lines align
                                ' after the tab.
                                If showNumbering Then
                                    Me._textControl.Selection.Start = 0
                                    Me._textControl.Selection.Length = 0
                                    Select Case indentLevel
                                        Case 0, 1
                                            Me._textControl.Selection.Text = "[#]" & vbTab
                                        Case 2
                                            Me._textControl.Selection.Text = Chr(docNum) & "." & vbTab
                                            docNum += 1
                                        Case 3

                                        Case 4

                                    End Select
                                    pf.HangingIndent = 720
                                Else
                                    pf.HangingIndent = 0
                                End If

                                ' The whole phrase is selected so the paragraph format applies to
                                ' every paragraph it contains, not just the first.
                                Me._textControl.Selection.Start = 0
                                Me._textControl.Selection.Length = Me._textControl.Text.Length

                                Me._textControl.Selection.ParagraphFormat = pf

                                Dim requirementText As String = String.Empty
                                ' The formatted phrase is saved as RTF and appended as a block to
                                ' the collecting control for its section.
                                Me._textControl.Save(requirementText, TXTextControl.StringStreamType.RichTextFormat)
                                Dim ap As New TXTextControl.AppendSettings
                                ap = TXTextControl.AppendSettings.AsBlock
                                ' ExceptionPhrase elements go to exceptions. Any other section
                                ' name counts as a requirement and is routed by the same
                                ' purchase/refinance, Pennsylvania and deed/mortgage rules as the
                                ' old format, tested on the plain Text.
                                Select Case fieldNode.Name
                                    Case "ExceptionPhrase"
                                        Me._textControl1.Append(requirementText, TXTextControl.StringStreamType.RichTextFormat, ap)
                                    Case Else
                                        exCount += 1
                                        If Me.ccFile.CCMaster.REFINANCE = False Then
                                            If exCount < 3 Then
                                                If Me.ccFile.Property(0).PROPSTATE.ToLower <> "pennsylvania" Then
                                                    If textNode.InnerText.ToLower.Contains("deed") OrElse textNode.InnerText.ToLower.Contains("mortgage") Then
                                                        Me._textControl3.Append(requirementText, TXTextControl.StringStreamType.RichTextFormat, ap)
                                                    Else
                                                        Me._textControl2.Append(requirementText, TXTextControl.StringStreamType.RichTextFormat, ap)
                                                    End If
                                                Else
                                                    Me._textControl2.Append(requirementText, TXTextControl.StringStreamType.RichTextFormat, ap)
                                                End If
                                            Else
                                                Me._textControl2.Append(requirementText, TXTextControl.StringStreamType.RichTextFormat, ap)
                                            End If
                                        Else
                                            If exCount < 2 Then
                                                If Me.ccFile.Property(0).PROPSTATE.ToLower <> "pennsylvania" Then
                                                    If textNode.InnerText.ToLower.Contains("deed") OrElse textNode.InnerText.ToLower.Contains("mortgage") Then
                                                        Me._textControl3.Append(requirementText, TXTextControl.StringStreamType.RichTextFormat, ap)
                                                    Else
                                                        Me._textControl2.Append(requirementText, TXTextControl.StringStreamType.RichTextFormat, ap)
                                                    End If
                                                Else
                                                    Me._textControl2.Append(requirementText, TXTextControl.StringStreamType.RichTextFormat, ap)
                                                End If
                                            Else
                                                Me._textControl2.Append(requirementText, TXTextControl.StringStreamType.RichTextFormat, ap)
                                            End If
                                        End If

                                End Select
                            End If
                        End If
                    Next
                    ' After all phrases, each collector's whole text gets the configured font, and
                    ' its RTF is saved into the section string. Those strings are what the
                    ' checkboxes below test and what the accept handler stores.
                    Me._textControl1.SelectAll()
                    Me._textControl1.Selection.FontName = Me.fontName
                    Me._textControl1.Selection.FontSize = CInt(Me.fontSize) * 20
                    Me._textControl1.Save(Me.exceptions, TXTextControl.StringStreamType.RichTextFormat)

                    Me._textControl2.SelectAll()
                    Me._textControl2.Selection.FontName = Me.fontName
                    Me._textControl2.Selection.FontSize = CInt(Me.fontSize) * 20
                    Me._textControl2.Save(Me.requirements, TXTextControl.StringStreamType.RichTextFormat)

                    Me._textControl3.SelectAll()
                    Me._textControl3.Selection.FontName = Me.fontName
                    Me._textControl3.Selection.FontSize = CInt(Me.fontSize) * 20
                    Me._textControl3.Save(Me.additional, TXTextControl.StringStreamType.RichTextFormat)

                End If

                ' A blank section disables its box. Otherwise the box starts on only when
                ' Property(0) has no parcel of the matching type: LGL for legal, CR for insured
                ' instruments, CAR for requirements and CE for exceptions. If two or more matching
                ' parcels exist, SingleOrDefault throws and Load ends through the Catch.
                If Me.legal.Trim.Length = 0 Then
                    Me.uxLegalCheckBox.ToggleState = Enumerations.ToggleState.Off
                    Me.uxLegalCheckBox.Enabled = False
                Else
                    If (From b In Me.ccFile.Parcel
                        Where b.PROPID = Me.ccFile.Property(0).PROPIDENT AndAlso b.TYPECODE = "LGL" Select b).SingleOrDefault Is Nothing Then
                        Me.uxLegalCheckBox.ToggleState = Enumerations.ToggleState.On
                    Else
                        Me.uxLegalCheckBox.ToggleState = Enumerations.ToggleState.Off
                    End If
                End If
                If Me.additional.Trim.Length = 0 Then
                    Me.uxInsuredInstrumentsCheckBox.ToggleState = Enumerations.ToggleState.Off
                    Me.uxInsuredInstrumentsCheckBox.Enabled = False
                Else
                    If (From b In Me.ccFile.Parcel
                        Where b.PROPID = Me.ccFile.Property(0).PROPIDENT AndAlso b.TYPECODE = "CR" Select b).SingleOrDefault Is Nothing Then
                        Me.uxInsuredInstrumentsCheckBox.ToggleState = Enumerations.ToggleState.On
                    Else
                        Me.uxInsuredInstrumentsCheckBox.ToggleState = Enumerations.ToggleState.Off
                    End If
                End If
                If Me.requirements.Trim.Length = 0 Then
                    Me.uxRequirementsCheckBox.ToggleState = Enumerations.ToggleState.Off
                    Me.uxRequirementsCheckBox.Enabled = False
                Else
                    If (From b In Me.ccFile.Parcel
                        Where b.PROPID = Me.ccFile.Property(0).PROPIDENT AndAlso b.TYPECODE = "CAR" Select b).SingleOrDefault Is Nothing Then
                        Me.uxRequirementsCheckBox.ToggleState = Enumerations.ToggleState.On
                    Else
                        Me.uxRequirementsCheckBox.ToggleState = Enumerations.ToggleState.Off
                    End If
                End If
                If Me.exceptions.Trim.Length = 0 Then
                    Me.uxExceptionsCheckBox.ToggleState = Enumerations.ToggleState.Off
                    Me.uxExceptionsCheckBox.Enabled = False
                Else
                    If (From b In Me.ccFile.Parcel
                        Where b.PROPID = Me.ccFile.Property(0).PROPIDENT AndAlso b.TYPECODE = "CE" Select b).SingleOrDefault Is Nothing Then
                        Me.uxExceptionsCheckBox.ToggleState = Enumerations.ToggleState.On
                    Else
                        Me.uxExceptionsCheckBox.ToggleState = Enumerations.ToggleState.Off
                    End If
                End If
                ' When no deed was parsed, the box is switched off and disabled. Otherwise it is
                ' switched on only when Property(0) has no deeds on file, and left in its existing
                ' state when it has some.
                If Me.Deeds Is Nothing Then
                    Me.uxDeedsCheckBox.ToggleState = Enumerations.ToggleState.Off
                    Me.uxDeedsCheckBox.Enabled = False
                Else
                    If (From b In Me.ccFile.Deeds
                    Where b.PROPID = Me.ccFile.Property(0).PROPIDENT Select b).ToList.Count = 0 Then
                        Me.uxDeedsCheckBox.ToggleState = Enumerations.ToggleState.On
                    End If
                End If
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End Using

    End Sub
    ''' <summary>
    ''' Null or empty text gives Nothing. Other text is parsed with the current culture; when
    ''' parsing fails, TryParse leaves Date.MinValue, which is returned rather than Nothing, so
    ''' "n/a" yields 01/01/0001.
    ''' </summary>
    Public Function IsNullDate(ByVal value As String) As Date?
        If String.IsNullOrEmpty(value) Then
            Return Nothing
        Else
            Dim nTime As Date
            DateTime.TryParse(value, nTime)
            Return nTime
        End If
    End Function
    ''' <summary>
    ''' Applies the checked grid rows to ccFile in memory, flagging which record types changed. It
    ''' then saves the checked section texts and the deed, writes each flagged record once however
    ''' many rows touched it, and finally sets the response status.
    ''' </summary>
    Private Sub uxAcceptChanges_Click(sender As Object, e As EventArgs) Handles uxAcceptChanges.Click
        'save updates to the file
        Dim CcMasterUpdated As Boolean = False
        Dim PropertiesUpdated As Boolean = False
        Dim DisclosuresUpdated As Boolean = False
        Dim TiOwnersUpdated As Boolean = False
        Dim TiLendersUpdated As Boolean = False
        Dim TiCommitsUpdated As Boolean = False
        Using New WaitCursor
            Try
                For Each row As Telerik.WinControls.UI.GridViewRowInfo In Me.uxLienSearchDocumentsGridView.Rows
                    ' Column 0 is the selection checkbox, and rows with no New value are skipped.
                    ' The "Code" cell holds the codes produced by Load, so a code added there
                    ' needs a matching Case here.
                    If row.Cells(0).Value = True AndAlso Not row.Cells("New").Value Is Nothing Then
                        Dim curColumn As Object = row.Cells("Code").Value

                        Select Case curColumn
                            Case "TCFILEA"

                            Case "BSCONEMAILA"
                                Me.ccFile.Disclosure(0).SETLEMAIL = row.Cells("New").Value
                                DisclosuresUpdated = True
                            Case "BSNAMEA"

                            Case "BSMADAA"

                            Case "BSMCSZA"

                            Case "C1EFDTA"
                                ' An empty new value leaves the date untouched. Otherwise the date
                                ' part goes to EFFDATE and the time, as HHmmss digits, to EFFTIME,
                                ' the same encoding Load decodes: "06/15/2020 08:00 AM" stores
                                ' 80000, which Load pads back to "080000".
                                If row.Cells("New").Value <> String.Empty Then
                                    Dim effDate As Date = Convert.ToDateTime(row.Cells("New").Value.ToString.Replace(".", String.Empty))
                                    Me.ccFile.TiCommit.EFFDATE = effDate.Date
                                    Me.ccFile.TiCommit.EFFTIME = CInt(effDate.ToString("HHmmss"))
                                    TiCommitsUpdated = True
                                End If

                            Case "OWNLIABA"
                                ' An empty coverage is stored as zero; otherwise CDec parses the
                                ' text using the current culture.
                                If row.Cells("New").Value = String.Empty Then
                                    Me.ccFile.TiOwner.COVERAGE = CDec(0)
                                Else
                                    Me.ccFile.TiOwner.COVERAGE = CDec(row.Cells("New").Value)
                                End If
                                TiOwnersUpdated = True
                            Case "NLLIABA"
                                ' The loan amount is stored as a whole number. CInt rounds halves
                                ' to even, so "250000.50" becomes 250000, and an empty value
                                ' becomes 0.
                                If row.Cells("New").Value = String.Empty Then
                                    Me.ccFile.CCMaster.LOANAMOUNT = 0
                                Else
                                    Me.ccFile.CCMaster.LOANAMOUNT = CInt(row.Cells("New").Value)
                                End If
                                CcMasterUpdated = True
                            Case "EST1TYPA"
                                ' This mirrors the Load comparison: the lender record for
                                ' purchases and the owner record for refinances.
                                If Me.ccFile.CCMaster.REFINANCE = False Then
                                    Me.ccFile.TiLender.ESTATETYP = row.Cells("New").Value
                                    TiLendersUpdated = True
                                Else
                                    Me.ccFile.TiOwner.ESTATETYP = row.Cells("New").Value
                                    TiOwnersUpdated = True
                                End If
                            Case "BUNAMRELA"
                                Me.ccFile.CCMaster.BNAMESJOIN = row.Cells("New").Value
                                CcMasterUpdated = True
                            Case "TITLEVESTED"
                                Me.ccFile.CCMaster.TITLEVEST = row.Cells("New").Value
                                CcMasterUpdated = True
                            Case "1NLMTGCLA"
                                ' The load step compared against LENDINSURE and LENDATTACH joined
                                ' together. The whole accepted value goes into LENDINSURE, and
                                ' LENDATTACH is emptied, so the two joined hold the accepted value.
                                Me.ccFile.CCMaster.LENDINSURE = row.Cells("New").Value
                                Me.ccFile.CCMaster.LENDATTACH = String.Empty
                                CcMasterUpdated = True
                            Case "PI1LLEGA"

                            Case "1PIADAB"
                                Me.ccFile.Property(0).PROPSTREET = row.Cells("New").Value
                                PropertiesUpdated = True
                            Case "1PI1CTYB"
                                Me.ccFile.Property(0).PROPCITY = row.Cells("New").Value
                                PropertiesUpdated = True
                            Case "1PI1ZIPB"
                                Me.ccFile.Property(0).PROPZIP = row.Cells("New").Value
                                PropertiesUpdated = True
                            Case "1PI1BORG"
                                Me.ccFile.Property(0).PROPTWNSHP = row.Cells("New").Value
                                PropertiesUpdated = True
                            Case "1PI1CNTA"
                                Me.ccFile.Property(0).PROPCOUNTY = row.Cells("New").Value
                                PropertiesUpdated = True
                            Case "1PI1FSTAA"
                                Me.ccFile.Property(0).PROPSTATE = row.Cells("New").Value
                                PropertiesUpdated = True
                            ' "PARCELID" rows come from the C2Go path and "1PI1TXIDA" rows from
                            ' DataFields; both write the same parcel id column.
                            Case "1PI1TXIDA", "PARCELID"
                                Me.ccFile.Property(0).PARCELID = row.Cells("New").Value
                                PropertiesUpdated = True
                            Case "LOANNUM"
                                Me.ccFile.CCMaster.LOANNO = row.Cells("New").Value
                                CcMasterUpdated = True
                        End Select
                    End If
                Next

                ' Old-format text with "[#]" markers is loaded into the scratch control, given the
                ' font and tab stops, and saved as RTF into the parcel. New-format text is already
                ' RTF and is stored directly. SaveParcel receives the trimmed file number, the
                ' property id and the type code along with the parcel.
                If Me.uxInsuredInstrumentsCheckBox.ToggleState = Enumerations.ToggleState.On Then
                    Dim textField As String = String.Empty
                    Dim parcel As ccLink.PARCEL
                    If Not isNewFormat Then
                        Me._textControl.Text = Me.additional
                        Me._textControl.Refresh()
                        Me._textControl.SelectAll()

                        Me._textControl.Selection.FontName = Me.fontName
                        Me._textControl.Selection.FontSize = CInt(Me.fontSize) * 20
                        Me._textControl.ParagraphFormat.TabPositions = Me.tabStops.ToArray

                        parcel = New ccLink.PARCEL
                        parcel.TYPECODE = "CR"
                        parcel.PROPID = Me.ccFile.Property(0).PROPIDENT
                        Me._textControl.Save(parcel.TEXT, TXTextControl.StringStreamType.RichTextFormat)
                        Dim factory As New ParcelDAL(Me.args(2), Me.dbEngine)
                        textField = factory.SaveParcel(parcel, Me.args(1).Trim, parcel.PROPID, parcel.TYPECODE)
                    Else
                        parcel = New ccLink.PARCEL
                        parcel.TYPECODE = "CR"
                        parcel.PROPID = Me.ccFile.Property(0).PROPIDENT
                        parcel.TEXT = Me.additional
                        Dim factory As New ParcelDAL(Me.args(2), Me.dbEngine)
                        textField = factory.SaveParcel(parcel, Me.args(1).Trim, parcel.PROPID, parcel.TYPECODE)
                    End If
                End If
                ' Requirements are saved as a CAR parcel, following the same two format paths as
                ' insured instruments.
                If Me.uxRequirementsCheckBox.ToggleState = Enumerations.ToggleState.On Then
                    Dim textField As String = String.Empty
                    Dim parcel As ccLink.PARCEL
                    If Not isNewFormat Then
                        Me._textControl.Text = Me.requirements
                        Me._textControl.Refresh()
                        Me._textControl.SelectAll()

                        Me._textControl.Selection.FontName = Me.fontName
                        Me._textControl.Selection.FontSize = CInt(Me.fontSize) * 20
                        Me._textControl.ParagraphFormat.TabPositions = Me.tabStops.ToArray

                        parcel = New ccLink.PARCEL
                        parcel.TYPECODE = "CAR"
                        parcel.PROPID = Me.ccFile.Property(0).PROPIDENT
                        Me._textControl.Save(parcel.TEXT, TXTextControl.StringStreamType.RichTextFormat)
                        Dim factory As New ParcelDAL(Me.args(2), Me.dbEngine)
                        textField = factory.SaveParcel(parcel, Me.args(1).Trim, parcel.PROPID, parcel.TYPECODE)
                    Else
                        parcel = New ccLink.PARCEL
                        parcel.TYPECODE = "CAR"
                        parcel.PROPID = Me.ccFile.Property(0).PROPIDENT
                        parcel.TEXT = Me.requirements
                        Dim factory As New ParcelDAL(Me.args(2), Me.dbEngine)
                        textField = factory.SaveParcel(parcel, Me.args(1).Trim, parcel.PROPID, parcel.TYPECODE)
                    End If
                End If
                ' Exceptions are saved as a CE parcel, following the same two format paths.
                If Me.uxExceptionsCheckBox.ToggleState = Enumerations.ToggleState.On Then
                    Dim textField As String = String.Empty
                    Dim parcel As ccLink.PARCEL
                    If Not isNewFormat Then
                        Me._textControl.Text = Me.exceptions
                        Me._textControl.Refresh()
                        Me._textControl.SelectAll()

                        Me._textControl.Selection.FontName = Me.fontName
                        Me._textControl.Selection.FontSize = CInt(Me.fontSize) * 20
                        Me._textControl.ParagraphFormat.TabPositions = Me.tabStops.ToArray

                        parcel = New ccLink.PARCEL
                        parcel.TYPECODE = "CE"
                        parcel.PROPID = Me.ccFile.Property(0).PROPIDENT
                        Me._textControl.Save(parcel.TEXT, TXTextControl.StringStreamType.RichTextFormat)
                        Dim factory As New ParcelDAL(Me.args(2), Me.dbEngine)
                        textField = factory.SaveParcel(parcel, Me.args(1).Trim, parcel.PROPID, parcel.TYPECODE)
                    Else
                        parcel = New ccLink.PARCEL
                        parcel.TYPECODE = "CE"
                        parcel.PROPID = Me.ccFile.Property(0).PROPIDENT
                        parcel.TEXT = Me.exceptions
                        Dim factory As New ParcelDAL(Me.args(2), Me.dbEngine)
                        textField = factory.SaveParcel(parcel, Me.args(1).Trim, parcel.PROPID, parcel.TYPECODE)
                    End If
                End If
                ' The legal text is plain in every path, so it always passes through the scratch
                ' control, whatever the format.
                If Me.uxLegalCheckBox.ToggleState = Enumerations.ToggleState.On Then
                    Dim textField As String = String.Empty
                    Dim parcel As ccLink.PARCEL
                    Me._textControl.Text = Me.legal
                    Me._textControl.Refresh()
                    Me._textControl.SelectAll()

                    Me._textControl.Selection.FontName = Me.fontName
                    Me._textControl.Selection.FontSize = CInt(Me.fontSize) * 20
                    Me._textControl.ParagraphFormat.TabPositions = Me.tabStops.ToArray

                    parcel = New ccLink.PARCEL
                    parcel.TYPECODE = "LGL"
                    parcel.PROPID = Me.ccFile.Property(0).PROPIDENT
                    Me._textControl.Save(parcel.TEXT, TXTextControl.StringStreamType.RichTextFormat)
                    Dim factory As New ParcelDAL(Me.args(2), Me.dbEngine)
                    textField = factory.SaveParcel(parcel, Me.args(1).Trim, parcel.PROPID, parcel.TYPECODE)
                End If
                ' A deed is saved only when the box is on and one was parsed. Existing deed
                ' records for Property(0) are deleted before the parsed deed is added.
                If Me.uxDeedsCheckBox.ToggleState = Enumerations.ToggleState.On AndAlso Not Me.Deeds Is Nothing Then
                    Dim deedFactory As New DeedsDAL(Me.args(2), Me.dbEngine)
                    deedFactory.DeleteRecord(Me.args(1).Trim, Me.ccFile.Property(0).PROPIDENT)
                    deedFactory.AddRecord(Me.Deeds, Me.args(1).Trim)
                End If
                ' Record writes come after the section saves, and each happens only when at least
                ' one applied row changed that record type.
                If CcMasterUpdated = True Then
                    Dim factory As New CcMasterDAL(Me.args(2), Me.dbEngine)
                    factory.UpdateRecord(Me.ccFile.CCMaster, Me.args(1).Trim)
                End If
                If PropertiesUpdated = True Then
                    Dim factory As New PropertyDAL(Me.args(2), Me.dbEngine)
                    factory.UpdateRecord(Me.ccFile.Property(0), Me.args(1).Trim)
                End If
                If DisclosuresUpdated = True Then
                    Dim factory As New DisclosureDAL(Me.args(2), Me.dbEngine)
                    factory.SaveDisclosure(Me.ccFile.Disclosure(0), Me.args(1).Trim)
                End If
                If TiCommitsUpdated = True Then
                    Dim factory As New TiCommitsDAL(Me.args(2), Me.dbEngine)
                    factory.UpdateRecord(Me.ccFile.TiCommit, Me.args(1).Trim)
                End If
                If TiLendersUpdated = True Then
                    Dim factory As New TiLendersDAL(Me.args(2), Me.dbEngine)
                    factory.UpdateRecord(Me.ccFile.TiLender, Me.args(1).Trim)
                End If
                If TiOwnersUpdated = True Then
                    Dim factory As New TiOwnersDAL(Me.args(2), Me.dbEngine)
                    factory.UpdateRecord(Me.ccFile.TiOwner, Me.args(1).Trim)
                End If
                ' The response status is set for every client except 591, and only when responses
                ' exist. It uses the first response's OrderId, while Load parsed the last
                ' response.
                If Me.ccFile.CCMaster.ClientID <> 591 AndAlso Me.responses.Count > 0 Then
                    Using cc As New ccLink.TelteNexClient
                        Call cc.SetTblTitlePartnerResponseStatus(Me.responses(0).OrderId, Me.ccFile.CCMaster.CCMasterID, Me.ccFile.CCMaster.ClientID, "JALROVIO", False)
                    End Using
                End If
            Catch ex As Exception
                ' Any failure shows its message. Writes that ran earlier in the Try are not undone
                ' here, and the form still closes.
                MessageBox.Show(ex.Message)
            End Try
        End Using
        ' Closing sits outside the Using and the Try, so it runs after success and failure alike.
        Me.Close()
    End Sub
    ''' <summary>
    ''' Closes without applying any grid row, section text or deed.
    ''' </summary>
    Private Sub uxCancel_Click(sender As Object, e As EventArgs) Handles uxCancel.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Sets the column 0 checkbox on every row; the accept handler still skips rows with no New
    ''' value.
    ''' </summary>
    Private Sub uxSelectAll_Click(sender As Object, e As EventArgs) Handles uxSelectAll.Click
        For Each row As Telerik.WinControls.UI.GridViewRowInfo In Me.uxLienSearchDocumentsGridView.Rows
            row.Cells(0).Value = True
        Next
    End Sub
    ''' <summary>
    ''' Clears the column 0 checkbox on every row, so accepting then writes no grid values, though
    ''' checked sections and the deed are still saved.
    ''' </summary>
    Private Sub uxUnselectAll_Click(sender As Object, e As EventArgs) Handles uxUnselectAll.Click
        For Each row As Telerik.WinControls.UI.GridViewRowInfo In Me.uxLienSearchDocumentsGridView.Rows
            row.Cells(0).Value = False
        Next
    End Sub
    ''' <summary>
    ''' Builds a lowercase Roman numeral: thousands as repeated "m", then hundreds, tens and units,
    ''' each with its 9, 5 to 8, 4 and 0 to 3 forms. For 1994 this gives "m", then "cm" for 994,
    ''' "xc" for 94 and "iv" for 4, so "mcmxciv". Zero gives an empty string. Int floors, so a
    ''' negative number asks New String for a negative count, which throws; the message is shown and
    ''' the partial result returned.
    ''' </summary>
    Private Function NumberToRoman(Number As Integer) As String
        Dim s_Roman As String = String.Empty
        Try
            ' and now translate numbers back to letters
            s_Roman = New String(Convert.ToChar("m"), Int(Number / 1000))
            ' Removes the thousands: Int(1994 / 1000) is 1, so 1994 becomes 994.
            Number = Number - (Int(Number / 1000) * 1000)

            If Number >= 900 Then
                s_Roman = s_Roman & "cm"
            ElseIf (Number >= 500) And (Number < 900) Then
                ' For 768, Int(268 / 100) is 2, giving "dcc"; the tens then give "lx" for 68 and
                ' the units "viii" for 8, so the result is "dcclxviii".
                s_Roman = s_Roman & "d" & New String(Convert.ToChar("c"), Int((Number - 500) / 100))
            ElseIf (Number >= 400) And (Number < 500) Then
                s_Roman = s_Roman & "cd"
            Else
                s_Roman = s_Roman & New String(Convert.ToChar("c"), Int(Number / 100))
            End If


            ' Removes the hundreds. After the 900 branch, 994 minus Int(9.94) * 100 leaves 94, so
            ' the "cm" digit is not counted twice.
            Number = Number - (Int(Number / 100) * 100)

            If Number >= 90 Then
                s_Roman = s_Roman & "xc"
            ElseIf (Number >= 50) And (Number < 90) Then
                s_Roman = s_Roman & "l" & New String(Convert.ToChar("x"), Int((Number - 50) / 10))
            ElseIf (Number >= 40) And (Number < 50) Then
                s_Roman = s_Roman & "xl"
            Else
                s_Roman = s_Roman & New String(Convert.ToChar("x"), Int(Number / 10))
            End If

            ' Removes the tens, so 94 leaves 4 for the units step.
            Number = Number - (Int(Number / 10) * 10)
            If Number >= 9 Then
                s_Roman = s_Roman & "ix"
            ElseIf (Number >= 5) And (Number < 9) Then
                ' For 5 to 8, "v" is followed by one "i" per unit above five, e.g. 7 gives "vii".
                s_Roman = s_Roman & "v" & New String(Convert.ToChar("i"), Int((Number - 5) / 1))
            ElseIf (Number >= 4) And (Number < 5) Then
                s_Roman = s_Roman & "iv"
            Else
                ' For 0 to 3, one "i" per unit, with none for 0.
                s_Roman = s_Roman & New String(Convert.ToChar("i"), Int(Number / 1))
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

        Return s_Roman
    End Function
End Class
