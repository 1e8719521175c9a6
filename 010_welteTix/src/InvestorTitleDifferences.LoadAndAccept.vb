' Loads an Investors title search reply into a differences form and writes what the user accepts
' back to the file. Load takes the reply either as raw XML or as JSON converted under an
' "Investors" root. It archives a copy, fetches the file's records through the service client,
' adds a grid row for each commitment value that differs, and builds clause texts for the import
' boxes. Those texts, the policy nodes, the font settings and ccFile stay on the form for Accept
' Changes, so Load must have run first. Accept Changes copies ticked rows and policy values into
' the records, saves only the records it touched, and stores ticked texts as parcels through
' SaveText.
Imports welteTix.Constants
Imports welteTix.Repository
Imports welteTix.ccLink
Imports welteTix.Helpers
Imports welteTix.ModCalculation
Imports welteTix.Model
Imports welteTix.ModConstants
Imports welteTix.Settings
Imports System.Net.WebRequestMethods
Imports welteTix.Utility
Imports welteTix.ModString
Imports DTI.ImageMan
Imports welteTix.Forms
Imports System.Data.SqlClient
Imports IxmeFen
Imports welteTix.Modules
Imports Telerik.WinControls
Imports welteTix.Constants.Enums
Imports welteTix.TelteNex
Imports followUpBoss


Partial Public Class InvestorTitleDifferences
    Inherits Telerik.WinControls.UI.RadForm

    ''' <summary>The reply's policies, read by Load and written by Accept Changes.</summary>
    Private policies As New List(Of System.Xml.XmlNode)

    ''' <summary>
    ''' Both Nothing and an empty string give "", because VB's = treats a Nothing string as equal to
    ''' "", so callers never have to check for Nothing before Trim.
    ''' </summary>
    Private Function Trims(val As String) As String
        If val = Nothing Then Return ""
        Return val.Trim
    End Function

    Private Sub uxAcceptChanges_MouseMove(sender As Object, e As MouseEventArgs) Handles uxAcceptChanges.MouseMove

    End Sub

    ''' <summary>
    ''' Builds the grid from the Investors search reply (TalveRia.Example's layout, JSON in the
    ''' response's TitleAgentXML): theXml when given, else the latest response of this order (or the
    ''' latest one). It archives the reply, then compares the commitment's number, effective date,
    ''' title vesting and ownership interest with the file, and offers the commitment's requirements
    ''' and exceptions, the policies' information, insured, exceptions and subordinate matters for
    ''' import. The reply names no parties, properties, legal, deeds, judgments or mortgages, so those
    ''' boxes stay off.
    ''' </summary>
    Private Sub InvestorTitleDifferences_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' args(1) is the file number, trimmed wherever it is used. Refresh paints the new caption
        ' before the wait cursor and the slow work begin.
        Text = "Services Gateway - Title Search Accept Changes (Investors) - " & args(1).Trim
        Refresh()
        Using New WaitCursor
            Try
                Dim doc As New System.Xml.XmlDocument
                If theXml <> String.Empty Then
                    doc.LoadXml(theXml)
                Else
                    If responses IsNot Nothing Then
                        ' Prefers the last response for this order and falls back to the last
                        ' response of any order, so a list without a match still yields a reply.
                        curResponse = If(responses.LastOrDefault(Function(r) r.OrderId = orderId.ToString), responses.LastOrDefault)
                    End If
                    If curResponse Is Nothing OrElse Trims(curResponse.TitleAgentXML) = String.Empty Then
                        MessageBox.Show("No response has been received.", "No Response")
                        Close()
                        Exit Sub
                    End If
                    ' The JSON is wrapped under a root named "Investors", so the XPath lookups
                    ' below, such as "SearchResponse/Order", are relative to that root.
                    doc = Newtonsoft.Json.JsonConvert.DeserializeXmlNode(curResponse.TitleAgentXML, "Investors")
                End If

                ' args(2) is joined without a separator, so it must end with a backslash. The file
                ' number is passed through ValidFileName before it becomes a folder name.
                Dim docFolder As String = args(2) & "ARCHIVE DOCUMENTS\" & HelperFunctions.ValidFileName(args(1).Trim)
                If Not IO.Directory.Exists(docFolder) Then IO.Directory.CreateDirectory(docFolder)
                xmlFile = docFolder & "\Investors_Response.xml"
                ' The archive name is fixed, so each load overwrites the previous
                ' Investors_Response.xml in that folder.
                doc.Save(xmlFile)
                ' The upload runs only when documents are kept in the cloud and both ids are set.
                ' The dialog is modal, so Load waits until it closes.
                If docsInCloud AndAlso ccMasterId <> 0 AndAlso clientId <> 0 Then
                    Using uploadDialog As New RadForm1
                        uploadDialog.creds = creds
                        uploadDialog.uploadDocumentFullName = xmlFile
                        uploadDialog.uploadDocumentName = "Investors_Response.xml"
                        uploadDialog.ccMasterId = ccMasterId
                        uploadDialog.clientId = clientId
                        uploadDialog.orderId = orderId.ToString
                        uploadDialog.ShowDialog()
                    End Using
                End If

                ' The text settings, as the other differences forms read them; without them the
                ' imported texts keep the text control's own font.
                Dim settings As New System.Xml.XmlDocument
                ' Drops the last six characters of args(2) and reads Options.xml from the folder
                ' that remains. The path is upper-cased, which does not affect the lookup on
                ' Windows.
                settings.Load(args(2).ToUpper.Substring(0, args(2).Length - 6) & "\Options.xml")
                Dim fonts As System.Xml.XmlNode = settings.DocumentElement.SelectSingleNode("/CompanyOptions/FontsMargins")
                If fonts IsNot Nothing Then
                    fontName = Trims(fonts("TextFontName")?.InnerText)
                    fontSize = Trims(fonts("TextFontSize")?.InnerText)
                    tabs = Trims(fonts("TextTabStops")?.InnerText)
                End If
                ' With the default ".5", each stop is i × 720, so the 14 stops run from 720 to
                ' 10080. tabStops is appended to rather than cleared.
                If tabs = String.Empty Then tabs = ".5"
                For i = 1 To 14
                    tabStops.Add(CInt(i * tabs * 1440))
                Next

                Using client As New ccLink.TelteNexClient
                    ' args(0) is passed as the client id. ccFile is the in-memory copy that both
                    ' the comparisons and Accept Changes work on.
                    ccFile = client.GetFullFileInfoByClientIDAndFileNo(args(0), args(1).Trim)
                End Using
                ' Empty records stand in for missing ones, so the comparisons see blank current
                ' values and Accept Changes can assign fields without a null check.
                If ccFile.TiCommit Is Nothing Then ccFile.TiCommit = New ccLink.TICOMMIT
                If ccFile.TiOwner Is Nothing Then ccFile.TiOwner = New ccLink.TIOWNER
                If ccFile.TiLender Is Nothing Then ccFile.TiLender = New ccLink.TILENDER

                Dim order As System.Xml.XmlNode = doc.DocumentElement.SelectSingleNode("SearchResponse/Order")
                If order IsNot Nothing Then
                    AddDifference("CommitmentNumber", "Commitment Number", NodeText(order, "Commitments/CommitmentNumber"), ccFile.TiCommit.COMMITNO)
                    Dim effective As String = NodeText(order, "Commitments/EffectiveDateUtc")
                    If effective <> String.Empty Then
                        ' ParseDate keeps a UTC-marked value in UTC, so the day shown is the
                        ' reply's own day. Both sides are formatted as MM/dd/yyyy, so differing
                        ' times never produce a row.
                        AddDifference("CommitmentEffectiveDate", "Commitment Effective Date", ParseDate(effective).ToString("MM/dd/yyyy"),
                                      If(ccFile.TiCommit.EFFDATE Is Nothing, String.Empty, CDate(ccFile.TiCommit.EFFDATE).ToString("MM/dd/yyyy")))
                    End If
                    AddDifference("TitleVesting", "Title Vested", NodeText(order, "Commitments/CommitmentTitleVesting"), ccFile.CCMaster.TITLEVEST)
                    ' A refinance compares against the lender's estate type and any other file
                    ' against the owner's; Accept Changes writes the accepted value to both.
                    AddDifference("OwnershipInterest", "Estate Type", NodeText(order, "Commitments/OwnershipInterest"),
                                  If(ccFile.CCMaster.REFINANCE = True, ccFile.TiLender.ESTATETYP, ccFile.TiOwner.ESTATETYP))
                    ' Clauses returns "" when a list node is absent, which later leaves the
                    ' matching box disabled.
                    requirements = Clauses(order.SelectSingleNode("Commitments/CommitmentRequirements"))
                    cExceptions = Clauses(order.SelectSingleNode("Commitments/CommitmentExceptions"))
                    oExceptions = Clauses(order.SelectSingleNode("PolicyInfo/PolicyExceptions"))
                    pSubMatter = Clauses(order.SelectSingleNode("PolicyInfo/PolicySubordinateMatters"))
                    For Each policy As System.Xml.XmlNode In order.SelectNodes("PolicyInfo/Policies/Policy")
                        ' Insured texts from every policy are concatenated, each followed by a
                        ' blank line, and are later saved together as one CR parcel.
                        If NodeText(policy, "Insured") <> String.Empty Then insured &= NodeText(policy, "Insured") & vbCrLf & vbCrLf
                        If NodeText(policy, "InsuredMortgage") <> String.Empty Then insuredMtg &= NodeText(policy, "InsuredMortgage") & vbCrLf & vbCrLf
                    Next
                    ' The policy nodes are kept so Accept Changes can copy numbers, amounts and
                    ' dates from them.
                    policies = order.SelectNodes("PolicyInfo/Policies/Policy").Cast(Of System.Xml.XmlNode).ToList
                End If

                ' The grid holds only the rows AddDifference accepted. When the reply has no Order
                ' node, the grid stays empty.
                uxLienSearchDocumentsGridView.DataSource = differences
                HelperFunctions.ResizeGridColumns(uxLienSearchDocumentsGridView)

                ' A box is offered when its text came back, and ticked when the file has no such text yet.
                OfferImport(uxRequirementsCheckBox, requirements, "CAR")
                ' The box is offered if either commitment or policy exceptions came back, but
                ' whether it starts ticked depends only on an existing CE parcel.
                OfferImport(uxExceptionsCheckBox, cExceptions & oExceptions, "CE")
                OfferImport(uxInsuredInstrumentsCheckBox, insured & insuredMtg, "CR")
                OfferImport(ckSubMatter, pSubMatter, "LE")
                OfferImport(uxLegalCheckBox, legal, "LGL")
                For Each unnamed In {uxDeedsCheckBox, uxJudgmentsCheckBox, uxExistingMortgagesCheckBox}
                    unnamed.ToggleState = Enumerations.ToggleState.Off
                    unnamed.Enabled = False
                Next
                ' Unlike the text boxes, the policy box starts ticked whenever any policy came
                ' back, whatever the file already holds.
                uxPolicyCheckBox.Enabled = policies.Count > 0
                uxPolicyCheckBox.ToggleState = If(policies.Count > 0, Enumerations.ToggleState.On, Enumerations.ToggleState.Off)
            Catch ex As Exception
                ' On any error the message is shown and the form stays open with whatever had been
                ' filled in before the failure.
                MessageBox.Show(ex.Message)
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' Writes the ticked rows and the ticked imports to the file's tables (TICOMMITS, CCMASTER,
    ''' TIOWNERS, TILENDERS, PARCEL), marks the response read, and closes, as the other differences
    ''' forms do.
    ''' </summary>
    Private Sub uxAcceptChanges_Click(sender As Object, e As EventArgs) Handles uxAcceptChanges.Click
        ' masterUpdated is local; the other flags are set here and read a few lines below.
        Dim masterUpdated As Boolean = False
        Using New WaitCursor
            Try
                For Each row In uxLienSearchDocumentsGridView.Rows
                    ' Cell 0 is the tick column. A ticked row with no New value is skipped.
                    If row.Cells(0).Value = True AndAlso row.Cells("New").Value IsNot Nothing Then
                        Dim newValue As String = row.Cells("New").Value.ToString
                        ' The Code cell holds the code passed to AddDifference, which selects the
                        ' target field.
                        Select Case row.Cells("Code").Value.ToString
                            Case "CommitmentNumber"
                                ccFile.TiCommit.COMMITNO = newValue
                                tiCommitsUpdated = True
                            Case "CommitmentEffectiveDate"
                                ' Load formatted this date with the same pattern under the current
                                ' culture, so the "/" separator matches on the way back.
                                ccFile.TiCommit.EFFDATE = Date.ParseExact(newValue, "MM/dd/yyyy", Globalization.CultureInfo.CurrentCulture)
                                tiCommitsUpdated = True
                            Case "TitleVesting"
                                ccFile.CCMaster.TITLEVEST = newValue
                                masterUpdated = True
                            Case "OwnershipInterest"
                                ccFile.TiOwner.ESTATETYP = newValue
                                ccFile.TiLender.ESTATETYP = newValue
                                tiOwnersUpdated = True
                                tiLendersUpdated = True
                        End Select
                    End If
                Next

                ' A policy that insures a mortgage is the loan policy; any other is the owner's.
                If uxPolicyCheckBox.ToggleState = Enumerations.ToggleState.On Then
                    For Each policy In policies
                        ' A policy also counts as a loan policy when its PolicyTypeId contains
                        ' "LOAN" in any letter case.
                        Dim loan As Boolean = NodeText(policy, "InsuredMortgage") <> String.Empty OrElse NodeText(policy, "PolicyTypeId").ToUpper.Contains("LOAN")
                        ' Holding the target as Object makes the member calls late-bound, so both
                        ' record types must expose POLICYNO, COVERAGE, PREMIUM and EFFDATE. When
                        ' two policies map to the same record, the later one overwrites the
                        ' earlier.
                        Dim target As Object = If(loan, CObj(ccFile.TiLender), CObj(ccFile.TiOwner))
                        If NodeText(policy, "PolicyNumber") <> String.Empty Then target.POLICYNO = NodeText(policy, "PolicyNumber")
                        ' IsNumeric guards the CDec conversions; a blank or non-numeric amount
                        ' leaves the file's value unchanged.
                        If IsNumeric(NodeText(policy, "PolicyCoverageAmount")) Then target.COVERAGE = CDec(NodeText(policy, "PolicyCoverageAmount"))
                        If IsNumeric(NodeText(policy, "PolicyPremium")) Then target.PREMIUM = CDec(NodeText(policy, "PolicyPremium"))
                        ' Only the date part is kept, so the time in the reply is dropped.
                        If NodeText(policy, "PolicyEffectiveDateTime") <> String.Empty Then target.EFFDATE = ParseDate(NodeText(policy, "PolicyEffectiveDateTime")).Date
                        If loan Then tiLendersUpdated = True Else tiOwnersUpdated = True
                    Next
                End If

                ' Each record is written only if something in it changed, keyed by the trimmed
                ' file number.
                If masterUpdated Then Call New CcMasterDAL(args(2), dbEngine).UpdateRecord(ccFile.CCMaster, args(1).Trim)
                If tiCommitsUpdated Then Call New TiCommitsDAL(args(2), dbEngine).UpdateRecord(ccFile.TiCommit, args(1).Trim)
                If tiOwnersUpdated Then Call New TiOwnersDAL(args(2), dbEngine).UpdateRecord(ccFile.TiOwner, args(1).Trim)
                If tiLendersUpdated Then Call New TiLendersDAL(args(2), dbEngine).UpdateRecord(ccFile.TiLender, args(1).Trim)

                ' The exceptions box was offered as one item, but the texts are saved as two
                ' parcels: commitment exceptions as CE and policy exceptions as OE.
                If uxRequirementsCheckBox.ToggleState = Enumerations.ToggleState.On Then SaveText(requirements, "CAR")
                If uxExceptionsCheckBox.ToggleState = Enumerations.ToggleState.On Then
                    If cExceptions <> String.Empty Then SaveText(cExceptions, "CE")
                    If oExceptions <> String.Empty Then SaveText(oExceptions, "OE")
                End If
                If uxInsuredInstrumentsCheckBox.ToggleState = Enumerations.ToggleState.On Then SaveText(insured & insuredMtg, "CR")
                If ckSubMatter.ToggleState = Enumerations.ToggleState.On Then SaveText(pSubMatter, "LE")

                ' When Load used theXml, it did not set curResponse, so a response is marked only
                ' if one was chosen or set elsewhere.
                If curResponse IsNot Nothing Then
                    Using client As New ccLink.TelteNexClient
                        client.SetTblTitlePartnerResponseStatusForThatResponse(curResponse.OrderId, ccFile.CCMaster.CCMasterID, ccFile.CCMaster.ClientID, "Investors", False, curResponse.id)
                    End Using
                End If
            Catch ex As Exception
                ' The form closes after an error too, so changes saved before the failure stay
                ' saved while the later ones are lost.
                MessageBox.Show(ex.Message)
            End Try
        End Using
        Me.Close()
    End Sub

    Private Sub uxCancel_Click(sender As Object, e As EventArgs) Handles uxCancel.Click
        Me.Close()
    End Sub

    Private Sub uxSelectAll_Click(sender As Object, e As EventArgs) Handles uxSelectAll.Click
        ' Only the grid rows are ticked here; the import boxes are left as they are.
        For Each row In uxLienSearchDocumentsGridView.Rows
            row.Cells(0).Value = True
        Next
    End Sub

    Private Sub uxUnselectAll_Click(sender As Object, e As EventArgs) Handles uxUnselectAll.Click
        For Each row In uxLienSearchDocumentsGridView.Rows
            row.Cells(0).Value = False
        Next
    End Sub

    ''' <summary>A row for a value that came back and differs from the file's (letter case aside).</summary>
    Private Sub AddDifference(code As String, description As String, newValue As String, currentValue As String)
        ' A reply value that is blank, or that matches the trimmed current value in the current
        ' culture ignoring case, adds no row. For example, "Fee Simple" against " fee simple " is
        ' skipped.
        If newValue = String.Empty OrElse String.Equals(newValue, Trims(currentValue), StringComparison.CurrentCultureIgnoreCase) Then Return
        differences.Add(New DataDifferences With {.Code = code, .Name = code, .NewValue = newValue, .CurrentValue = Trims(currentValue), .Description = description})
    End Sub

    Private Function NodeText(node As System.Xml.XmlNode, path As String) As String
        ' A missing node yields "" through ?. and Trims, so callers only ever compare against the
        ' empty string.
        Return Trims(node.SelectSingleNode(path)?.InnerText)
    End Function

    Private Shared Function ParseDate(value As String) As Date
        Return Date.Parse(value, Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.RoundtripKind)
    End Function

    ''' <summary>
    ''' One clause per child element (its texts joined), numbered "[#]" and a tab unless it is a
    ''' note, each followed by a blank line, as the Westcor clauses are.
    ''' </summary>
    Private Function Clauses(list As System.Xml.XmlNode) As String
        Dim text As String = String.Empty
        If list Is Nothing Then Return text
        For Each clause As System.Xml.XmlNode In list.ChildNodes
            ' Joins every descendant text node of the clause, trimmed and with blanks dropped,
            ' using single spaces, so nested markup flattens into one line.
            Dim words As String = String.Join(" ", clause.SelectNodes(".//text()").Cast(Of System.Xml.XmlNode).Select(Function(t) t.Value.Trim).Where(Function(t) t <> String.Empty))
            ' Clauses of five characters or fewer are dropped, which also keeps the Substring
            ' below in range; a lone "NOTE:" is dropped with them.
            If words.Length <= 5 Then Continue For
            ' For example, "Pay taxes." becomes "[#]", a tab, "Pay taxes." and two line breaks,
            ' while "Note: see plat" is kept with no prefix.
            text &= If(words.Substring(0, 5).ToUpper = "NOTE:", words, "[#]" & vbTab & words) & vbCrLf & vbCrLf
        Next
        Return text
    End Function

    Private Sub OfferImport(box As Telerik.WinControls.UI.RadCheckBox, text As String, typeCode As String)
        box.Enabled = text.Trim <> String.Empty
        ' The file already holds the text when a parcel of this type exists for the first
        ' property's ident. A file with no properties or parcels counts as not holding it.
        Dim held As Boolean = ccFile.Property IsNot Nothing AndAlso ccFile.Property.Length > 0 AndAlso ccFile.Parcel IsNot Nothing AndAlso
            ccFile.Parcel.Any(Function(p) p.PROPID = ccFile.Property(0).PROPIDENT AndAlso p.TYPECODE = typeCode)
        box.ToggleState = If(box.Enabled AndAlso Not held, Enumerations.ToggleState.On, Enumerations.ToggleState.Off)
    End Sub

    ''' <summary>
    ''' The text, in the company's text font, as the parcel of that type of the file's first property.
    ''' The parcel goes into the company's PARCEL table, so it takes the ident of the company's property
    ''' record: the back end's copy of a file new to it holds a property without one until its next sync.
    ''' </summary>
    Private Sub SaveText(text As String, typeCode As String)
        ' The font and the tab stops are applied to the whole text after it is set, so every
        ' paragraph gets them.
        _textControl.Text = text
        _textControl.SelectAll()
        If fontName <> String.Empty Then _textControl.Selection.FontName = fontName
        ' The size is multiplied by 20 before it is set, so "12" becomes 240.
        If IsNumeric(fontSize) Then _textControl.Selection.FontSize = CInt(fontSize) * 20
        _textControl.ParagraphFormat.TabPositions = tabStops.ToArray
        ' Reads property record 1 of this file from the company database to get the ident for the
        ' new parcel.
        Dim parcel As New ccLink.PARCEL With {.TYPECODE = typeCode, .PROPID = New PropertyDAL(args(2), dbEngine).GetRecord(args(1).Trim, 1).PROPIDENT}
        ' Save writes the RTF into its ByRef string parameter, and VB copies a property passed
        ' ByRef back after the call, so the text lands in parcel.TEXT.
        _textControl.Save(parcel.TEXT, TXTextControl.StringStreamType.RichTextFormat)
        Call New ParcelDAL(args(2), dbEngine).SaveParcel(parcel, args(1).Trim, parcel.PROPID, parcel.TYPECODE)
    End Sub

End Class
