' Compares a title search response in the Fund's XML format with the stored title file, lists each
' differing field in a grid, and writes the rows the user ticks back to the file. Loading picks
' the XML, reads font and tab settings from an options file, fetches the stored file through the
' ccLink service, then fills the difference list and the commitment, lender and owner text blocks.
' Accepting reuses that state: it copies checked values into the fetched file, saves each changed
' record through its DAL class, stores the chosen text blocks as rich-text parcel records and
' marks the response. The public args, responses and dbEngine fields must be set before the form
' loads.
Imports welteTix.ccLink
Imports Telerik.WinControls.UI
Imports Telerik.WinControls.Enumerations
Imports System.Xml
Imports System.Drawing.Printing
Imports System.Collections.Generic
Imports TXTextControl
Imports System.Xml.Serialization

Public Class FundDifferences
    ''' <summary>
    ''' Read by position. args(0) and the trimmed args(1) select the file in the service call.
    ''' args(1) also titles the form and keys every DAL update. args(2) locates Options.xml and is
    ''' passed to every DAL constructor.
    ''' </summary>
    Public args() As String
    ''' <summary>
    ''' When not empty, this XML is parsed instead of the first stored response's TitleAgentXML, and
    ''' the responses check in Load is skipped.
    ''' </summary>
    Public theXml As String = String.Empty
    Private xmlFile As String = String.Empty
    ''' <summary>
    ''' Rows bound to the grid. Each holds a code, display name, description, the response value as
    ''' new and the stored value as current for one mismatched field.
    ''' </summary>
    Private differences As New List(Of DataDifferences)
    ''' <summary>
    ''' Full stored file fetched in Load. The accept handler edits this same object and then saves
    ''' its parts, so it relies on Load having completed.
    ''' </summary>
    Private ccFile As ccLink.FullFile
    Public orderId As Long = Nothing
    ''' <summary>
    ''' Stored partner responses. Only the first entry is read, both for its XML and for the status
    ''' update after accepting.
    ''' </summary>
    Public responses() As ccLink.tblTitlePartnerResponse
    ''' <summary>
    ''' Font name and size text from Options.xml, applied to every saved parcel text. The size is
    ''' only parsed to a number when accepting.
    ''' </summary>
    Private fontName As String = String.Empty
    Private fontSize As String = String.Empty
    ''' <summary>
    ''' Raw tab spacing in inches from the options file, turned into tabStops during Load.
    ''' </summary>
    Private tabs As String = String.Empty
    ''' <summary>
    ''' Fourteen tab positions in twips, computed in Load and applied to every saved parcel text.
    ''' </summary>
    Private tabStops As New List(Of Integer)
    Public dbEngine As DbRoutines = Nothing
    ''' <summary>
    ''' Read by position in the accept handler. Seller1 to Seller4 rows copy names and addresses
    ''' from indexes 0 to 3, and the buyers list below is used the same way for Buyer rows.
    ''' </summary>
    Private sellers As New List(Of ccLink.BSINFO)
    Private buyers As New List(Of ccLink.BSINFO)
    Private props As New List(Of ccLink.PROPERTY)
    ''' <summary>
    ''' Text accumulators for the CF6, MF6 and OF6 policies in the response. Each stays Nothing when
    ''' its policy type is absent from the response.
    ''' </summary>
    Private commitment As PolicyInfo = Nothing
    Private owners As PolicyInfo = Nothing
    Private lender As PolicyInfo = Nothing
    ''' <summary>
    ''' Long legal description from the response. If several properties carry one, the last one read
    ''' wins. It drives the legal checkbox and the LGL parcel.
    ''' </summary>
    Private legal As String = String.Empty

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Runs the whole comparison once when the form opens. Any exception outside the title vested
    ''' block stops the remaining steps and is shown in a message box. Because binding happens last,
    ''' an earlier failure leaves the grid unbound.
    ''' </summary>
    Private Sub FundDifferences_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim clientId As String = String.Empty
        Dim fileNo As String = String.Empty
        ' Reused for every mismatch row; each row gets a fresh object before it is added to the
        ' list.
        Dim ccDiff As DataDifferences = Nothing

        ' Refresh repaints the form before the wait cursor and the slower service call, so the new
        ' caption shows right away.
        Me.Text = "Services Gateway - Title Search Accept Changes (The Fund) - " & args(1).Trim
        Me.Refresh()
        ' The wait cursor covers the whole load, including the service call, and is released when
        ' the Using block ends, also on the early Exit Sub paths.
        Using New WaitCursor()
            Try
                Dim xmlDoc As New XmlDocument
                ' An explicitly supplied XML string takes priority. Otherwise the first response
                ' must exist and carry non-empty XML, or the form closes without comparing
                ' anything. Malformed XML makes LoadXml throw into the outer Catch.
                If theXml <> String.Empty Then
                    xmlDoc.LoadXml(theXml)
                Else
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
                    xmlDoc.LoadXml(responses(0).TitleAgentXML)
                End If
                Dim optionsDoc As New XmlDocument
                ' Drops the last six characters of the uppercased args(2) and appends the options
                ' file name. For example, "C:\CO1\DATA1" becomes "C:\CO1\Options.xml". An args(2)
                ' shorter than six characters makes Substring throw.
                optionsDoc.Load(args(2).ToUpper.Substring(0, args(2).Length - 6) & "\Options.xml")
                ' Only the three font and tab settings under FontsMargins are read. Other child
                ' elements are ignored, and a missing setting keeps its empty default.
                Dim fontsMargins As XmlNode = optionsDoc.DocumentElement.SelectSingleNode("/CompanyOptions/FontsMargins")
                For Each optionNode As XmlNode In fontsMargins.ChildNodes
                    Select Case optionNode.Name
                        Case "TextFontName"
                            fontName = optionNode.InnerText
                        Case "TextFontSize"
                            fontSize = optionNode.InnerText
                        Case "TextTabStops"
                            tabs = optionNode.InnerText
                    End Select
                Next
                Dim stops As Integer = 0
                Dim startPos As Integer = 0
                ' With no tab setting, a half-inch spacing is assumed.
                If tabs = String.Empty Then
                    tabs = ".5"
                End If
                ' The setting is in inches and is converted to twips at 1440 per inch, so ".5"
                ' gives 720.
                startPos = CInt(CDbl(tabs) * 1440)

                ' Builds fourteen evenly spaced stops; with 720 the positions run 720, 1440, 2160
                ' and so on up to 10080.
                For i As Integer = 1 To 14
                    stops += startPos
                    tabStops.Add(stops)
                Next

                ' The service proxy is disposed as soon as the full file is fetched. ccFile then
                ' serves as the stored side of every comparison and as the object saved on accept.
                ' A failing call goes to the outer Catch.
                Using proxy As New ccLink.TelteNexClient
                    ccFile = proxy.GetFullFileInfoByClientIDAndFileNo(args(0), args(1).Trim)
                End Using

                ' The response elements are namespaced, so XPath queries need this prefix mapping.
                ' The ns0 prefix used in the queries does not have to match the prefix written in
                ' the document.
                Dim nsMan As New XmlNamespaceManager(xmlDoc.NameTable)
                nsMan.AddNamespace("ns0", "http://TheFund.PODS.Services.Generic.Schemas.VendorProductDelivery")

                ' The title vested comparison has its own Try with an empty Catch. A missing
                ' CCMaster, or any other failure here, skips only this field and the load
                ' continues.
                Try
                    ' The response value used as the title vesting is the first name of the first
                    ' seller contact that matches this path.
                    Dim titleVested As XmlNode = xmlDoc.DocumentElement.SelectSingleNode("/ns0:FundProduct/ns0:sellers/ns0:contact/ns0:firstName", nsMan)
                    If titleVested IsNot Nothing Then
                        ' The comparison ignores case under the current culture, so values that
                        ' differ only in letter case produce no row.
                        If Not String.Equals(titleVested.InnerText, ccFile.CCMaster.TITLEVEST, StringComparison.CurrentCultureIgnoreCase) Then
                            ccDiff = New DataDifferences
                            ccDiff.Code = "TitleVested"
                            ccDiff.Name = "TitleVested"
                            ccDiff.NewValue = titleVested.InnerText
                            ccDiff.CurrentValue = ccFile.CCMaster.TITLEVEST
                            ccDiff.Description = "Title Vested"
                            differences.Add(ccDiff)
                        End If
                    End If
                Catch ex As Exception

                End Try

                ' Walks each child of properties as one property and scans its children for the
                ' long legal description.
                Dim fundProperties As XmlNode = xmlDoc.DocumentElement.SelectSingleNode("/ns0:FundProduct/ns0:properties", nsMan)
                If fundProperties IsNot Nothing Then
                    For Each childNode As XmlNode In fundProperties.ChildNodes
                        Dim prop As New ccLink.PROPERTY
                        For Each subNode As XmlNode In childNode
                            ' Node names are compared after removing a literal "ns0:" prefix, so
                            ' elements match whether they carry that prefix or none.
                            Dim nodeName As String = subNode.Name.Replace("ns0:", String.Empty)
                            Select Case nodeName
                                Case "longLegalDescription"
                                    legal = subNode.InnerText
                            End Select
                        Next
                    Next
                End If

                ' The response's fund order number is compared with the stored commitment number.
                ' An absent or empty order number adds no row.
                Dim orderNo As String = String.Empty
                Dim fundGeneralInformation As XmlNode = xmlDoc.DocumentElement.SelectSingleNode("/ns0:FundProduct/ns0:generalInformation", nsMan)
                If fundGeneralInformation IsNot Nothing Then
                    Dim fundOrderNumber As XmlNode = fundGeneralInformation.SelectSingleNode("ns0:fundOrderNumber", nsMan)
                    If fundOrderNumber IsNot Nothing Then
                        orderNo = fundOrderNumber.InnerText
                    End If

                    If orderNo <> String.Empty Then
                        ' The row stores the response value as new and the stored value as
                        ' current; the accept handler writes New back under the COMMITNO code.
                        If Not String.Equals(ccFile.TiCommit.COMMITNO, orderNo, StringComparison.CurrentCultureIgnoreCase) Then
                            ccDiff = New DataDifferences
                            ccDiff.Code = "COMMITNO"
                            ccDiff.Name = "COMMITNO"
                            ccDiff.NewValue = orderNo
                            ccDiff.CurrentValue = ccFile.TiCommit.COMMITNO
                            ccDiff.Description = "Commitment Number"
                            differences.Add(ccDiff)
                        End If
                    End If
                End If

                ' Absent policies leave commitment, lender and owners as Nothing, which also skips
                ' the effective date and commitment checkbox steps below.
                Dim fundPolicies As XmlNode = xmlDoc.DocumentElement.SelectSingleNode("/ns0:FundProduct/ns0:policies", nsMan)
                If fundPolicies IsNot Nothing Then
                    ' Children of policies are either the estate-type value or one policy element
                    ' per policy. Each is read in document order.
                    For Each policyNode As XmlNode In fundPolicies.ChildNodes
                        Dim name As String = policyNode.Name.Replace("ns0:", String.Empty)
                        Select Case name
                            Case "titleVestedInType"
                                ' The stored estate type comes from the lender policy, falling
                                ' back to the owner policy when the lender's is empty. The
                                ' response value is compared against that single value.
                                Dim vestedIn As String = ccFile.TiLender.ESTATETYP
                                If vestedIn = String.Empty Then
                                    vestedIn = ccFile.TiOwner.ESTATETYP
                                End If
                                If Not String.Equals(policyNode.InnerText, vestedIn, StringComparison.CurrentCultureIgnoreCase) Then
                                    ccDiff = New DataDifferences
                                    ' Code keeps the node's full name, which may include the ns0
                                    ' prefix. The accept handler strips it before matching.
                                    ccDiff.Code = policyNode.Name
                                    ccDiff.Name = policyNode.Name
                                    ccDiff.NewValue = policyNode.InnerText
                                    ccDiff.CurrentValue = vestedIn
                                    ccDiff.Description = "Estate Type"
                                    differences.Add(ccDiff)
                                End If
                            Case "policy"
                                ' policyType is set when the policyType child is read and steers
                                ' every later child of the same policy. A child that comes before
                                ' it, or a type other than CF6, MF6 or OF6, is not stored
                                ' anywhere.
                                Dim policyType As String = String.Empty
                                For Each pol As XmlNode In policyNode
                                    Dim amendment As String = pol.Name.Replace("ns0:", String.Empty)
                                    Select Case amendment
                                        Case "policyType"
                                            policyType = pol.InnerText
                                            ' A policy type seen twice creates a fresh object and
                                            ' discards the text gathered for the earlier one.
                                            Select Case pol.InnerText
                                                Case "CF6"
                                                    commitment = New PolicyInfo
                                                Case "MF6"
                                                    lender = New PolicyInfo
                                                Case "OF6"
                                                    owners = New PolicyInfo
                                            End Select

                                        ' Effective dates are kept as raw text. Only the
                                        ' commitment's date is parsed and compared later.
                                        Case "effectiveDate"
                                            Select Case policyType
                                                Case "CF6"
                                                    commitment.effDate = pol.InnerText
                                                Case "MF6"
                                                    lender.effDate = pol.InnerText
                                                Case "OF6"
                                                    owners.effDate = pol.InnerText
                                            End Select

                                        Case "effectiveTime"

                                        Case "proposedInsuredName"

                                        Case "policyExposureAmount"

                                        ' Schedule B1 holds the recording requirements text and a
                                        ' list of other requirements. Each is appended to the
                                        ' object of the current policy type.
                                        Case "commitmentScheduleB1"
                                            For Each polSched As XmlNode In pol
                                                Dim polName As String = polSched.Name.Replace("ns0:", String.Empty)
                                                Select Case polName

                                                    Case "commitmentRecordingRequirements"
                                                        ' Empty requirement text is skipped so that no blank
                                                        ' marked item is added.
                                                        If polSched.InnerText = String.Empty Then Continue For
                                                        Select Case policyType
                                                            Case "CF6"
                                                                Dim requirements As String = polSched.InnerText
                                                                ' Each line break becomes a blank line followed by
                                                                ' the "[#]" marker and a tab, so every source line
                                                                ' starts its own marked item. For input "A" LF "B"
                                                                ' the final text is "[#]" tab "A" CRLF CRLF "[#]"
                                                                ' tab "B" CRLF CRLF once the leading marker and
                                                                ' trailing blank line below are added.
                                                                requirements = requirements.Replace(vbCrLf, vbCrLf & vbCrLf & "[#]" & vbTab)
                                                                requirements = requirements.Replace(vbLf, vbCrLf & vbCrLf & "[#]" & vbTab)
                                                                ' Appended rather than assigned, so several
                                                                ' recording requirement elements build one text
                                                                ' block, each part ending in a blank line.
                                                                commitment.requirements &= "[#]" & vbTab & requirements & vbCrLf & vbCrLf
                                                            ' MF6 and OF6 text is formatted the same way but
                                                            ' lands on the lender and owner objects. Only the
                                                            ' commitment object's text is later saved as
                                                            ' parcels.
                                                            Case "MF6"
                                                                Dim requirements As String = polSched.InnerText
                                                                requirements = requirements.Replace(vbCrLf, vbCrLf & vbCrLf & "[#]" & vbTab)
                                                                requirements = requirements.Replace(vbLf, vbCrLf & vbCrLf & "[#]" & vbTab)
                                                                lender.requirements &= "[#]" & vbTab & requirements & vbCrLf & vbCrLf
                                                            Case "OF6"
                                                                Dim requirements As String = polSched.InnerText
                                                                requirements = requirements.Replace(vbCrLf, vbCrLf & vbCrLf & "[#]" & vbTab)
                                                                requirements = requirements.Replace(vbLf, vbCrLf & vbCrLf & "[#]" & vbTab)
                                                                owners.requirements &= "[#]" & vbTab & requirements & vbCrLf & vbCrLf
                                                        End Select

                                                    Case "commitmentOtherRequirements"
                                                        ' Each commitmentOtherRequirement child becomes one
                                                        ' marked item in otherRequirements. Other child
                                                        ' names and empty items are skipped.
                                                        For Each other As XmlNode In polSched
                                                            Dim otherReq As String = other.Name.Replace("ns0:", String.Empty)
                                                            Select Case otherReq
                                                                Case "commitmentOtherRequirement"
                                                                    If other.InnerText <> String.Empty Then
                                                                        Select Case policyType
                                                                            Case "CF6"
                                                                                Dim requirements As String = other.InnerText
                                                                                requirements = requirements.Replace(vbCrLf, vbCrLf & vbCrLf & "[#]" & vbTab)
                                                                                requirements = requirements.Replace(vbLf, vbCrLf & vbCrLf & "[#]" & vbTab)
                                                                                commitment.otherRequirements &= "[#]" & vbTab & requirements & vbCrLf & vbCrLf
                                                                            Case "MF6"
                                                                                Dim requirements As String = other.InnerText
                                                                                requirements = requirements.Replace(vbCrLf, vbCrLf & vbCrLf & "[#]" & vbTab)
                                                                                requirements = requirements.Replace(vbLf, vbCrLf & vbCrLf & "[#]" & vbTab)
                                                                                lender.otherRequirements &= "[#]" & vbTab & requirements & vbCrLf & vbCrLf
                                                                            Case "OF6"
                                                                                Dim requirements As String = other.InnerText
                                                                                requirements = requirements.Replace(vbCrLf, vbCrLf & vbCrLf & "[#]" & vbTab)
                                                                                requirements = requirements.Replace(vbLf, vbCrLf & vbCrLf & "[#]" & vbTab)
                                                                                owners.otherRequirements &= "[#]" & vbTab & requirements & vbCrLf & vbCrLf
                                                                        End Select
                                                                    End If
                                                            End Select
                                                        Next

                                                End Select
                                            Next

                                        Case "commitmentScheduleB2"
                                            For Each polSched As XmlNode In pol
                                                Dim polName As String = polSched.Name.Replace("ns0:", String.Empty)
                                                Select Case polName
                                                    Case "commitmentExceptions"
                                                        ' Schedule B2 exceptions follow the same pattern:
                                                        ' each non-empty commitmentException becomes one
                                                        ' marked item in the policy's exceptions text.
                                                        For Each except As XmlNode In polSched
                                                            Dim oneExcept As String = except.Name.Replace("ns0:", String.Empty)
                                                            Select Case oneExcept
                                                                Case "commitmentException"
                                                                    If except.InnerText <> String.Empty Then
                                                                        Select Case policyType
                                                                            Case "CF6"
                                                                                Dim exceptionText As String = except.InnerText
                                                                                exceptionText = exceptionText.Replace(vbCrLf, vbCrLf & vbCrLf & "[#]" & vbTab)
                                                                                exceptionText = exceptionText.Replace(vbLf, vbCrLf & vbCrLf & "[#]" & vbTab)
                                                                                commitment.exceptions &= "[#]" & vbTab & exceptionText & vbCrLf & vbCrLf
                                                                            Case "MF6"
                                                                                Dim exceptionText As String = except.InnerText
                                                                                exceptionText = exceptionText.Replace(vbCrLf, vbCrLf & vbCrLf & "[#]" & vbTab)
                                                                                exceptionText = exceptionText.Replace(vbLf, vbCrLf & vbCrLf & "[#]" & vbTab)
                                                                                lender.exceptions &= "[#]" & vbTab & exceptionText & vbCrLf & vbCrLf
                                                                            Case "OF6"
                                                                                Dim exceptionText As String = except.InnerText
                                                                                exceptionText = exceptionText.Replace(vbCrLf, vbCrLf & vbCrLf & "[#]" & vbTab)
                                                                                exceptionText = exceptionText.Replace(vbLf, vbCrLf & vbCrLf & "[#]" & vbTab)
                                                                                owners.exceptions &= "[#]" & vbTab & exceptionText & vbCrLf & vbCrLf
                                                                        End Select
                                                                    End If
                                                            End Select
                                                        Next
                                                End Select
                                            Next
                                    End Select
                                Next
                        End Select
                    Next
                End If

                ' The date and checkbox checks run only when the response had a CF6 policy.
                ' Without one, the three commitment checkboxes are left untouched here.
                If commitment IsNot Nothing Then
                    ' An empty effective date skips only the date comparison; the checkbox steps
                    ' still run.
                    If commitment.effDate <> String.Empty Then
                        Dim parsedDate As DateTime = DateTime.MinValue
                        ' CDate parses the response text under the current culture. Both sides are
                        ' then rendered as "MM/dd/yyyy HH:mm:ss" so they compare as plain strings,
                        ' and a response date without a time renders at 00:00:00.
                        parsedDate = CDate(commitment.effDate)
                        Dim parcelStringDate As String = parsedDate.ToString("MM/dd/yyyy HH:mm:ss")
                        Dim stringDate As String = String.Empty
                        ' With no stored date, stringDate stays empty, so any parsed response date
                        ' produces a row.
                        If ccFile.TiCommit.EFFDATE.HasValue Then
                            stringDate = ccFile.TiCommit.EFFDATE.Value.ToString("MM/dd/yyyy")
                            parsedDate = DateTime.MinValue
                            ' "-1" marks an absent stored time. In that case the stored date is
                            ' parsed alone and renders at 00:00:00.
                            Dim stringTime As String = "-1"
                            If ccFile.TiCommit.EFFTIME.HasValue Then
                                stringTime = ccFile.TiCommit.EFFTIME.ToString
                            End If
                            If stringTime = "-1" Then
                                parsedDate = Date.Parse(stringDate, Globalization.CultureInfo.InvariantCulture)
                            Else
                                ' The stored time is treated as HHmmss digits. A short value is
                                ' left-padded, so 93000 becomes "093000" and then "09:30:00"
                                ' before it is joined to the date and parsed with the invariant
                                ' culture.
                                If stringTime.Length < 6 Then
                                    stringTime = stringTime.PadLeft(6, "0"c)
                                End If
                                stringTime = Mid(stringTime, 1, 2) & ":" & Mid(stringTime, 3, 2) & ":" & Mid(stringTime, 5)
                                parsedDate = Date.Parse(stringDate & " " & stringTime, Globalization.CultureInfo.InvariantCulture)
                            End If
                            ' Re-rendered in the same pattern as the response side, so the same
                            ' moment compares equal.
                            stringDate = parsedDate.ToString("MM/dd/yyyy HH:mm:ss")
                        End If
                        ' The row's new value is the normalised response date, which the accept
                        ' handler parses back into a separate date and time.
                        If Not String.Equals(parcelStringDate, stringDate, StringComparison.CurrentCultureIgnoreCase) Then
                            ccDiff = New DataDifferences
                            ccDiff.Code = "CommitmentEffectiveDate"
                            ccDiff.Name = "CommitmentEffectiveDate"
                            ccDiff.NewValue = parcelStringDate
                            ccDiff.CurrentValue = stringDate
                            ccDiff.Description = "Commitment Effective Date"
                            differences.Add(ccDiff)
                        End If
                    End If

                    ' An empty text block disables its checkbox. Otherwise the box is ticked only
                    ' when no CR parcel exists yet for the first property, so by default the text
                    ' is offered only where none is stored.
                    If commitment.requirements.Trim.Length = 0 Then
                        uxInsuredInstrumentsCheckBox.ToggleState = ToggleState.Off
                        uxInsuredInstrumentsCheckBox.Enabled = False
                    Else
                        ' SingleOrDefault throws when more than one CR parcel matches. The outer
                        ' Catch then reports it, and the rest of the load stops.
                        Dim parcelInsured = (From b In ccFile.Parcel
                                Where b.PROPID = ccFile.Property(0).PROPIDENT And
                                    b.TYPECODE = "CR"
                                Select b).SingleOrDefault
                        If parcelInsured Is Nothing Then
                            uxInsuredInstrumentsCheckBox.ToggleState = ToggleState.[On]
                        Else
                            uxInsuredInstrumentsCheckBox.ToggleState = ToggleState.Off
                        End If
                    End If

                    ' Other requirements use the same rule with CAR parcels.
                    If commitment.otherRequirements.Trim.Length = 0 Then
                        uxRequirementsCheckBox.ToggleState = ToggleState.Off
                        uxRequirementsCheckBox.Enabled = False
                    Else
                        Dim parcelOtherRequirements = (From b In ccFile.Parcel
                                Where b.PROPID = ccFile.Property(0).PROPIDENT And
                                    b.TYPECODE = "CAR"
                                Select b).SingleOrDefault
                        If parcelOtherRequirements Is Nothing Then
                            uxRequirementsCheckBox.ToggleState = ToggleState.[On]
                        Else
                            uxRequirementsCheckBox.ToggleState = ToggleState.Off
                        End If
                    End If

                    ' Exceptions use the same rule with CE parcels.
                    If commitment.exceptions.Trim.Length = 0 Then
                        uxExceptionsCheckBox.ToggleState = ToggleState.Off
                        uxExceptionsCheckBox.Enabled = False
                    Else
                        ' ToList is used instead of SingleOrDefault, so any number of existing CE
                        ' parcels simply turns the box off.
                        Dim parcelExceptions = (From b In ccFile.Parcel
                                Where b.PROPID = ccFile.Property(0).PROPIDENT And
                                    b.TYPECODE = "CE"
                                Select b).ToList
                        If parcelExceptions Is Nothing OrElse parcelExceptions.Count = 0 Then
                            uxExceptionsCheckBox.ToggleState = ToggleState.[On]
                        Else
                            uxExceptionsCheckBox.ToggleState = ToggleState.Off
                        End If
                    End If
                End If

                ' The legal checkbox does not depend on a CF6 policy. It uses the legal text from
                ' the response and the LGL parcel of the first stored property.
                If legal.Trim.Length = 0 Then
                    uxLegalCheckBox.ToggleState = ToggleState.Off
                    uxLegalCheckBox.Enabled = False
                Else
                    Dim parcelLegal = (From b In ccFile.Parcel
                            Where b.PROPID = ccFile.Property(0).PROPIDENT And
                                b.TYPECODE = "LGL"
                            Select b).SingleOrDefault
                    If parcelLegal Is Nothing Then
                        uxLegalCheckBox.ToggleState = ToggleState.[On]
                    Else
                        uxLegalCheckBox.ToggleState = ToggleState.Off
                    End If
                End If

                ' Binding happens after every comparison has added its rows. The first row is made
                ' current only when there is one, because ChildRows(0) would not exist otherwise.
                uxLienSearchDocumentsGridView.DataSource = differences
                If differences.Count > 0 Then
                    uxLienSearchDocumentsGridView.ChildRows(0).IsCurrent = True
                End If

                HelperFunctions.ResizeGridColumns(uxLienSearchDocumentsGridView)
            Catch ex As Exception
                ' Load failures are reported but the form stays open, so the user can still
                ' cancel.
                MessageBox.Show(ex.Message)
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' Applies every ticked row to the fetched file, then saves. The flags and the eight party
    ''' variables record which records changed, so each record is written at most once no matter how
    ''' many of its rows were ticked. An exception skips the remaining saves while earlier saves
    ''' stay in place, and the form closes either way.
    ''' </summary>
    Private Sub uxAcceptChanges_Click(sender As Object, e As EventArgs) Handles uxAcceptChanges.Click
        Dim saveFile As Boolean = False
        Dim saveProperty As Boolean = False
        Dim saveCommitment As Boolean = False
        Dim saveLender As Boolean = False
        Dim saveOwner As Boolean = False

        ' Party records to save, one per buyer or seller position from 1 to 4. Each stays Nothing
        ' unless a matching row is ticked.
        Dim buyer1 As ccLink.BSINFO = Nothing
        Dim buyer2 As ccLink.BSINFO = Nothing
        Dim buyer3 As ccLink.BSINFO = Nothing
        Dim buyer4 As ccLink.BSINFO = Nothing
        Dim seller1 As ccLink.BSINFO = Nothing
        Dim seller2 As ccLink.BSINFO = Nothing
        Dim seller3 As ccLink.BSINFO = Nothing
        Dim seller4 As ccLink.BSINFO = Nothing

        Using New WaitCursor()
            Try
                ' A row is applied only when its selection cell in column 0 is ticked and its new
                ' value is not null. The select-all and unselect-all buttons set the same cell.
                For Each row In uxLienSearchDocumentsGridView.Rows
                    If row.Cells(0).Value = True AndAlso row.Cells("New").Value IsNot Nothing Then
                        ' Codes from titleVestedInType rows can carry the response's ns0 prefix,
                        ' so it is removed before matching.
                        Dim fieldName As String = row.Cells("Code").Value.ToString.Replace("ns0:", String.Empty)
                        Select Case fieldName
                            ' Property fields go to the first property record only and share one
                            ' save flag.
                            Case "Property1Street"
                                ccFile.Property(0).PROPSTREET = row.Cells("New").Value
                                saveProperty = True

                            Case "Property1City"
                                ccFile.Property(0).PROPCITY = row.Cells("New").Value
                                saveProperty = True

                            Case "Property1State"
                                ' The state arrives as initials and is stored as the name returned
                                ' by the helper.
                                ccFile.Property(0).PROPSTATE = HelperFunctions.StateInitialsToName(CType(row.Cells("New").Value, String))
                                saveProperty = True

                            Case "Property1Zip"
                                ccFile.Property(0).PROPZIP = row.Cells("New").Value
                                saveProperty = True

                            Case "Property1County"
                                ccFile.Property(0).PROPCOUNTY = row.Cells("New").Value
                                saveProperty = True

                            Case "Property1Unit"
                                ccFile.Property(0).UNITNO = row.Cells("New").Value
                                saveProperty = True

                            Case "Property1ShortLegal"
                                ccFile.Property(0).SHORTLEGAL = row.Cells("New").Value
                                saveProperty = True

                            ' Party rows look up the stored record with the same flag and order,
                            ' or create one with those keys. The record is kept in the variable
                            ' that the save step checks. Buyer1 rows copy from buyers(0), Buyer2
                            ' from buyers(1), and so on.
                            Case "Buyer1"
                                buyer1 = (From bs In ccFile.BSInfo
                                    Where bs.BSFLAG = "B" And
                                    bs.BSORDER = 1
                                    Select bs).SingleOrDefault
                                If buyer1 Is Nothing Then
                                    buyer1 = New BSINFO
                                    buyer1.BSFLAG = "B"
                                    buyer1.BSORDER = 1
                                End If
                                ' An individual's name is rebuilt from its parts: first and middle
                                ' are joined and trimmed, then the last name is appended. For
                                ' example, first "X", empty middle and last "Y" give "X Y". When
                                ' the source type is "C", the parts are cleared and the source's
                                ' full name is copied as is.
                                If buyers(0).BSTYPE <> "C" Then
                                    buyer1.BSFIRST = buyers(0).BSFIRST
                                    buyer1.BSMIDDLE = buyers(0).BSMIDDLE
                                    buyer1.BSLASTNAME = buyers(0).BSLASTNAME
                                    buyer1.BSNAME = (buyer1.BSFIRST & " " & buyer1.BSMIDDLE).Trim()
                                    buyer1.BSNAME &= " " & buyer1.BSLASTNAME
                                Else
                                    buyer1.BSFIRST = String.Empty
                                    buyer1.BSMIDDLE = String.Empty
                                    buyer1.BSLASTNAME = String.Empty
                                    buyer1.BSTYPE = "C"
                                    buyer1.BSNAME = buyers(0).BSNAME
                                End If

                            ' Address rows change only one field on the located or new record.
                            Case "Buyer1City"
                                buyer1 = (From bs In ccFile.BSInfo
                                    Where bs.BSFLAG = "B" And
                                    bs.BSORDER = 1
                                    Select bs).SingleOrDefault
                                If buyer1 Is Nothing Then
                                    buyer1 = New BSINFO
                                    buyer1.BSFLAG = "B"
                                    buyer1.BSORDER = 1
                                End If
                                buyer1.BSCITY = buyers(0).BSCITY

                            Case "Buyer1State"
                                buyer1 = (From bs In ccFile.BSInfo
                                    Where bs.BSFLAG = "B" And
                                    bs.BSORDER = 1
                                    Select bs).SingleOrDefault
                                If buyer1 Is Nothing Then
                                    buyer1 = New BSINFO
                                    buyer1.BSFLAG = "B"
                                    buyer1.BSORDER = 1
                                End If
                                buyer1.BSSTATE = buyers(0).BSSTATE

                            Case "Buyer1Zip"
                                buyer1 = (From bs In ccFile.BSInfo
                                    Where bs.BSFLAG = "B" And
                                    bs.BSORDER = 1
                                    Select bs).SingleOrDefault
                                If buyer1 Is Nothing Then
                                    buyer1 = New BSINFO
                                    buyer1.BSFLAG = "B"
                                    buyer1.BSORDER = 1
                                End If
                                buyer1.BSZIP = buyers(0).BSZIP

                            Case "Buyer2"
                                buyer2 = (From bs In ccFile.BSInfo
                                    Where bs.BSFLAG = "B" And
                                    bs.BSORDER = 2
                                    Select bs).SingleOrDefault
                                If buyer2 Is Nothing Then
                                    buyer2 = New BSINFO
                                    buyer2.BSFLAG = "B"
                                    buyer2.BSORDER = 2
                                End If
                                ' Requires the buyers list to hold at least two entries; a shorter
                                ' list throws, and the outer Catch reports it.
                                If buyers(1).BSTYPE <> "C" Then
                                    buyer2.BSFIRST = buyers(1).BSFIRST
                                    buyer2.BSMIDDLE = buyers(1).BSMIDDLE
                                    buyer2.BSLASTNAME = buyers(1).BSLASTNAME
                                    buyer2.BSNAME = (buyer2.BSFIRST & " " & buyer2.BSMIDDLE).Trim()
                                    buyer2.BSNAME &= " " & buyer2.BSLASTNAME
                                Else
                                    buyer2.BSFIRST = String.Empty
                                    buyer2.BSMIDDLE = String.Empty
                                    buyer2.BSLASTNAME = String.Empty
                                    buyer2.BSTYPE = "C"
                                    buyer2.BSNAME = buyers(1).BSNAME
                                End If

                            Case "Buyer2City"
                                buyer2 = (From bs In ccFile.BSInfo
                                    Where bs.BSFLAG = "B" And
                                    bs.BSORDER = 2
                                    Select bs).SingleOrDefault
                                If buyer2 Is Nothing Then
                                    buyer2 = New BSINFO
                                    buyer2.BSFLAG = "B"
                                    buyer2.BSORDER = 2
                                End If
                                buyer2.BSCITY = buyers(1).BSCITY

                            Case "Buyer2State"
                                buyer2 = (From bs In ccFile.BSInfo
                                    Where bs.BSFLAG = "B" And
                                    bs.BSORDER = 2
                                    Select bs).SingleOrDefault
                                If buyer2 Is Nothing Then
                                    buyer2 = New BSINFO
                                    buyer2.BSFLAG = "B"
                                    buyer2.BSORDER = 2
                                End If
                                buyer2.BSSTATE = buyers(1).BSSTATE

                            Case "Buyer2Zip"
                                buyer2 = (From bs In ccFile.BSInfo
                                    Where bs.BSFLAG = "B" And
                                    bs.BSORDER = 2
                                    Select bs).SingleOrDefault
                                If buyer2 Is Nothing Then
                                    buyer2 = New BSINFO
                                    buyer2.BSFLAG = "B"
                                    buyer2.BSORDER = 2
                                End If
                                buyer2.BSZIP = buyers(1).BSZIP

                            Case "Buyer3"
                                buyer3 = (From bs In ccFile.BSInfo
                                    Where bs.BSFLAG = "B" And
                                    bs.BSORDER = 3
                                    Select bs).SingleOrDefault
                                If buyer3 Is Nothing Then
                                    buyer3 = New BSINFO
                                    buyer3.BSFLAG = "B"
                                    buyer3.BSORDER = 3
                                End If
                                If buyers(2).BSTYPE <> "C" Then
                                    buyer3.BSFIRST = buyers(2).BSFIRST
                                    buyer3.BSMIDDLE = buyers(2).BSMIDDLE
                                    buyer3.BSLASTNAME = buyers(2).BSLASTNAME
                                    buyer3.BSNAME = (buyer3.BSFIRST & " " & buyer3.BSMIDDLE).Trim()
                                    buyer3.BSNAME &= " " & buyer3.BSLASTNAME
                                Else
                                    buyer3.BSFIRST = String.Empty
                                    buyer3.BSMIDDLE = String.Empty
                                    buyer3.BSLASTNAME = String.Empty
                                    buyer3.BSTYPE = "C"
                                    buyer3.BSNAME = buyers(2).BSNAME
                                End If

                            Case "Buyer3City"
                                buyer3 = (From bs In ccFile.BSInfo
                                    Where bs.BSFLAG = "B" And
                                    bs.BSORDER = 3
                                    Select bs).SingleOrDefault
                                If buyer3 Is Nothing Then
                                    buyer3 = New BSINFO
                                    buyer3.BSFLAG = "B"
                                    buyer3.BSORDER = 3
                                End If
                                buyer3.BSCITY = buyers(2).BSCITY

                            Case "Buyer3State"
                                buyer3 = (From bs In ccFile.BSInfo
                                    Where bs.BSFLAG = "B" And
                                    bs.BSORDER = 3
                                    Select bs).SingleOrDefault
                                If buyer3 Is Nothing Then
                                    buyer3 = New BSINFO
                                    buyer3.BSFLAG = "B"
                                    buyer3.BSORDER = 3
                                End If
                                buyer3.BSSTATE = buyers(2).BSSTATE

                            Case "Buyer3Zip"
                                buyer3 = (From bs In ccFile.BSInfo
                                    Where bs.BSFLAG = "B" And
                                    bs.BSORDER = 3
                                    Select bs).SingleOrDefault
                                If buyer3 Is Nothing Then
                                    buyer3 = New BSINFO
                                    buyer3.BSFLAG = "B"
                                    buyer3.BSORDER = 3
                                End If
                                buyer3.BSZIP = buyers(2).BSZIP

                            Case "Buyer4"
                                buyer4 = (From bs In ccFile.BSInfo
                                    Where bs.BSFLAG = "B" And
                                    bs.BSORDER = 4
                                    Select bs).SingleOrDefault
                                If buyer4 Is Nothing Then
                                    buyer4 = New BSINFO
                                    buyer4.BSFLAG = "B"
                                    buyer4.BSORDER = 4
                                End If
                                If buyers(3).BSTYPE <> "C" Then
                                    buyer4.BSFIRST = buyers(3).BSFIRST
                                    buyer4.BSMIDDLE = buyers(3).BSMIDDLE
                                    buyer4.BSLASTNAME = buyers(3).BSLASTNAME
                                    buyer4.BSNAME = (buyer4.BSFIRST & " " & buyer4.BSMIDDLE).Trim()
                                    buyer4.BSNAME &= " " & buyer4.BSLASTNAME
                                Else
                                    buyer4.BSFIRST = String.Empty
                                    buyer4.BSMIDDLE = String.Empty
                                    buyer4.BSLASTNAME = String.Empty
                                    buyer4.BSTYPE = "C"
                                    buyer4.BSNAME = buyers(3).BSNAME
                                End If

                            Case "Buyer4City"
                                buyer4 = (From bs In ccFile.BSInfo
                                    Where bs.BSFLAG = "B" And
                                    bs.BSORDER = 4
                                    Select bs).SingleOrDefault
                                If buyer4 Is Nothing Then
                                    buyer4 = New BSINFO
                                    buyer4.BSFLAG = "B"
                                    buyer4.BSORDER = 4
                                End If
                                buyer4.BSCITY = buyers(3).BSCITY

                            Case "Buyer4State"
                                buyer4 = (From bs In ccFile.BSInfo
                                    Where bs.BSFLAG = "B" And
                                    bs.BSORDER = 4
                                    Select bs).SingleOrDefault
                                If buyer4 Is Nothing Then
                                    buyer4 = New BSINFO
                                    buyer4.BSFLAG = "B"
                                    buyer4.BSORDER = 4
                                End If
                                buyer4.BSSTATE = buyers(3).BSSTATE

                            Case "Buyer4Zip"
                                buyer4 = (From bs In ccFile.BSInfo
                                    Where bs.BSFLAG = "B" And
                                    bs.BSORDER = 4
                                    Select bs).SingleOrDefault
                                If buyer4 Is Nothing Then
                                    buyer4 = New BSINFO
                                    buyer4.BSFLAG = "B"
                                    buyer4.BSORDER = 4
                                End If
                                buyer4.BSZIP = buyers(3).BSZIP

                            ' Sellers mirror the buyer cases, using flag "S" and the sellers list.
                            Case "Seller1"
                                seller1 = (From bs In ccFile.BSInfo
                                    Where bs.BSFLAG = "S" And
                                    bs.BSORDER = 1
                                    Select bs).SingleOrDefault
                                If seller1 Is Nothing Then
                                    seller1 = New BSINFO
                                    seller1.BSFLAG = "S"
                                    seller1.BSORDER = 1
                                End If
                                ' Same name rule as buyers: a seller whose type is not "C" keeps
                                ' separate parts and gets a built full name.
                                If sellers(0).BSTYPE <> "C" Then
                                    seller1.BSFIRST = sellers(0).BSFIRST
                                    seller1.BSMIDDLE = sellers(0).BSMIDDLE
                                    seller1.BSLASTNAME = sellers(0).BSLASTNAME
                                    seller1.BSNAME = (seller1.BSFIRST & " " & seller1.BSMIDDLE).Trim()
                                    seller1.BSNAME &= " " & seller1.BSLASTNAME
                                Else
                                    seller1.BSFIRST = String.Empty
                                    seller1.BSMIDDLE = String.Empty
                                    seller1.BSLASTNAME = String.Empty
                                    seller1.BSTYPE = "C"
                                    seller1.BSNAME = sellers(0).BSNAME
                                End If

                            Case "Seller1City"
                                seller1 = (From bs In ccFile.BSInfo
                                    Where bs.BSFLAG = "S" And
                                    bs.BSORDER = 1
                                    Select bs).SingleOrDefault
                                If seller1 Is Nothing Then
                                    seller1 = New BSINFO
                                    seller1.BSFLAG = "S"
                                    seller1.BSORDER = 1
                                End If
                                seller1.BSCITY = sellers(0).BSCITY

                            Case "Seller1State"
                                seller1 = (From bs In ccFile.BSInfo
                                    Where bs.BSFLAG = "S" And
                                    bs.BSORDER = 1
                                    Select bs).SingleOrDefault
                                If seller1 Is Nothing Then
                                    seller1 = New BSINFO
                                    seller1.BSFLAG = "S"
                                    seller1.BSORDER = 1
                                End If
                                seller1.BSSTATE = sellers(0).BSSTATE

                            Case "Seller1Zip"
                                seller1 = (From bs In ccFile.BSInfo
                                    Where bs.BSFLAG = "S" And
                                    bs.BSORDER = 1
                                    Select bs).SingleOrDefault
                                If seller1 Is Nothing Then
                                    seller1 = New BSINFO
                                    seller1.BSFLAG = "S"
                                    seller1.BSORDER = 1
                                End If
                                seller1.BSZIP = sellers(0).BSZIP

                            Case "Seller2"
                                seller2 = (From bs In ccFile.BSInfo
                                    Where bs.BSFLAG = "S" And
                                    bs.BSORDER = 2
                                    Select bs).SingleOrDefault
                                If seller2 Is Nothing Then
                                    seller2 = New BSINFO
                                    seller2.BSFLAG = "S"
                                    seller2.BSORDER = 2
                                End If
                                If sellers(1).BSTYPE <> "C" Then
                                    seller2.BSFIRST = sellers(1).BSFIRST
                                    seller2.BSMIDDLE = sellers(1).BSMIDDLE
                                    seller2.BSLASTNAME = sellers(1).BSLASTNAME
                                    seller2.BSNAME = (seller2.BSFIRST & " " & seller2.BSMIDDLE).Trim()
                                    seller2.BSNAME &= " " & seller2.BSLASTNAME
                                Else
                                    seller2.BSFIRST = String.Empty
                                    seller2.BSMIDDLE = String.Empty
                                    seller2.BSLASTNAME = String.Empty
                                    seller2.BSTYPE = "C"
                                    seller2.BSNAME = sellers(1).BSNAME
                                End If

                            Case "Seller2City"
                                seller2 = (From bs In ccFile.BSInfo
                                    Where bs.BSFLAG = "S" And
                                    bs.BSORDER = 2
                                    Select bs).SingleOrDefault
                                If seller2 Is Nothing Then
                                    seller2 = New BSINFO
                                    seller2.BSFLAG = "S"
                                    seller2.BSORDER = 2
                                End If
                                seller2.BSCITY = sellers(1).BSCITY

                            Case "Seller2State"
                                seller2 = (From bs In ccFile.BSInfo
                                    Where bs.BSFLAG = "S" And
                                    bs.BSORDER = 2
                                    Select bs).SingleOrDefault
                                If seller2 Is Nothing Then
                                    seller2 = New BSINFO
                                    seller2.BSFLAG = "S"
                                    seller2.BSORDER = 2
                                End If
                                seller2.BSSTATE = sellers(1).BSSTATE

                            Case "Seller2Zip"
                                seller2 = (From bs In ccFile.BSInfo
                                    Where bs.BSFLAG = "S" And
                                    bs.BSORDER = 2
                                    Select bs).SingleOrDefault
                                If seller2 Is Nothing Then
                                    seller2 = New BSINFO
                                    seller2.BSFLAG = "S"
                                    seller2.BSORDER = 2
                                End If
                                seller2.BSZIP = sellers(1).BSZIP

                            Case "Seller3"
                                seller3 = (From bs In ccFile.BSInfo
                                    Where bs.BSFLAG = "S" And
                                    bs.BSORDER = 3
                                    Select bs).SingleOrDefault
                                If seller3 Is Nothing Then
                                    seller3 = New BSINFO
                                    seller3.BSFLAG = "S"
                                    seller3.BSORDER = 3
                                End If
                                If sellers(2).BSTYPE <> "C" Then
                                    seller3.BSFIRST = sellers(2).BSFIRST
                                    seller3.BSMIDDLE = sellers(2).BSMIDDLE
                                    seller3.BSLASTNAME = sellers(2).BSLASTNAME
                                    seller3.BSNAME = (seller3.BSFIRST & " " & seller3.BSMIDDLE).Trim()
                                    seller3.BSNAME &= " " & seller3.BSLASTNAME
                                Else
                                    seller3.BSFIRST = String.Empty
                                    seller3.BSMIDDLE = String.Empty
                                    seller3.BSLASTNAME = String.Empty
                                    seller3.BSTYPE = "C"
                                    seller3.BSNAME = sellers(2).BSNAME
                                End If

                            Case "Seller3City"
                                seller3 = (From bs In ccFile.BSInfo
                                    Where bs.BSFLAG = "S" And
                                    bs.BSORDER = 3
                                    Select bs).SingleOrDefault
                                If seller3 Is Nothing Then
                                    seller3 = New BSINFO
                                    seller3.BSFLAG = "S"
                                    seller3.BSORDER = 3
                                End If
                                seller3.BSCITY = sellers(2).BSCITY

                            Case "Seller3State"
                                seller3 = (From bs In ccFile.BSInfo
                                    Where bs.BSFLAG = "S" And
                                    bs.BSORDER = 3
                                    Select bs).SingleOrDefault
                                If seller3 Is Nothing Then
                                    seller3 = New BSINFO
                                    seller3.BSFLAG = "S"
                                    seller3.BSORDER = 3
                                End If
                                seller3.BSSTATE = sellers(2).BSSTATE

                            Case "Seller3Zip"
                                seller3 = (From bs In ccFile.BSInfo
                                    Where bs.BSFLAG = "S" And
                                    bs.BSORDER = 3
                                    Select bs).SingleOrDefault
                                If seller3 Is Nothing Then
                                    seller3 = New BSINFO
                                    seller3.BSFLAG = "S"
                                    seller3.BSORDER = 3
                                End If
                                seller3.BSZIP = sellers(2).BSZIP

                            Case "Seller4"
                                seller4 = (From bs In ccFile.BSInfo
                                    Where bs.BSFLAG = "S" And
                                    bs.BSORDER = 4
                                    Select bs).SingleOrDefault
                                If seller4 Is Nothing Then
                                    seller4 = New BSINFO
                                    seller4.BSFLAG = "S"
                                    seller4.BSORDER = 4
                                End If
                                If sellers(3).BSTYPE <> "C" Then
                                    seller4.BSFIRST = sellers(3).BSFIRST
                                    seller4.BSMIDDLE = sellers(3).BSMIDDLE
                                    seller4.BSLASTNAME = sellers(3).BSLASTNAME
                                    seller4.BSNAME = (seller4.BSFIRST & " " & seller4.BSMIDDLE).Trim()
                                    seller4.BSNAME &= " " & seller4.BSLASTNAME
                                Else
                                    seller4.BSFIRST = String.Empty
                                    seller4.BSMIDDLE = String.Empty
                                    seller4.BSLASTNAME = String.Empty
                                    seller4.BSTYPE = "C"
                                    seller4.BSNAME = sellers(3).BSNAME
                                End If

                            Case "Seller4City"
                                seller4 = (From bs In ccFile.BSInfo
                                    Where bs.BSFLAG = "S" And
                                    bs.BSORDER = 4
                                    Select bs).SingleOrDefault
                                If seller4 Is Nothing Then
                                    seller4 = New BSINFO
                                    seller4.BSFLAG = "S"
                                    seller4.BSORDER = 4
                                End If
                                seller4.BSCITY = sellers(3).BSCITY

                            Case "Seller4State"
                                seller4 = (From bs In ccFile.BSInfo
                                    Where bs.BSFLAG = "S" And
                                    bs.BSORDER = 4
                                    Select bs).SingleOrDefault
                                If seller4 Is Nothing Then
                                    seller4 = New BSINFO
                                    seller4.BSFLAG = "S"
                                    seller4.BSORDER = 4
                                End If
                                seller4.BSSTATE = sellers(3).BSSTATE

                            Case "Seller4Zip"
                                seller4 = (From bs In ccFile.BSInfo
                                    Where bs.BSFLAG = "S" And
                                    bs.BSORDER = 4
                                    Select bs).SingleOrDefault
                                If seller4 Is Nothing Then
                                    seller4 = New BSINFO
                                    seller4.BSFLAG = "S"
                                    seller4.BSORDER = 4
                                End If
                                seller4.BSZIP = sellers(3).BSZIP

                            Case "titleVestedInType"
                                ' REFINANCE is nullable. A purchase (False) writes the lender
                                ' policy, the one Load compares first, and so does a refinance
                                ' (True), which has only a lender policy. Nothing writes the owner
                                ' policy.
                                If ccFile.CCMaster.REFINANCE IsNot Nothing Then
                                    ccFile.TiLender.ESTATETYP = row.Cells("New").Value
                                    saveLender = True
                                Else
                                    ' When REFINANCE has no value, the new estate type is written
                                    ' to the owner policy instead, and only the owner record is
                                    ' flagged for saving.
                                    ccFile.TiOwner.ESTATETYP = row.Cells("New").Value
                                    saveOwner = True
                                End If
                            Case "CommitmentEffectiveDate"
                                ' The new value is the "MM/dd/yyyy HH:mm:ss" text built in Load.
                                ' Periods are removed before parsing, and the date and time are
                                ' stored separately, the time as six HHmmss digits, so 14:05:09
                                ' gives "140509".
                                If row.Cells("New").Value <> String.Empty Then
                                    Dim fundParsedDate = Convert.ToDateTime(row.Cells("New").Value.ToString.Replace(".", String.Empty))
                                    ccFile.TiCommit.EFFDATE = fundParsedDate.ToString("MM/dd/yyyy")
                                    ccFile.TiCommit.EFFTIME = fundParsedDate.ToString("HHmmss")
                                    saveCommitment = True
                                End If

                            ' Lender and owner effective dates are split the same way and set
                            ' their own save flags.
                            Case "LenderPolicyEffectiveDate"
                                If row.Cells("New").Value <> String.Empty Then
                                    Dim fundParsedDate = Convert.ToDateTime(row.Cells("New").Value.ToString.Replace(".", String.Empty))
                                    ccFile.TiLender.EFFDATE = fundParsedDate.ToString("MM/dd/yyyy")
                                    ccFile.TiLender.EFFTIME = fundParsedDate.ToString("HHmmss")
                                    saveLender = True
                                End If

                            Case "OwnerPolicyEffectiveDate"
                                If row.Cells("New").Value <> String.Empty Then
                                    Dim fundParsedDate = Convert.ToDateTime(row.Cells("New").Value.ToString.Replace(".", String.Empty))
                                    ccFile.TiOwner.EFFDATE = fundParsedDate.ToString("MM/dd/yyyy")
                                    ccFile.TiOwner.EFFTIME = fundParsedDate.ToString("HHmmss")
                                    saveOwner = True
                                End If

                            ' Title vesting lives on the master record. It is the only change that
                            ' sets saveFile.
                            Case "TitleVested"
                                ccFile.CCMaster.TITLEVEST = row.Cells("New").Value
                                saveFile = True

                            Case "COMMITNO"
                                ' Takes the response's fund order number as the new commitment
                                ' number.
                                ccFile.TiCommit.COMMITNO = row.Cells("New").Value
                                saveCommitment = True
                        End Select

                    End If
                Next

                ' Each DAL is built from args(2) and the shared dbEngine, and updates are keyed by
                ' the trimmed args(1).
                If saveFile Then
                    Dim ccMDal As New CcMasterDAL(args(2), dbEngine)
                    ccMDal.UpdateRecord(ccFile.CCMaster, args(1).Trim)
                End If

                If saveProperty Then
                    Dim ccPDal As New PropertyDAL(args(2), dbEngine)
                    ccPDal.UpdateRecord(ccFile.Property(0), args(1).Trim)
                End If

                ' The commitment number and the commitment effective date share this one
                ' commitment update.
                If saveCommitment Then
                    Dim ccPDal As New TiCommitsDAL(args(2), dbEngine)
                    Dim existingCommitmentValues As String = ccPDal.UpdateRecord(ccFile.TiCommit, args(1).Trim)
                End If

                ' saveLender can come from the estate type row or the lender date row.
                If saveLender Then
                    Dim ccPDal As New TiLendersDAL(args(2), dbEngine)
                    Dim existingLenderValues As String = ccPDal.UpdateRecord(ccFile.TiLender, args(1).Trim)
                End If

                If saveOwner Then
                    Dim ccPDal As New TiOwnersDAL(args(2), dbEngine)
                    Dim existingOwnerValues As String = ccPDal.UpdateRecord(ccFile.TiOwner, args(1).Trim)
                End If

                ' Records created above, with no stored match, go through the same UpdateRecord
                ' call as existing ones.
                If buyer1 IsNot Nothing Then
                    Dim cbDal As New BsInfoDAL(args(2), dbEngine)
                    cbDal.UpdateRecord(buyer1, args(1).Trim)
                End If

                If buyer2 IsNot Nothing Then
                    Dim cbDal As New BsInfoDAL(args(2), dbEngine)
                    cbDal.UpdateRecord(buyer2, args(1).Trim)
                End If

                If buyer3 IsNot Nothing Then
                    Dim cbDal As New BsInfoDAL(args(2), dbEngine)
                    cbDal.UpdateRecord(buyer3, args(1).Trim)
                End If

                If buyer4 IsNot Nothing Then
                    Dim cbDal As New BsInfoDAL(args(2), dbEngine)
                    cbDal.UpdateRecord(buyer4, args(1).Trim)
                End If

                If seller1 IsNot Nothing Then
                    Dim csDal As New BsInfoDAL(args(2), dbEngine)
                    csDal.UpdateRecord(seller1, args(1).Trim)
                End If

                If seller2 IsNot Nothing Then
                    Dim csDal As New BsInfoDAL(args(2), dbEngine)
                    csDal.UpdateRecord(seller2, args(1).Trim)
                End If

                If seller3 IsNot Nothing Then
                    Dim csDal As New BsInfoDAL(args(2), dbEngine)
                    csDal.UpdateRecord(seller3, args(1).Trim)
                End If

                If seller4 IsNot Nothing Then
                    Dim csDal As New BsInfoDAL(args(2), dbEngine)
                    csDal.UpdateRecord(seller4, args(1).Trim)
                End If

                ' Each text block is rendered through the text control. The plain text is loaded,
                ' the whole selection gets the configured font, and the tab stops are applied
                ' before the content is saved as RTF into a parcel.
                If uxInsuredInstrumentsCheckBox.Checked AndAlso commitment IsNot Nothing Then
                    ' Setting Text replaces anything left from a previous block, so each parcel
                    ' holds only its own text.
                    _textControl.Text = commitment.requirements
                    _textControl.Refresh()

                    _textControl.SelectAll()
                    _textControl.Selection.FontName = fontName
                    ' The font size from options is multiplied by 20 to turn points into twips, so
                    ' "12" becomes 240. An empty or non-numeric size makes CInt throw into the
                    ' outer Catch.
                    _textControl.Selection.FontSize = CInt(fontSize) * 20

                    ' The tab stops are the fourteen twip positions computed in Load.
                    Me._textControl.ParagraphFormat.TabPositions = tabStops.ToArray()
                    ' A new CR parcel for the first property is passed to SaveParcel along with
                    ' its property id and type code.
                    Dim parcel As New ccLink.PARCEL
                    parcel.TYPECODE = "CR"
                    parcel.PROPID = ccFile.Property(0).PROPIDENT
                    ' Save writes the RTF into parcel.TEXT through its by-reference string
                    ' argument.
                    _textControl.Save(parcel.TEXT, StringStreamType.RichTextFormat)
                    Dim pDal As New ParcelDAL(args(2), dbEngine)
                    Dim existingParcelValues As String = pDal.SaveParcel(parcel, args(1).Trim, parcel.PROPID, parcel.TYPECODE)
                End If

                ' Other requirements follow the same steps under type code CAR.
                If uxRequirementsCheckBox.Checked AndAlso commitment IsNot Nothing Then
                    _textControl.Text = commitment.otherRequirements
                    _textControl.Refresh()

                    _textControl.SelectAll()
                    _textControl.Selection.FontName = fontName
                    _textControl.Selection.FontSize = CInt(fontSize) * 20

                    Me._textControl.ParagraphFormat.TabPositions = tabStops.ToArray()
                    Dim parcel As New ccLink.PARCEL
                    parcel.TYPECODE = "CAR"
                    parcel.PROPID = ccFile.Property(0).PROPIDENT
                    _textControl.Save(parcel.TEXT, StringStreamType.RichTextFormat)
                    Dim pDal As New ParcelDAL(args(2), dbEngine)
                    Dim existingParcelValues As String = pDal.SaveParcel(parcel, args(1).Trim, parcel.PROPID, parcel.TYPECODE)
                End If

                ' Exceptions are saved under CE as one parcel that holds all the marked items.
                If uxExceptionsCheckBox.Checked AndAlso commitment IsNot Nothing Then
                    _textControl.Text = commitment.exceptions
                    _textControl.Refresh()

                    _textControl.SelectAll()
                    _textControl.Selection.FontName = fontName
                    _textControl.Selection.FontSize = CInt(fontSize) * 20

                    Me._textControl.ParagraphFormat.TabPositions = tabStops.ToArray()
                    Dim parcel As New ccLink.PARCEL
                    parcel.TYPECODE = "CE"
                    parcel.PROPID = ccFile.Property(0).PROPIDENT
                    _textControl.Save(parcel.TEXT, StringStreamType.RichTextFormat)
                    Dim pDal As New ParcelDAL(args(2), dbEngine)
                    Dim existingParcelValues As String = pDal.SaveParcel(parcel, args(1).Trim, parcel.PROPID, parcel.TYPECODE)
                End If

                ' The legal text is saved under LGL even without a commitment, since its checkbox
                ' is set independently.
                If uxLegalCheckBox.Checked Then
                    _textControl.Text = legal
                    _textControl.Refresh()

                    _textControl.SelectAll()
                    _textControl.Selection.FontName = fontName
                    _textControl.Selection.FontSize = CInt(fontSize) * 20

                    Me._textControl.ParagraphFormat.TabPositions = tabStops.ToArray()
                    Dim parcel As New ccLink.PARCEL
                    parcel.TYPECODE = "LGL"
                    parcel.PROPID = ccFile.Property(0).PROPIDENT
                    _textControl.Save(parcel.TEXT, StringStreamType.RichTextFormat)
                    Dim pDal As New ParcelDAL(args(2), dbEngine)
                    Dim existingParcelValues As String = pDal.SaveParcel(parcel, args(1).Trim, parcel.PROPID, parcel.TYPECODE)
                End If

                ' After saving, the first response's status is updated through the service. The
                ' call uses the order and response ids from the response and the master and client
                ' ids from the fetched file.
                If responses.Count > 0 Then
                    Using tcdc As New ccLink.TelteNexClient
                        tcdc.SetTblTitlePartnerResponseStatusForThatResponse(responses(0).OrderId, ccFile.CCMaster.CCMasterID,
                            ccFile.CCMaster.ClientID, "TheFund", False, responses(0).id)
                    End Using
                End If
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End Using

        ' Close runs after the Using block, whether or not an exception occurred.
        Me.Close()
    End Sub

    Private Sub uxCancel_Click(sender As Object, e As EventArgs) Handles uxCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Ticks column 0 of every row, which the accept handler reads as the selection flag.
    ''' </summary>
    Private Sub uxSelectAll_Click(sender As Object, e As EventArgs) Handles uxSelectAll.Click
        For Each row In uxLienSearchDocumentsGridView.Rows
            row.Cells(0).Value = True
        Next
    End Sub

    Private Sub uxUnselectAll_Click(sender As Object, e As EventArgs) Handles uxUnselectAll.Click
        For Each row In uxLienSearchDocumentsGridView.Rows
            row.Cells(0).Value = False
        Next
    End Sub

    ''' <summary>
    ''' Joins the parts with single spaces, puts a comma before any suffix, and skips empty parts.
    ''' For example, first "X", empty middle, last "Y" and suffix "Z" give "X Y, Z". The result is
    ''' built in the form's Name property, which this call overwrites.
    ''' </summary>
    Private Function BuildFullName(buyerSeller As BuyersSellers) As String
        Me.Name = buyerSeller.firstName
        If buyerSeller.middleName <> String.Empty Then
            Me.Name = Trim(Me.Name & " " & buyerSeller.middleName)
        End If
        If buyerSeller.lastName <> String.Empty Then
            Me.Name = Trim(Me.Name & " " & buyerSeller.lastName)
        End If
        If buyerSeller.suffixName <> String.Empty Then
            Me.Name = Trim(Me.Name & ", " & buyerSeller.suffixName)
        End If
        Return Me.Name.Trim
    End Function

End Class
