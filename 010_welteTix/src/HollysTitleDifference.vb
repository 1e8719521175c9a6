' Compares a title partner's XML response against the stored file record, shows each mismatch as a
' checkable grid row, and writes back the rows the user accepts. The Load handler reads font and
' tab settings from an options file, fetches the full file through the service client and walks
' responses(0).TitleAgentXML, filling the differences list. It also saves the requirement,
' exception and description texts as RTF parcel records at load time, then binds the list to the
' grid. The Accept handler applies each checked row to the same ccFile held in memory, saves only
' the records it touched, and then marks the response status. Load must therefore run before
' Accept, because both share ccFile, responses, args and dbEngine.
Imports System.Linq
Imports System.Math
Imports System.Data.SqlClient
Imports System.Xml
Imports Telerik.WinControls.UI
Imports welteTix.ccLink
Imports welteTix.dalreZa
Imports welteTix.DataMan

Public Class HollysTitleDifference
    Public xmlString As String = String.Empty
    ''' <summary>
    ''' Set by the caller before the form loads. args(0) and the trimmed args(1) select the file to
    ''' fetch. The trimmed args(1) is also the file number in the caption and in every save. args(2)
    ''' yields the options path and is passed to every data-access constructor.
    ''' </summary>
    Public args() As String
    Public creds As Models.Credentials.LinkCredentials = Nothing
    ''' <summary>
    ''' Filled once in Load by the service call. Load reads it to build the difference rows, and
    ''' Accept edits it in place before handing its parts to the data-access classes.
    ''' </summary>
    Dim ccFile As FullFile
    ''' <summary>
    ''' Each entry is one mismatch. Code picks the handling branch in Accept, and Name carries a
    ''' field prefix plus, for people and properties, a one-digit order suffix. NewValue is the
    ''' response value and CurrentValue is the stored one. The list is the grid's data source.
    ''' </summary>
    Dim differences As List(Of DataDifferences) = New List(Of DataDifferences)
    ''' <summary>
    ''' Must be assigned before the form loads. Only element 0 is read: its XML in Load, and its
    ''' OrderId for the status update in Accept.
    ''' </summary>
    Public responses() As tblTitlePartnerResponse
    ''' <summary>
    ''' Passed unchanged to every data-access object created in Load and Accept.
    ''' </summary>
    Public dbEngine As DbRoutines = Nothing
    ''' <summary>
    ''' fontName, fontSize and tabs come from the FontsMargins section of the options file. They
    ''' format every parcel text saved in Load.
    ''' </summary>
    Dim fontName As String = String.Empty
    Dim fontSize As String = String.Empty
    Dim tabs As String = String.Empty
    ''' <summary>
    ''' Holds the tab positions in twips that are applied to each saved parcel text. It is filled
    ''' once per Load and never cleared.
    ''' </summary>
    Dim tabStops As New List(Of Integer)

    ''' <summary>
    ''' Builds the difference rows in a fixed order: options and tab stops, file fetch, top-level
    ''' fields, buyers, sellers, locations and lender. It then saves three parcel texts and binds
    ''' the grid. All of this runs inside one Try, so the first exception skips every later step,
    ''' including the grid binding.
    ''' </summary>
    Private Sub HollysTitleDifference_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim strID As String = String.Empty
        Dim strFolder As String = String.Empty
        Dim diff As DataDifferences = Nothing

        ' With no responses, nothing is fetched, compared or saved. The form then opens with an
        ' unbound grid.
        If responses.Count = 0 Then
            Exit Sub
        End If

        ' The caption ends with the trimmed file number taken from args(1).
        Me.Text = "Services Gateway - Title Search Accept Changes (Holly) - " + args(1).Trim()
        Me.Refresh()
        Using w As WaitCursor = New WaitCursor()
            Try
                Dim doc As New XmlDocument
                ' The path is args(2) upper-cased, with its last six characters removed and
                ' \Options.xml appended. A missing or unreadable file throws, and control goes
                ' straight to the Catch before any row is built.
                doc.Load(args(2).ToUpper.Substring(0, args(2).Length - 6) & "\Options.xml")

                ' This is an absolute path. If the FontsMargins element is absent, fonts is
                ' Nothing and the loop below throws.
                Dim fonts As XmlNode = doc.DocumentElement.SelectSingleNode("/CompanyOptions/FontsMargins")

                ' Only three child names are recognised; all others are ignored. If a name
                ' repeats, the last occurrence wins.
                For Each n1 As XmlNode In fonts.ChildNodes
                    Select Case n1.Name
                        Case "TextFontName"
                            fontName = n1.InnerText
                        Case "TextFontSize"
                            fontSize = n1.InnerText
                        Case "TextTabStops"
                            tabs = n1.InnerText
                    End Select
                Next

                Dim k As Integer = 0

                Dim tabWidth As Integer = 0

                ' An empty or missing TextTabStops value falls back to half an inch.
                If tabs = String.Empty Then
                    tabs = ".5"
                End If
                ' Converts inches to twips at 1440 per inch, so ".5" gives 720. The string is
                ' converted implicitly, so non-numeric text throws. A fractional result is rounded
                ' to an Integer: ".33" gives 475.2, stored as 475.
                tabWidth = tabs * 1440


                ' Adds 14 evenly spaced stops. With the default 720 they are 720, 1440, 2160 and
                ' so on, up to 10080 twips.
                For i As Integer = 1 To 14
                    k += tabWidth
                    tabStops.Add(k)
                Next
                ' The client is disposed right after the fetch. ccFile is the only result kept,
                ' and Accept relies on it later.
                Using x As New TelteNexClient
                    ccFile = x.GetFullFileInfoByClientIDAndFileNo(args(0), args(1).Trim)
                End Using
                Dim taxParcel As String = String.Empty
                Dim xmlDoc As New XmlDocument
                ' Only the first response is examined, even when several were passed in.
                xmlDoc.LoadXml(responses(0).TitleAgentXML)

                ' Everything below, including the parcel saves and the grid binding, runs only
                ' when the root element is APPLICATION. Any other root leaves the form empty and
                ' saves nothing.
                Dim appNode As XmlNode = xmlDoc.DocumentElement.SelectSingleNode("/APPLICATION")
                If Not appNode Is Nothing Then
                    ' Walks the direct children of APPLICATION, matching names case-insensitively.
                    ' TAXPARCELNUMBER is only remembered here for the first property's comparison
                    ' further down.
                    For Each generalNode As XmlNode In appNode.ChildNodes
                        Select Case generalNode.Name.ToUpper
                            Case "SETTLEMENTDATE"
                                ' When the file has no close date, the branch below adds a row
                                ' unconditionally, holding the raw XML text with its periods kept
                                ' and an empty current value.
                                If ccFile.CCMaster.CLOSEDATE IsNot Nothing Then
                                    Dim closeDate As String = CType(ccFile.CCMaster.CLOSEDATE, Date).ToString("MM/dd/yyyy")
                                    ' CLOSETIME holds the time as an integer in HHmmss form, with
                                    ' -1 meaning the date has no time. For example, 93000 is
                                    ' padded to "093000" and split into "09:30:00".
                                    Dim closeTime As String = ccFile.CCMaster.CLOSETIME.ToString
                                    Dim setDate As Date = Date.MinValue
                                    ' A date-only value parses to midnight, so the comparison
                                    ' string shows 12:00 AM.
                                    If closeTime = "-1" Then
                                        setDate = Date.Parse(closeDate, Globalization.CultureInfo.InvariantCulture)
                                    Else
                                        If closeTime.Length < 6 Then
                                            closeTime = "0" & closeTime
                                        End If
                                        closeTime = Mid(closeTime, 1, 2) & ":" & Mid(closeTime, 3, 2) & ":" & Mid(closeTime, 5)
                                        setDate = Date.Parse(closeDate & " " & closeTime, Globalization.CultureInfo.InvariantCulture)
                                    End If

                                    ' The XML text has its periods removed and is upper-cased, so
                                    ' "a.m." becomes "AM". It is then compared as text against the
                                    ' stored value formatted as MM/dd/yyyy hh:mm tt, where tt
                                    ' follows the current culture. Seconds are not part of that
                                    ' format and so never cause a row. A value such as "9:30 AM"
                                    ' without the leading zero still counts as different.
                                    If Not String.Equals(generalNode.InnerText.Replace(".", String.Empty).ToUpper, setDate.ToString("MM/dd/yyyy hh:mm tt"), System.StringComparison.CurrentCultureIgnoreCase) Then
                                        diff = New DataDifferences
                                        diff.Code = generalNode.Name.ToUpper
                                        diff.Name = "SETTLEMENTDATE"
                                        ' The normalized text is stored so that Convert.ToDateTime
                                        ' in Accept can parse it without the periods.
                                        diff.NewValue = generalNode.InnerText.Replace(".", String.Empty).ToUpper
                                        diff.CurrentValue = setDate.ToString("MM/dd/yyyy hh:mm tt")
                                        diff.Description = "Closing Date"
                                        differences.Add(diff)
                                    End If
                                Else
                                    ' With no stored date, a row is added even when the XML text
                                    ' is empty. Accept then skips it because its New value is
                                    ' empty.
                                    diff = New DataDifferences
                                    diff.Code = generalNode.Name.ToUpper
                                    diff.Name = "SETTLEMENTDATE"
                                    diff.NewValue = generalNode.InnerText
                                    diff.CurrentValue = String.Empty
                                    diff.Description = "Closing Date"
                                    differences.Add(diff)
                                End If

                            Case "TAXPARCELNUMBER"
                                ' Kept for the LOCATION0 comparison under LOCATIONS. If the node
                                ' repeats, only the last value survives.
                                taxParcel = generalNode.InnerText
                            Case "LOANAMOUNT"
                                ' Compared as text against the stored amount's ToString. Any
                                ' difference in formatting, such as a decimal part, still produces
                                ' a row even when the amounts are numerically equal.
                                If generalNode.InnerText <> ccFile.CCMaster.LOANAMOUNT.ToString Then
                                    diff = New DataDifferences
                                    diff.Code = generalNode.Name.ToUpper
                                    diff.Name = generalNode.Name.ToUpper
                                    diff.NewValue = generalNode.InnerText
                                    diff.CurrentValue = ccFile.CCMaster.LOANAMOUNT.ToString
                                    diff.Description = "Loan Amount"
                                    differences.Add(diff)
                                End If
                            Case "SALESPRICE"
                                ' Same text comparison as the loan amount. In Accept, both rows
                                ' set commitChanges, so CCMaster is saved.
                                If generalNode.InnerText <> ccFile.CCMaster.SALESPRICE.ToString Then
                                    diff = New DataDifferences
                                    diff.Code = generalNode.Name.ToUpper
                                    diff.Name = generalNode.Name.ToUpper
                                    diff.NewValue = generalNode.InnerText
                                    diff.CurrentValue = ccFile.CCMaster.SALESPRICE.ToString
                                    diff.Description = "Sales Price"
                                    differences.Add(diff)
                                End If
                            Case "C_EFFECTIVEDATE"
                                ' Follows the settlement-date pattern, using the commitment
                                ' record's EFFDATE and EFFTIME. Accepting the row sets feeChanges,
                                ' which routes the save through TiCommitsDAL.
                                If ccFile.TiCommit.EFFDATE IsNot Nothing Then
                                    Dim commitEffectiveDate As String = CType(ccFile.TiCommit.EFFDATE, Date).ToString("MM/dd/yyyy")
                                    Dim commitEffectiveTime As String = ccFile.TiCommit.EFFTIME.ToString
                                    Dim setDate As Date = Date.MinValue
                                    If commitEffectiveTime = "-1" Then
                                        setDate = Date.Parse(commitEffectiveDate, Globalization.CultureInfo.InvariantCulture)
                                    Else
                                        If commitEffectiveTime.Length < 6 Then
                                            commitEffectiveTime = "0" & commitEffectiveTime
                                        End If
                                        commitEffectiveTime = Mid(commitEffectiveTime, 1, 2) & ":" & Mid(commitEffectiveTime, 3, 2) & ":" & Mid(commitEffectiveTime, 5)
                                        setDate = Date.Parse(commitEffectiveDate & " " & commitEffectiveTime, Globalization.CultureInfo.InvariantCulture)
                                    End If

                                    If Not String.Equals(generalNode.InnerText.Replace(".", String.Empty).ToUpper, setDate.ToString("MM/dd/yyyy hh:mm tt"), System.StringComparison.CurrentCultureIgnoreCase) Then
                                        diff = New DataDifferences
                                        diff.Code = generalNode.Name.ToUpper
                                        diff.Name = "C_EFFECTIVEDATE"
                                        diff.NewValue = generalNode.InnerText.Replace(".", String.Empty).ToUpper
                                        diff.CurrentValue = setDate.ToString("MM/dd/yyyy hh:mm tt")
                                        diff.Description = "Commitment Effective Date"
                                        differences.Add(diff)
                                    End If
                                Else
                                    diff = New DataDifferences
                                    diff.Code = generalNode.Name.ToUpper
                                    diff.Name = "C_EFFECTIVEDATE"
                                    diff.NewValue = generalNode.InnerText
                                    diff.CurrentValue = String.Empty
                                    diff.Description = "Commitment Effective Date"
                                    differences.Add(diff)
                                End If
                            Case "L_EFFECTIVEDATE"
                                ' Same date and time reconstruction for the lender policy record.
                                ' Accepting the row sets lenderChanges.
                                If ccFile.TiLender.EFFDATE IsNot Nothing Then
                                    Dim lenderEffectiveDate As String = CType(ccFile.TiLender.EFFDATE, Date).ToString("MM/dd/yyyy")
                                    Dim lenderEffectiveTime As String = ccFile.TiLender.EFFTIME.ToString
                                    Dim setDate As Date = Date.MinValue
                                    If lenderEffectiveTime = "-1" Then
                                        setDate = Date.Parse(lenderEffectiveDate, Globalization.CultureInfo.InvariantCulture)
                                    Else
                                        If lenderEffectiveTime.Length < 6 Then
                                            lenderEffectiveTime = "0" & lenderEffectiveTime
                                        End If
                                        lenderEffectiveTime = Mid(lenderEffectiveTime, 1, 2) & ":" & Mid(lenderEffectiveTime, 3, 2) & ":" & Mid(lenderEffectiveTime, 5)
                                        setDate = Date.Parse(lenderEffectiveDate & " " & lenderEffectiveTime, Globalization.CultureInfo.InvariantCulture)
                                    End If

                                    If Not String.Equals(generalNode.InnerText.Replace(".", String.Empty).ToUpper, setDate.ToString("MM/dd/yyyy hh:mm tt"), System.StringComparison.CurrentCultureIgnoreCase) Then
                                        diff = New DataDifferences
                                        diff.Code = generalNode.Name.ToUpper
                                        diff.Name = "L_EFFECTIVEDATE"
                                        diff.NewValue = generalNode.InnerText.Replace(".", String.Empty).ToUpper
                                        diff.CurrentValue = setDate.ToString("MM/dd/yyyy hh:mm tt")
                                        diff.Description = "Lender Effective Date"
                                        differences.Add(diff)
                                    End If
                                Else
                                    diff = New DataDifferences
                                    diff.Code = generalNode.Name.ToUpper
                                    diff.Name = "L_EFFECTIVEDATE"
                                    diff.NewValue = generalNode.InnerText
                                    diff.CurrentValue = String.Empty
                                    diff.Description = "Lender Effective Date"
                                    differences.Add(diff)
                                End If
                            Case "O_EFFECTIVEDATE"
                                ' Same date and time reconstruction for the owner policy record.
                                ' Accepting the row sets ownerChanges.
                                If ccFile.TiOwner.EFFDATE IsNot Nothing Then
                                    Dim ownerEffectiveDate As String = CType(ccFile.TiOwner.EFFDATE, Date).ToString("MM/dd/yyyy")
                                    Dim ownerEffectiveTime As String = ccFile.TiOwner.EFFTIME.ToString
                                    Dim setDate As Date = Date.MinValue
                                    If ownerEffectiveTime = "-1" Then
                                        setDate = Date.Parse(ownerEffectiveDate, Globalization.CultureInfo.InvariantCulture)
                                    Else
                                        If ownerEffectiveTime.Length < 6 Then
                                            ownerEffectiveTime = "0" & ownerEffectiveTime
                                        End If
                                        ownerEffectiveTime = Mid(ownerEffectiveTime, 1, 2) & ":" & Mid(ownerEffectiveTime, 3, 2) & ":" & Mid(ownerEffectiveTime, 5)
                                        setDate = Date.Parse(ownerEffectiveDate & " " & ownerEffectiveTime, Globalization.CultureInfo.InvariantCulture)
                                    End If

                                    If Not String.Equals(generalNode.InnerText.Replace(".", String.Empty).ToUpper, setDate.ToString("MM/dd/yyyy hh:mm tt"), System.StringComparison.CurrentCultureIgnoreCase) Then
                                        diff = New DataDifferences
                                        diff.Code = generalNode.Name.ToUpper
                                        diff.Name = "O_EFFECTIVEDATE"
                                        diff.NewValue = generalNode.InnerText.Replace(".", String.Empty).ToUpper
                                        diff.CurrentValue = setDate.ToString("MM/dd/yyyy hh:mm tt")
                                        diff.Description = "Owner Effective Date"
                                        differences.Add(diff)
                                    End If
                                Else
                                    diff = New DataDifferences
                                    diff.Code = generalNode.Name.ToUpper
                                    diff.Name = "O_EFFECTIVEDATE"
                                    diff.NewValue = generalNode.InnerText
                                    diff.CurrentValue = String.Empty
                                    diff.Description = "Owner Effective Date"
                                    differences.Add(diff)
                                End If
                        End Select
                    Next

                    'BUYER
                    appNode = xmlDoc.DocumentElement.SelectSingleNode("/APPLICATION/BUYERS")
                    ' bsCity and bsState are declared outside the loop. A CITY_STATE child
                    ' therefore applies only to buyer nodes that come after it in document order;
                    ' earlier buyers are compared against empty strings.
                    If Not appNode Is Nothing Then
                        Dim bsCity As String = String.Empty
                        Dim bsState As String = String.Empty
                        For Each buyer As XmlNode In appNode.ChildNodes
                            Dim bsOrder As Integer = 0

                            If buyer.Name.ToUpper = "CITY_STATE" Then
                                ' Reads the first CITY_STATE under BUYERS and splits it on commas
                                ' without trimming. "Dover,DE" gives "Dover" and "DE", a third
                                ' part is ignored, and text that is blank or only "," leaves the
                                ' earlier values unchanged.
                                Dim s As String = appNode.SelectSingleNode("CITY_STATE").InnerText
                                If s.Trim <> String.Empty AndAlso s.Trim <> "," Then
                                    Dim st() As String = s.Split(",")
                                    If st.Length > 0 Then
                                        bsCity = st(0)
                                        bsState = If(st.Length > 1, st(1), String.Empty)
                                    End If
                                End If
                            Else
                                ' Every child other than CITY_STATE must have FIRSTNAME,
                                ' MIDDLENAME and LASTNAME children. A missing one throws, which
                                ' ends the whole load.
                                Dim bsFirst As String = buyer.SelectSingleNode("FIRSTNAME").InnerText
                                Dim bsMiddle As String = buyer.SelectSingleNode("MIDDLENAME").InnerText
                                Dim bsLast As String = buyer.SelectSingleNode("LASTNAME").InnerText

                                Dim bs As BSINFO = Nothing

                                ' Maps BUYER0 to BUYER3 onto stored orders 1 to 4. Any other child
                                ' name leaves the order at 0.
                                If buyer.Name.ToUpper = "BUYER0" Then
                                    bsOrder = 1
                                ElseIf buyer.Name.ToUpper = "BUYER1" Then
                                    bsOrder = 2
                                ElseIf buyer.Name.ToUpper = "BUYER2" Then
                                    bsOrder = 3
                                ElseIf buyer.Name.ToUpper = "BUYER3" Then
                                    bsOrder = 4
                                End If

                                ' This digit is appended to each Name. Accept reads the Name's
                                ' last character back as the order, so it must stay a single
                                ' digit.
                                Dim sOrder As String = bsOrder.ToString

                                ' Takes the first stored buyer with this order. If no stored buyer
                                ' matches, this XML buyer adds no rows.
                                bs = (From bsName As BSINFO In ccFile.BSInfo Where bsName.BSORDER = bsOrder AndAlso bsName.BSFLAG = "B" Select bsName).FirstOrDefault()

                                If bs IsNot Nothing Then
                                    ' The static String.Equals treats Nothing and "" as unequal. A
                                    ' stored Nothing against an empty XML value therefore adds a
                                    ' row with an empty New value, which Accept later skips.
                                    If Not String.Equals(bs.BSCITY, bsCity, StringComparison.OrdinalIgnoreCase) Then
                                        diff = New DataDifferences
                                        ' Code "BUYER" routes the row to the buyer branch in
                                        ' Accept. The Name prefix (BSCITY, BSSTATE, FIRSTNAME,
                                        ' MIDDLENAME, LASTNAME) picks the field to set.
                                        diff.Code = "BUYER"
                                        diff.Name = "BSCITY" & sOrder
                                        diff.NewValue = bsCity
                                        diff.CurrentValue = bs.BSCITY
                                        diff.Description = "Buyer " + sOrder + " City"
                                        differences.Add(diff)
                                    End If

                                    If Not String.Equals(bs.BSSTATE, bsState, StringComparison.OrdinalIgnoreCase) Then
                                        diff = New DataDifferences
                                        diff.Code = "BUYER"
                                        diff.Name = "BSSTATE" & sOrder
                                        diff.NewValue = bsState
                                        diff.CurrentValue = bs.BSSTATE
                                        diff.Description = "Buyer " + sOrder + " State"
                                        differences.Add(diff)
                                    End If

                                    If Not String.Equals(bs.BSFIRST, bsFirst, StringComparison.OrdinalIgnoreCase) Then
                                        diff = New DataDifferences
                                        diff.Code = "BUYER"
                                        diff.Name = "FIRSTNAME" & sOrder
                                        diff.NewValue = bsFirst
                                        diff.CurrentValue = bs.BSFIRST
                                        diff.Description = "Buyer " + sOrder + " First Name"
                                        differences.Add(diff)
                                    End If

                                    If Not String.Equals(bs.BSMIDDLE, bsMiddle, StringComparison.OrdinalIgnoreCase) Then
                                        diff = New DataDifferences
                                        diff.Code = "BUYER"
                                        diff.Name = "MIDDLENAME" & sOrder
                                        diff.NewValue = bsMiddle
                                        diff.CurrentValue = bs.BSMIDDLE
                                        diff.Description = "Buyer " + sOrder + " Middle Name"
                                        differences.Add(diff)
                                    End If

                                    If Not String.Equals(bs.BSLASTNAME, bsLast, StringComparison.OrdinalIgnoreCase) Then
                                        diff = New DataDifferences
                                        diff.Code = "BUYER"
                                        diff.Name = "LASTNAME" & sOrder
                                        diff.NewValue = bsLast
                                        diff.CurrentValue = bs.BSLASTNAME
                                        diff.Description = "Buyer " + sOrder + " Last Name"
                                        differences.Add(diff)
                                    End If
                                End If
                            End If
                        Next
                    End If

                    'SELLER
                    appNode = xmlDoc.DocumentElement.SelectSingleNode("/APPLICATION/SELLERS")
                    ' Mirrors the buyer block for SELLERS. It matches SELLER0 to SELLER3 against
                    ' stored records flagged "S", and the same document-order rule applies to the
                    ' seller CITY_STATE.
                    If Not appNode Is Nothing Then
                        Dim bsCity As String = String.Empty
                        Dim bsState As String = String.Empty
                        For Each buyer As XmlNode In appNode.ChildNodes
                            Dim bsOrder As Integer = 0

                            If buyer.Name.ToUpper = "CITY_STATE" Then
                                ' Reads the first CITY_STATE under SELLERS, with the same comma
                                ' split and the same blank or "," guard as for buyers.
                                Dim s As String = appNode.SelectSingleNode("CITY_STATE").InnerText
                                If s.Trim <> String.Empty AndAlso s.Trim <> "," Then
                                    Dim st() As String = s.Split(",")
                                    If st.Length > 0 Then
                                        bsCity = st(0)
                                        bsState = If(st.Length > 1, st(1), String.Empty)
                                    End If
                                End If
                            Else
                                Dim bsFirst As String = buyer.SelectSingleNode("FIRSTNAME").InnerText
                                Dim bsMiddle As String = buyer.SelectSingleNode("MIDDLENAME").InnerText
                                Dim bsLast As String = buyer.SelectSingleNode("LASTNAME").InnerText

                                Dim bs As BSINFO = Nothing

                                If buyer.Name.ToUpper = "SELLER0" Then
                                    bsOrder = 1
                                ElseIf buyer.Name.ToUpper = "SELLER1" Then
                                    bsOrder = 2
                                ElseIf buyer.Name.ToUpper = "SELLER2" Then
                                    bsOrder = 3
                                ElseIf buyer.Name.ToUpper = "SELLER3" Then
                                    bsOrder = 4
                                End If

                                Dim sOrder As String = bsOrder.ToString

                                ' Takes the first stored seller with this order. Sellers with no
                                ' stored record add no rows.
                                bs = (From bsName As BSINFO In ccFile.BSInfo Where bsName.BSORDER = bsOrder AndAlso bsName.BSFLAG = "S" Select bsName).FirstOrDefault()

                                If bs IsNot Nothing Then
                                    If Not String.Equals(bs.BSCITY, bsCity, StringComparison.OrdinalIgnoreCase) Then
                                        diff = New DataDifferences
                                        ' Code "SELLER" sends these rows to the seller branch of
                                        ' Accept, which collects the orders in bsOrderB.
                                        diff.Code = "SELLER"
                                        diff.Name = "BSCITY" & sOrder
                                        diff.NewValue = bsCity
                                        diff.CurrentValue = bs.BSCITY
                                        diff.Description = "Seller " + sOrder + " City"
                                        differences.Add(diff)
                                    End If

                                    If Not String.Equals(bs.BSSTATE, bsState, StringComparison.OrdinalIgnoreCase) Then
                                        diff = New DataDifferences
                                        diff.Code = "SELLER"
                                        diff.Name = "BSSTATE" & sOrder
                                        diff.NewValue = bsState
                                        diff.CurrentValue = bs.BSSTATE
                                        diff.Description = "Seller " + sOrder + " State"
                                        differences.Add(diff)
                                    End If

                                    If Not String.Equals(bs.BSFIRST, bsFirst, StringComparison.OrdinalIgnoreCase) Then
                                        diff = New DataDifferences
                                        diff.Code = "SELLER"
                                        diff.Name = "FIRSTNAME" & sOrder
                                        diff.NewValue = bsFirst
                                        diff.CurrentValue = bs.BSFIRST
                                        diff.Description = "Seller " + sOrder + " First Name"
                                        differences.Add(diff)
                                    End If

                                    If Not String.Equals(bs.BSMIDDLE, bsMiddle, StringComparison.OrdinalIgnoreCase) Then
                                        diff = New DataDifferences
                                        diff.Code = "SELLER"
                                        diff.Name = "MIDDLENAME" & sOrder
                                        diff.NewValue = bsMiddle
                                        diff.CurrentValue = bs.BSMIDDLE
                                        diff.Description = "Seller " + sOrder + " Middle Name"
                                        differences.Add(diff)
                                    End If

                                    If Not String.Equals(bs.BSLASTNAME, bsLast, StringComparison.OrdinalIgnoreCase) Then
                                        diff = New DataDifferences
                                        diff.Code = "SELLER"
                                        diff.Name = "LASTNAME" & sOrder
                                        diff.NewValue = bsLast
                                        diff.CurrentValue = bs.BSLASTNAME
                                        diff.Description = "Seller " + sOrder + " Last Name"
                                        differences.Add(diff)
                                    End If
                                End If
                            End If
                        Next
                    End If

                    'PROPERTY
                    appNode = xmlDoc.DocumentElement.SelectSingleNode("/APPLICATION/LOCATIONS")
                    ' Walks the stored properties in order, pairing the first with LOCATION0 and
                    ' the next with LOCATION1. XML locations beyond the number of stored
                    ' properties are never read.
                    If Not appNode Is Nothing Then
                        Dim locationIndex As Integer = 0
                        ' sOrder is the display label for the current property. It starts at "1"
                        ' and is renumbered at the bottom of each pass.
                        Dim sOrder As String = "1"
                        For Each ccProp As [PROPERTY] In ccFile.Property
                            ' When a stored property has no matching LOCATION node it is skipped,
                            ' but the index still advances, so later properties keep their
                            ' pairing.
                            Dim locationNode As XmlNode = appNode.SelectSingleNode("LOCATION" + locationIndex.ToString)

                            If Not locationNode Is Nothing Then
                                ' The tax parcel number exists once for the whole application, so
                                ' it is compared only with the first stored property.
                                If locationIndex = 0 Then
                                    If Not String.Equals(ccProp.PARCELID, taxParcel, StringComparison.OrdinalIgnoreCase) Then
                                        diff = New DataDifferences
                                        diff.Code = "PROPERTY"
                                        diff.Name = "PARCELID" & sOrder
                                        diff.NewValue = taxParcel
                                        diff.CurrentValue = ccProp.PARCELID
                                        diff.Description = "Property " + sOrder + " Parcel Number"
                                        differences.Add(diff)
                                    End If
                                End If

                                ' ADDRESS1, CITY, ZIPCODE and STATECODE must all exist under each
                                ' location that is present; a missing one throws and ends the
                                ' load. strID is reused as a scratch value for each field.
                                strID = locationNode.SelectSingleNode("ADDRESS1").InnerText
                                If Not String.Equals(ccProp.PROPSTREET, strID, StringComparison.OrdinalIgnoreCase) Then
                                    diff = New DataDifferences
                                    diff.Code = "PROPERTY"
                                    diff.Name = "ADDRESS1" & sOrder
                                    diff.NewValue = strID
                                    diff.CurrentValue = ccProp.PROPSTREET
                                    diff.Description = "Property " + sOrder + " Street"
                                    differences.Add(diff)
                                End If

                                strID = locationNode.SelectSingleNode("CITY").InnerText
                                If Not String.Equals(ccProp.PROPCITY, strID, StringComparison.OrdinalIgnoreCase) Then
                                    diff = New DataDifferences
                                    diff.Code = "PROPERTY"
                                    diff.Name = "CITY" & sOrder
                                    diff.NewValue = strID
                                    diff.CurrentValue = ccProp.PROPCITY
                                    diff.Description = "Property " + sOrder + " City"
                                    differences.Add(diff)
                                End If

                                strID = locationNode.SelectSingleNode("ZIPCODE").InnerText
                                If Not String.Equals(ccProp.PROPZIP, strID, StringComparison.OrdinalIgnoreCase) Then
                                    diff = New DataDifferences
                                    diff.Code = "PROPERTY"
                                    diff.Name = "ZIPCODE" & sOrder
                                    diff.NewValue = strID
                                    diff.CurrentValue = ccProp.PROPZIP
                                    diff.Description = "Property " + sOrder + " ZipCode"
                                    differences.Add(diff)
                                End If

                                strID = locationNode.SelectSingleNode("STATECODE").InnerText
                                If Not String.Equals(ccProp.PROPSTATE, strID, StringComparison.OrdinalIgnoreCase) Then
                                    diff = New DataDifferences
                                    diff.Code = "PROPERTY"
                                    diff.Name = "STATECODE" & sOrder
                                    diff.NewValue = strID
                                    diff.CurrentValue = ccProp.PROPSTATE
                                    diff.Description = "Property " + sOrder + " State"
                                    differences.Add(diff)
                                End If
                                'Only check county if node exists
                                If Not locationNode.SelectSingleNode("COUNTY") Is Nothing Then
                                    ' COUNTY is optional. When it is absent, the stored county is
                                    ' left out of the comparison.
                                    strID = locationNode.SelectSingleNode("COUNTY").InnerText

                                    If Not String.Equals(ccProp.PROPCOUNTY, strID, StringComparison.OrdinalIgnoreCase) Then
                                        diff = New DataDifferences
                                        diff.Code = "PROPERTY"
                                        diff.Name = "COUNTY" & sOrder
                                        diff.NewValue = strID
                                        diff.CurrentValue = ccProp.PROPCOUNTY
                                        diff.Description = "Property " + sOrder + " County"
                                        differences.Add(diff)
                                    End If
                                End If
                            End If

                            ' Advances even for a skipped property, keeping LOCATIONn aligned with
                            ' the nth stored property counted from zero.
                            locationIndex += 1
                            ' The label used in Name and Description runs 1, 2, 3 and so on. The
                            ' label is display text only; the accept step finds
                            ' a property by its current value, not by this number.
                            Dim n As Integer = locationIndex + 1
                            sOrder = n.ToString
                        Next
                    End If

                    appNode = xmlDoc.DocumentElement.SelectSingleNode("/APPLICATION/LENDER")
                    ' A lender row is added only when the LENDER element has a NAME child.
                    If Not appNode.SelectSingleNode("NAME") Is Nothing Then
                        Dim s = appNode.SelectSingleNode("NAME").InnerText
                        If Not String.Equals(ccFile.CCMaster.LENDNAME, s, StringComparison.OrdinalIgnoreCase) Then
                            diff = New DataDifferences
                            ' Code and Name are both LENDNAME. Accept applies this row only when
                            ' New is non-empty, and then saves CCMaster.
                            diff.Code = "LENDNAME"
                            diff.Name = "LENDNAME"
                            diff.NewValue = s
                            diff.CurrentValue = ccFile.CCMaster.LENDNAME
                            diff.Description = "Lender Name"
                            differences.Add(diff)
                        End If
                    End If

                    'add other reqs,exceptions and remarks
                    Dim strCommit As String = String.Empty
                    ' strReq and strExc collect numbered paragraphs; strCommit collects plain
                    ' description text.
                    Dim strReq As String = String.Empty
                    Dim strExc As String = String.Empty

                    ' Each child of REQUIREMENTS may hold several paragraphs separated by a blank
                    ' line.
                    appNode = xmlDoc.DocumentElement.SelectSingleNode("/APPLICATION/REQUIREMENTS")

                    For Each generalNode As XmlNode In appNode.ChildNodes
                        ' Splits on a literal CR LF CR LF. For example, "A" CRLF CRLF "B" gives
                        ' the two entries "A" and "B".
                        Dim strArray As String() = System.Text.RegularExpressions.Regex.Split(generalNode.InnerText, vbCrLf + vbCrLf)
                        Dim i As Integer = 0
                        While i < strArray.Length
                            Dim s As String = strArray(i)
                            ' Each paragraph is prefixed with the marker "[#]" and a tab, then
                            ' followed by a blank line. The example above becomes "[#]" TAB "A", a
                            ' blank line, "[#]" TAB "B", and a blank line.
                            strReq = strReq & "[#]" & vbTab & s & vbCrLf & vbCrLf
                            i = i + 1
                        End While
                    Next

                    appNode = xmlDoc.DocumentElement.SelectSingleNode("/APPLICATION/EXCEPTIONS")

                    ' Exceptions are split and marked exactly like requirements, but the result
                    ' goes into strExc.
                    For Each generalNode As XmlNode In appNode.ChildNodes
                        Dim strArray As String() = System.Text.RegularExpressions.Regex.Split(generalNode.InnerText, vbCrLf + vbCrLf)
                        For Each s As String In strArray
                            strExc = strExc & "[#]" & vbTab & s & vbCrLf & vbCrLf
                        Next
                    Next

                    appNode = xmlDoc.DocumentElement.SelectSingleNode("/APPLICATION/DESCRIPTIONS")

                    ' Descriptions are appended as raw text, separated by blank lines, with no
                    ' marker.
                    For Each generalNode As XmlNode In appNode.ChildNodes
                        strCommit = strCommit & generalNode.InnerText & vbCrLf & vbCrLf
                    Next

                    ' The text control serves only as a converter here. The text is set, all of it
                    ' selected and given the configured font and tab stops, and then saved as RTF.
                    _textControl.Text = strReq
                    _textControl.Refresh()
                    _textControl.SelectAll()
                    _textControl.Selection.FontName = fontName
                    ' Font sizes are set in twentieths of a point, so "11" becomes 220. An empty
                    ' or non-integer font size from the options file throws here.
                    _textControl.Selection.FontSize = CType(fontSize, Integer) * 20
                    _textControl.ParagraphFormat.TabPositions = tabStops.ToArray
                    ' Requirements are saved with type code CAR against the first stored property.
                    ' This save happens during Load, before the user accepts anything, and Cancel
                    ' does not undo it.
                    Dim parc As New PARCEL
                    parc.TYPECODE = "CAR"
                    parc.PROPID = ccFile.Property(0).PROPIDENT
                    ' The RTF output is written into parc.TEXT, which SaveParcel then stores.
                    _textControl.Save(parc.TEXT, TXTextControl.StringStreamType.RichTextFormat)
                    Dim par As New ParcelDAL(args(2), dbEngine)
                    ' The save is keyed by the trimmed file number, the property id converted to
                    ' Integer, and the type code.
                    par.SaveParcel(parc, args(1).Trim, CType(parc.PROPID, Integer), parc.TYPECODE)

                    ' The exceptions text goes through the same conversion and is saved under type
                    ' code CE. Like the requirements text, it is saved even when empty.
                    _textControl.Text = strExc
                    _textControl.Refresh()
                    _textControl.SelectAll()
                    _textControl.Selection.FontName = fontName
                    _textControl.Selection.FontSize = CType(fontSize, Integer) * 20
                    _textControl.ParagraphFormat.TabPositions = tabStops.ToArray
                    Dim parc1 As New PARCEL
                    parc1.TYPECODE = "CE"
                    parc1.PROPID = ccFile.Property(0).PROPIDENT
                    _textControl.Save(parc1.TEXT, TXTextControl.StringStreamType.RichTextFormat)
                    Dim par1 As New ParcelDAL(args(2), dbEngine)
                    par1.SaveParcel(parc1, args(1).Trim, CType(parc1.PROPID, Integer), parc1.TYPECODE)

                    ' The description text is saved under type code LGL, but only when at least
                    ' one description node produced text.
                    If Not String.IsNullOrEmpty(strCommit) Then
                        _textControl.Text = strCommit
                        _textControl.Refresh()
                        _textControl.SelectAll()
                        _textControl.Selection.FontName = fontName
                        _textControl.Selection.FontSize = CType(fontSize, Integer) * 20
                        _textControl.ParagraphFormat.TabPositions = tabStops.ToArray
                        Dim parc2 As New PARCEL
                        parc2.TYPECODE = "LGL"
                        parc2.PROPID = ccFile.Property(0).PROPIDENT
                        _textControl.Save(parc2.TEXT, TXTextControl.StringStreamType.RichTextFormat)
                        Dim par2 As New ParcelDAL(args(2), dbEngine)
                        par2.SaveParcel(parc2, args(1).Trim, CType(parc2.PROPID, Integer), parc2.TYPECODE)
                    End If

                    ' Binds every difference found. Column 0 of each row is the checkbox that
                    ' Accept reads.
                    uxChangesGrid.DataSource = differences
                    If differences.Count > 0 Then
                        ' Makes the first row current when any exist; with an empty list this step
                        ' is skipped.
                        uxChangesGrid.ChildRows(0).IsCurrent = True
                    End If

                    ' Column widths are sized after binding, so they fit the loaded values.
                    HelperFunctions.ResizeGridColumns(uxChangesGrid)
                End If
            Catch ex As Exception
                ' Load errors are reported in a message. The dialog opens with whatever rows were bound,
                ' possibly none, and any parcel texts saved before the failure stay saved.
                MessageBox.Show("There was an error loading the changes - " + vbCrLf + ex.Message)
                Exit Sub
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' Works in two passes. The first applies each checked row to ccFile in memory, setting flags
    ''' and collecting the keys of changed people and properties. The second saves only those
    ''' records and updates the response status. One Try covers both passes, so an exception stops
    ''' the remaining saves while earlier ones stay saved.
    ''' </summary>
    Private Sub uxAcceptChanges_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uxAcceptChanges.Click
        ' commitChanges covers the CCMaster fields: settlement date, loan amount, sales price and
        ' lender name. feeChanges covers the commitment record.
        Dim commitChanges As Boolean = False
        Dim feeChanges As Boolean = False

        ' lenderChanges and ownerChanges each trigger one save of the lender or owner policy
        ' record.
        Dim lenderChanges As Boolean = False
        Dim ownerChanges As Boolean = False

        ' bsOrder holds the buyer orders to save, and bsOrderB the seller orders. parcel holds the
        ' PROPIDENT of each changed property. Each value is kept once, so every record is saved
        ' only once.
        Dim bsOrder As List(Of Integer) = New List(Of Integer)
        Dim bsOrderB As List(Of Integer) = New List(Of Integer)
        Dim parcel As List(Of Integer) = New List(Of Integer)

        Using w As WaitCursor = New WaitCursor

            Try
                For Each row As GridViewRowInfo In uxChangesGrid.Rows
                    ' Reads the checkbox in column 0. A Nothing value converts to False, so the
                    ' row is skipped.
                    If CType(row.Cells(0).Value, Boolean) = True Then
                        If Not row.Cells("New").Value Is Nothing Then
                            ' Code is the value that Load assigned, and it selects the branch
                            ' below.
                            Dim s As String = row.Cells("Code").Value.ToString
                            Select Case s
                                Case "SETTLEMENTDATE"
                                    ' Rows whose New value is empty are skipped, so an empty
                                    ' response value never clears a stored field.
                                    If row.Cells("New").Value = String.Empty Then
                                        Continue For
                                    Else
                                        ' Parses the period-free text that Load stored, using
                                        ' Convert.ToDateTime and the current culture.
                                        Dim cd As DateTime = Convert.ToDateTime((row.Cells("New").Value.ToString.Replace(".", String.Empty)))
                                        Dim s1 As String = cd.ToString("MM/dd/yyyy")
                                        ' The close date is stored as a MM/dd/yyyy string, and the
                                        ' time of day is stored separately in CLOSETIME.
                                        ccFile.CCMaster.CLOSEDATE = s1

                                        ' Formats the time as HHmmss and converts it to an
                                        ' integer, so 09:30:00 gives "093000" and then 93000.
                                        ' Midnight gives 0 and is stored as -1, the date-only
                                        ' marker that Load reads back.
                                        Dim c As Integer = cd.ToString("HHmmss")
                                        If c = 0 Then
                                            ccFile.CCMaster.CLOSETIME = -1
                                        Else
                                            ccFile.CCMaster.CLOSETIME = c
                                        End If

                                        commitChanges = True
                                    End If
                                Case "LOANAMOUNT"
                                    If row.Cells("New").Value = String.Empty Then
                                        Continue For
                                    Else
                                        ' Convert.ToInt32 on a Decimal rounds to the nearest whole
                                        ' number, with ties going to the even value. For example,
                                        ' 1000.5 becomes 1000 and 1001.5 becomes 1002.
                                        ccFile.CCMaster.LOANAMOUNT = Convert.ToInt32(CType(row.Cells("New").Value, Decimal))
                                        commitChanges = True
                                    End If
                                Case "SALESPRICE"
                                    If row.Cells("New").Value = String.Empty Then
                                        Continue For
                                    Else
                                        ' Unlike the loan amount, the sales price keeps its
                                        ' decimal part.
                                        ccFile.CCMaster.SALESPRICE = CType(row.Cells("New").Value, Decimal)
                                        commitChanges = True
                                    End If
                                Case "C_EFFECTIVEDATE"
                                    If row.Cells("New").Value = String.Empty Then
                                        Continue For
                                    Else
                                        Dim cd As DateTime = Convert.ToDateTime((row.Cells("New").Value.ToString.Replace(".", String.Empty)))
                                        ' Same date and time split as the settlement date, applied
                                        ' to the commitment record.
                                        ccFile.TiCommit.EFFDATE = cd.ToString("MM/dd/yyyy")
                                        Dim c As Integer = cd.ToString("HHmmss")
                                        If c = 0 Then
                                            ccFile.TiCommit.EFFTIME = -1
                                        Else
                                            ccFile.TiCommit.EFFTIME = c
                                        End If
                                        feeChanges = True
                                    End If
                                Case "L_EFFECTIVEDATE"
                                    If row.Cells("New").Value = String.Empty Then
                                        Continue For
                                    Else
                                        Dim cd As DateTime = Convert.ToDateTime((row.Cells("New").Value.ToString.Replace(".", String.Empty)))
                                        ' Same date and time split, applied to the lender policy
                                        ' record.
                                        ccFile.TiLender.EFFDATE = cd.ToString("MM/dd/yyyy")
                                        Dim c As Integer = cd.ToString("HHmmss")
                                        If c = 0 Then
                                            ccFile.TiLender.EFFTIME = -1
                                        Else
                                            ccFile.TiLender.EFFTIME = c
                                        End If
                                        lenderChanges = True
                                    End If
                                Case "O_EFFECTIVEDATE"
                                    If row.Cells("New").Value = String.Empty Then
                                        Continue For
                                    Else
                                        Dim cd As DateTime = Convert.ToDateTime((row.Cells("New").Value.ToString.Replace(".", String.Empty)))
                                        ' Same date and time split, applied to the owner policy
                                        ' record.
                                        ccFile.TiOwner.EFFDATE = cd.ToString("MM/dd/yyyy")
                                        Dim co As Integer = cd.ToString("HHmmss")
                                        If co = 0 Then
                                            ccFile.TiOwner.EFFTIME = -1
                                        Else
                                            ccFile.TiOwner.EFFTIME = co
                                        End If
                                        ownerChanges = True
                                    End If
                                Case "BUYER"
                                    If row.Cells("New").Value = String.Empty Then
                                        Continue For
                                    Else
                                        ' The order is the last character of Name, so "FIRSTNAME2"
                                        ' gives 2. It is recorded once so that this buyer is saved
                                        ' a single time after the loop.
                                        Dim s1 As String = row.Cells("Name").Value.ToString.Substring(row.Cells("Name").Value.ToString.Length - 1, 1)
                                        Dim x As Integer = Convert.ToInt32(s1)
                                        If Not bsOrder.Contains(x) Then
                                            bsOrder.Add(x)
                                        End If
                                        Dim bs As BSINFO = Nothing
                                        ' Each prefix check is independent. Every Name that Load
                                        ' builds matches exactly one of these five, so only one
                                        ' field changes per row.
                                        If row.Cells("Name").Value.ToString.Contains("FIRSTNAME") Then
                                            bs = (From b As BSINFO In ccFile.BSInfo Where b.BSORDER = x And b.BSFLAG = "B" Select b).FirstOrDefault()
                                            If Not bs Is Nothing Then
                                                bs.BSFIRST = row.Cells("New").Value
                                                ' Puts the edited record back at its own index in
                                                ' ccFile.BSInfo, the array that the save loop
                                                ' searches.
                                                ccFile.BSInfo(Array.IndexOf(ccFile.BSInfo, bs)) = bs
                                            End If
                                        End If

                                        If row.Cells("Name").Value.ToString.Contains("MIDDLENAME") Then
                                            bs = (From b As BSINFO In ccFile.BSInfo Where b.BSORDER = x And b.BSFLAG = "B" Select b).FirstOrDefault()
                                            If Not bs Is Nothing Then
                                                bs.BSMIDDLE = row.Cells("New").Value
                                                ccFile.BSInfo(Array.IndexOf(ccFile.BSInfo, bs)) = bs
                                            End If
                                        End If

                                        If row.Cells("Name").Value.ToString.Contains("LASTNAME") Then
                                            bs = (From b As BSINFO In ccFile.BSInfo Where b.BSORDER = x And b.BSFLAG = "B" Select b).FirstOrDefault()
                                            If Not bs Is Nothing Then
                                                bs.BSLASTNAME = row.Cells("New").Value
                                                ccFile.BSInfo(Array.IndexOf(ccFile.BSInfo, bs)) = bs
                                            End If
                                        End If

                                        If row.Cells("Name").Value.ToString.Contains("CITY") Then
                                            bs = (From b As BSINFO In ccFile.BSInfo Where b.BSORDER = x And b.BSFLAG = "B" Select b).FirstOrDefault()
                                            If Not bs Is Nothing Then
                                                bs.BSCITY = row.Cells("New").Value
                                                ccFile.BSInfo(Array.IndexOf(ccFile.BSInfo, bs)) = bs
                                            End If
                                        End If

                                        If row.Cells("Name").Value.ToString.Contains("STATE") Then
                                            bs = (From b As BSINFO In ccFile.BSInfo Where b.BSORDER = x And b.BSFLAG = "B" Select b).FirstOrDefault()
                                            If Not bs Is Nothing Then
                                                bs.BSSTATE = row.Cells("New").Value
                                                ccFile.BSInfo(Array.IndexOf(ccFile.BSInfo, bs)) = bs
                                            End If
                                        End If
                                    End If
                                Case "SELLER"
                                    If row.Cells("New").Value = String.Empty Then
                                        Continue For
                                    Else
                                        ' The seller branch matches the buyer branch but uses flag
                                        ' "S" and collects orders into bsOrderB.
                                        Dim s1 As String = row.Cells("Name").Value.ToString.Substring(row.Cells("Name").Value.ToString.Length - 1, 1)
                                        Dim x As Integer = Convert.ToInt32(s1)
                                        If Not bsOrderB.Contains(x) Then
                                            bsOrderB.Add(x)
                                        End If
                                        Dim bs As BSINFO = Nothing
                                        If row.Cells("Name").Value.ToString.Contains("FIRSTNAME") Then
                                            bs = (From b As BSINFO In ccFile.BSInfo Where b.BSORDER = x And b.BSFLAG = "S" Select b).FirstOrDefault()
                                            If Not bs Is Nothing Then
                                                bs.BSFIRST = row.Cells("New").Value
                                                ccFile.BSInfo(Array.IndexOf(ccFile.BSInfo, bs)) = bs
                                            End If
                                        End If

                                        If row.Cells("Name").Value.ToString.Contains("MIDDLENAME") Then
                                            bs = (From b As BSINFO In ccFile.BSInfo Where b.BSORDER = x And b.BSFLAG = "S" Select b).FirstOrDefault()
                                            If Not bs Is Nothing Then
                                                bs.BSMIDDLE = row.Cells("New").Value
                                                ccFile.BSInfo(Array.IndexOf(ccFile.BSInfo, bs)) = bs
                                            End If
                                        End If

                                        If row.Cells("Name").Value.ToString.Contains("LASTNAME") Then
                                            bs = (From b As BSINFO In ccFile.BSInfo Where b.BSORDER = x And b.BSFLAG = "S" Select b).FirstOrDefault()
                                            If Not bs Is Nothing Then
                                                bs.BSLASTNAME = row.Cells("New").Value
                                                ccFile.BSInfo(Array.IndexOf(ccFile.BSInfo, bs)) = bs
                                            End If
                                        End If

                                        If row.Cells("Name").Value.ToString.Contains("CITY") Then
                                            bs = (From b As BSINFO In ccFile.BSInfo Where b.BSORDER = x And b.BSFLAG = "S" Select b).FirstOrDefault()
                                            If Not bs Is Nothing Then
                                                bs.BSCITY = row.Cells("New").Value
                                                ccFile.BSInfo(Array.IndexOf(ccFile.BSInfo, bs)) = bs
                                            End If
                                        End If

                                        If row.Cells("Name").Value.ToString.Contains("STATE") Then
                                            bs = (From b As BSINFO In ccFile.BSInfo Where b.BSORDER = x And b.BSFLAG = "S" Select b).FirstOrDefault()
                                            If Not bs Is Nothing Then
                                                bs.BSSTATE = row.Cells("New").Value
                                                ccFile.BSInfo(Array.IndexOf(ccFile.BSInfo, bs)) = bs
                                            End If
                                        End If
                                    End If
                                ' Properties are found by their current stored value, not by the
                                ' label digit. The first property whose field equals the row's
                                ' Current value is changed. If none match, the row has no effect.
                                Case "PROPERTY"
                                    If row.Cells("New").Value = String.Empty Then
                                        Continue For
                                    Else
                                        Dim s1 As String = row.Cells("Name").Value.ToString.Substring(row.Cells("Name").Value.ToString.Length - 1, 1)
                                        Dim x As Integer = Convert.ToInt32(s1)
                                        Dim bp As [PROPERTY] = Nothing

                                        If row.Cells("Name").Value.ToString.Contains("PARCELID") Then
                                            ' Matches on the parcel number shown as Current. That
                                            ' row could only have come from the first property
                                            ' during Load.
                                            bp = (From p As [PROPERTY] In ccFile.Property Where p.PARCELID = row.Cells("Current").Value Select p).FirstOrDefault()
                                            If Not bp Is Nothing Then
                                                bp.PARCELID = row.Cells("New").Value
                                                ccFile.Property(Array.IndexOf(ccFile.Property, bp)) = bp
                                                ' Records the changed property's PROPIDENT once, so
                                                ' each property is saved a single time.
                                                If Not parcel.Contains(bp.PROPIDENT) Then
                                                    parcel.Add(bp.PROPIDENT)
                                                End If
                                            End If
                                        End If

                                        If row.Cells("Name").Value.ToString.Contains("ADDRESS1") Then
                                            ' Matches the first property whose street equals the
                                            ' row's Current value.
                                            bp = (From p As [PROPERTY] In ccFile.Property Where p.PROPSTREET = row.Cells("Current").Value Select p).FirstOrDefault()
                                            If Not bp Is Nothing Then
                                                bp.PROPSTREET = row.Cells("New").Value
                                                ccFile.Property(Array.IndexOf(ccFile.Property, bp)) = bp
                                                If Not parcel.Contains(bp.PROPIDENT) Then
                                                    parcel.Add(bp.PROPIDENT)
                                                End If
                                            End If
                                        End If

                                        If row.Cells("Name").Value.ToString.Contains("CITY") Then
                                            ' The CITY check matches only property Names beginning
                                            ' with CITY, because no other property Name contains
                                            ' that text.
                                            bp = (From p As [PROPERTY] In ccFile.Property Where p.PROPCITY = row.Cells("Current").Value Select p).FirstOrDefault()
                                            If Not bp Is Nothing Then
                                                bp.PROPCITY = row.Cells("New").Value
                                                ccFile.Property(Array.IndexOf(ccFile.Property, bp)) = bp
                                                If Not parcel.Contains(bp.PROPIDENT) Then
                                                    parcel.Add(bp.PROPIDENT)
                                                End If
                                            End If
                                        End If

                                        If row.Cells("Name").Value.ToString.Contains("ZIPCODE") Then
                                            ' Matches the first property whose ZIP code equals the
                                            ' row's Current value.
                                            bp = (From p As [PROPERTY] In ccFile.Property Where p.PROPZIP = row.Cells("Current").Value Select p).FirstOrDefault()
                                            If Not bp Is Nothing Then
                                                bp.PROPZIP = row.Cells("New").Value
                                                ccFile.Property(Array.IndexOf(ccFile.Property, bp)) = bp
                                                If Not parcel.Contains(bp.PROPIDENT) Then
                                                    parcel.Add(bp.PROPIDENT)
                                                End If
                                            End If
                                        End If

                                        If row.Cells("Name").Value.ToString.Contains("STATECODE") Then
                                            ' Matches the first property whose state equals the
                                            ' row's Current value.
                                            bp = (From p As [PROPERTY] In ccFile.Property Where p.PROPSTATE = row.Cells("Current").Value Select p).FirstOrDefault()
                                            If Not bp Is Nothing Then
                                                bp.PROPSTATE = row.Cells("New").Value
                                                ccFile.Property(Array.IndexOf(ccFile.Property, bp)) = bp
                                                If Not parcel.Contains(bp.PROPIDENT) Then
                                                    parcel.Add(bp.PROPIDENT)
                                                End If
                                            End If
                                        End If

                                        If row.Cells("Name").Value.ToString.Contains("COUNTY") Then
                                            ' County rows exist only where Load found a COUNTY
                                            ' node.
                                            bp = (From p As [PROPERTY] In ccFile.Property Where p.PROPCOUNTY = row.Cells("Current").Value Select p).FirstOrDefault()
                                            If Not bp Is Nothing Then
                                                bp.PROPCOUNTY = row.Cells("New").Value
                                                ccFile.Property(Array.IndexOf(ccFile.Property, bp)) = bp
                                                If Not parcel.Contains(bp.PROPIDENT) Then
                                                    parcel.Add(bp.PROPIDENT)
                                                End If
                                            End If
                                        End If
                                    End If
                                Case "LENDNAME"
                                    ' Unlike the other branches, this one has no Continue For: an
                                    ' empty New value simply leaves the lender name alone.
                                    If row.Cells("New").Value <> String.Empty Then
                                        ccFile.CCMaster.LENDNAME = row.Cells("New").Value
                                        commitChanges = True
                                    End If
                            End Select
                        End If
                    End If
                Next

                ' CCMaster is saved once, however many of its fields changed.
                If commitChanges = True Then
                    Dim cDal As New CcMasterDAL(args(2), dbEngine)
                    cDal.UpdateRecord(ccFile.CCMaster, args(1).Trim)
                End If

                ' The commitment record is saved only when its effective date was accepted. The
                ' returned string is not inspected.
                If feeChanges = True Then
                    Dim cDal As New TiCommitsDAL(args(2), dbEngine)
                    Dim res As String = cDal.UpdateRecord(ccFile.TiCommit, args(1).Trim)
                End If

                If lenderChanges = True Then
                    Dim cDal As New TiLendersDAL(args(2), dbEngine)
                    Dim res As String = cDal.UpdateRecord(ccFile.TiLender, args(1).Trim)
                End If

                If ownerChanges = True Then
                    Dim cDal As New TiOwnersDAL(args(2), dbEngine)
                    Dim res As String = cDal.UpdateRecord(ccFile.TiOwner, args(1).Trim)
                End If

                ' Saves each distinct buyer position once, re-reading the edited record from
                ' ccFile.BSInfo.
                For Each s As Integer In bsOrder
                    Dim bs As BSINFO = (From b As BSINFO In ccFile.BSInfo Where b.BSORDER = s AndAlso b.BSFLAG = "B" Select b).FirstOrDefault()
                    Dim bDal As New BsInfoDAL(args(2), dbEngine)
                    Dim res As String = bDal.UpdateRecord(bs, args(1).Trim)
                Next

                ' Saves each distinct seller position once, in the same way as buyers.
                For Each s As Integer In bsOrderB
                    Dim bs As BSINFO = (From b As BSINFO In ccFile.BSInfo Where b.BSORDER = s AndAlso b.BSFLAG = "S" Select b).FirstOrDefault()
                    Dim bDal As New BsInfoDAL(args(2), dbEngine)
                    Dim res As String = bDal.UpdateRecord(bs, args(1).Trim)
                Next

                Dim k As Integer = 1
                ' Saves each changed property once, looking it up by the PROPIDENT recorded during
                ' the first pass.
                For Each s As Integer In parcel
                    Dim bp As [PROPERTY] = (From b As [PROPERTY] In ccFile.Property Where b.PROPIDENT = s Select b).FirstOrDefault()
                    Dim bDal As New PropertyDAL(args(2), dbEngine)
                    Dim res As String = bDal.UpdateRecord(bp, args(1).Trim)
                    k += 1
                Next

                ' The status update is skipped when the file's ClientID is 591. Otherwise it is
                ' sent for responses(0).OrderId, together with the file's master id and client id,
                ' passing False.
                If ccFile.CCMaster.ClientID <> 591 Then
                    If responses.Count > 0 Then
                        Using x As New TelteNexClient
                            x.SetTblTitlePartnerResponseStatus(responses(0).OrderId, ccFile.CCMaster.CCMasterID, ccFile.CCMaster.ClientID, "Holly's Title", False)
                        End Using
                    End If
                End If
            Catch ex As Exception
                ' Reports the message together with the stack trace. Records already saved before
                ' the exception stay saved.
                MessageBox.Show("There was an error reconciling the changes - " + vbCrLf + ex.Message + ex.StackTrace)
            End Try
        End Using
        ' The form closes after every attempt, whether it succeeded or failed.
        Me.Close()
    End Sub

    ''' <summary>
    ''' Closes without saving any accepted rows. Parcel texts written during Load remain saved.
    ''' </summary>
    Private Sub uxCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uxCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Checks every row by setting column 0, which is the flag Accept reads.
    ''' </summary>
    Private Sub uxSelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uxSelectAll.Click
        For Each row As GridViewRowInfo In uxChangesGrid.Rows
            row.Cells(0).Value = True
        Next
    End Sub

    ''' <summary>
    ''' Clears column 0 on every row, so Accept would apply nothing.
    ''' </summary>
    Private Sub uxUnselectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uxUnselectAll.Click
        For Each row As GridViewRowInfo In uxChangesGrid.Rows
            row.Cells(0).Value = False
        Next
    End Sub
End Class
