' Handles the form's Load event for the title-search accept-changes screen. It archives the
' incoming response as XML, reads font, margin and tab options, loads the current file record, and
' builds a list of field-level differences for the grid. Each DataDifferences row pairs a new
' value from responses.Data with the current value from ccFile under a code such as LOANNO or
' PROPSTREET2. Exception and requirement items from the response are then typeset one after the
' other in the same text control and saved as rich text into resultExc and resultReq. The steps
' must run in this order: tabStops, fontName and fontSize come from the options before either text
' pass, and the checkbox states depend on legal, requirements and exceptions, which earlier steps
' fill.
Imports welteTix.ccLink
Imports dalreZa
Imports Telerik.WinControls
Imports Telerik.WinControls.UI
Imports Telerik.WinControls.UI.Export
Imports System.IO
Imports File = System.IO.File
Imports System.Data
Imports DAL = welteTix.DAL
Imports CefSharp.WinForms
Imports DTI.ImageMan
Imports TXTextControl
Imports System.Xml.Serialization
Imports System.Xml
Imports TelerikExport
Imports System.Data.SqlClient
Imports Microsoft.Azure.Storage

Partial Public Class WFGDifferences
    Inherits Telerik.WinControls.UI.RadForm


    ''' <summary>
    ''' Reads form fields that must be set before the form loads: args, theXml, responses,
    ''' docsInCloud, creds, ccMasterId, clientId and dbEngine. args needs at least three entries.
    ''' args(0) and the trimmed args(1) are the lookup keys for the file. The trimmed args(1) also
    ''' appears in the caption and names the archive folder. args(2) is the base path for the
    ''' archive folder, for Options.xml and for BsInfoDAL.
    ''' </summary>
    Private Sub WFGDifferences_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Dim xmlDoc As String = String.Empty
        ' This one variable is reused for every row built below. It has the same name as the
        ' form's list field, so that list is always reached as Me.differences; writing just
        ' differences.Add would target this local instead.
        Dim differences As DataDifferences = Nothing


        ' Refresh repaints the caption with the trimmed file value before the slower work starts
        ' under the wait cursor.
        Me.Text = "Services Gateway - Title Search Accept Changes (WFG) - " + $"{args(1).Trim}"
        Me.Refresh()

        ' The Using disposes the WaitCursor on every way out of this block: the early Return for
        ' missing data, the Exit Sub in the Catch, and normal completion.
        Using WCurr As New WaitCursor
            Try

                Dim document As New XmlDocument

                ' A non-empty theXml is archived exactly as given; otherwise responses is
                ' serialized to build the archive document. Every comparison further down reads
                ' responses directly on both paths, so responses must be populated even when
                ' theXml is supplied; the XML document here only feeds the archive.
                If Not (theXml = String.Empty) Then
                    document.LoadXml(theXml)
                Else

                    ' If responses is Nothing or has a blank WFGFileNumber, the form closes before
                    ' anything is archived. OrElse keeps responses.Data from being read when
                    ' responses is Nothing. VB's = treats a Nothing string as equal to
                    ' String.Empty, so a missing number also closes the form.
                    If responses Is Nothing OrElse responses.Data.WFGFileNumber = String.Empty Then
                        MessageBox.Show("Could not retrieve data.", "No Data")
                        Me.Close()
                        Return
                    End If


                    ' XmlSerializer for WFGData writes responses into a memory stream. The
                    ' position is rewound to 0 so that XmlDocument.Load reads from the start
                    ' instead of the end of the written data. The Using disposes the stream once
                    ' the document holds a copy.
                    Dim mySerializer As XmlSerializer = New XmlSerializer(GetType(WFGData))

                    Using ms As MemoryStream = New MemoryStream
                        mySerializer.Serialize(ms, responses)
                        ms.Position = 0
                        document.Load(ms)
                    End Using
                End If

                ' The folder path is args(2) joined directly to "ARCHIVE DOCUMENTS\" with no
                ' separator added, so args(2) must already end with a backslash. The file value
                ' goes through HelperFunctions.ValidFileName before it becomes the last folder
                ' name.
                Dim archivePath As String = $"{args(2)}" + "ARCHIVE DOCUMENTS\" + $"{HelperFunctions.ValidFileName(args(1).Trim)}"
                If Directory.Exists(archivePath) = False Then
                    Directory.CreateDirectory(archivePath)
                End If
                'Save the document in order to archive it
                If Directory.Exists(archivePath) Then
                    ' Any earlier response in the folder is deleted first, so the archive keeps
                    ' only the latest one under the fixed name WFG_Response.xml.
                    If File.Exists($"{archivePath}\WFG_Response.xml") Then
                        File.Delete($"{archivePath}\WFG_Response.xml")
                    End If
                    document.Save($"{archivePath}\WFG_Response.xml")

                    If docsInCloud = True Then
                        ' ShowDialog blocks until the upload dialog closes, so the
                        ' documentIDCreated check below reads the dialog's final value. The dialog
                        ' receives the full local path to read the file from and the bare file
                        ' name for the stored document, plus the credentials and the two ids.
                        Using container As New RadForm1
                            container.creds = creds
                            container.uploadDocumentFullName = $"{archivePath}\WFG_Response.xml"
                            container.uploadDocumentName = $"WFG_Response.xml"
                            container.ccMasterId = ccMasterId
                            container.clientId = clientId
                            container.ShowDialog()
                            ' In cloud mode the local copy is deleted once the upload dialog
                            ' closes with the document recorded, so only the cloud copy is kept.
                            If container.documentIDCreated > 0 Then File.Delete($"{archivePath}\WFG_Response.xml")
                        End Using
                    End If
                End If

                '''''''''''''' end archive response''''''''''''''''''


                Dim sMargintop As String = String.Empty
                ' The four margins stay as the raw option strings and are passed to PageMargins
                ' before each text pass. Each one stays empty if its element is missing from
                ' Options.xml.
                Dim sMarginBottom As String = String.Empty
                Dim sMarginleft As String = String.Empty
                Dim sMarginRight As String = String.Empty

                Dim optionsDoc As New XmlDocument

                ' Options.xml is located by upper-casing args(2), dropping its last six characters
                ' and appending \Options.xml, so args(2) must be at least six characters long. A
                ' missing file or a missing FontsMargins node throws, and the Catch below ends the
                ' load.
                optionsDoc.Load($"{args(2).ToUpper.Substring(0, args(2).Length - 6)}" + "\Options.xml")

                Dim fontMargins As XmlNode = optionsDoc.DocumentElement.SelectSingleNode($"/CompanyOptions/FontsMargins")

                ' Only the seven element names matched here are read; any other child of
                ' FontsMargins is ignored. fontName, fontSize and tabs are form fields that both
                ' text passes reuse, while the margins stay local to this method.
                For Each optionNode As XmlNode In fontMargins.ChildNodes
                    Select Case optionNode.Name
                        Case "TextFontName"
                            fontName = optionNode.InnerText
                        Case "TextFontSize"
                            fontSize = optionNode.InnerText
                        Case "TextTabStops"
                            tabs = optionNode.InnerText
                        Case "TextMarginLeft"
                            sMarginleft = optionNode.InnerText
                        Case "TextMarginRight"
                            sMarginRight = optionNode.InnerText
                        Case "TextMarginTop"
                            sMargintop = optionNode.InnerText
                        Case "TextMarginBottom"
                            sMarginBottom = optionNode.InnerText
                    End Select
                Next

                Dim margin As Integer = 0
                Dim nextMargin As Integer = 0

                ' A blank tab spacing falls back to .25, so the tab stop arithmetic below always
                ' has a number to start from.
                If tabs = String.Empty Then
                    tabs = ".25"
                End If

                ' The spacing times 1440 gives the step between tab stops. With the default .25
                ' the step is 360. Assigning the Double to an Integer rounds the product.
                nextMargin = CDbl(tabs) * 1440

                ' Appends 14 cumulative stops; with the default step they are 360, 720, 1080 and
                ' so on up to 5040. If tabStops starts empty, indexes 0 to 13 exist, and every
                ' indent value used as an index in the text passes must stay inside that range.
                For i = 1 To 14
                    margin = margin + nextMargin
                    tabStops.Add(margin)
                Next

                Using tmsc As New ccLink.TelteNexClient
                    ' Loads the current record for the file into the form field ccFile. Every
                    ' comparison below reads its TiCommit, CCMaster, TiLender, Property, BSInfo
                    ' and Parcel parts. The client is disposed right after the call, so the record
                    ' must be complete on return.
                    ccFile = tmsc.GetFullFileInfoByClientIDAndFileNo(args(0), args(1).Trim)
                End Using


                'COMMITNO
                If Not String.Equals(responses.Data.WFGFileNumber, ccFile.TiCommit.COMMITNO, StringComparison.CurrentCultureIgnoreCase) Then
                    ' This comparison, like the other text comparisons below, ignores case under
                    ' the current culture. For example, "ab12" against "AB12" adds no row. Both
                    ' values are stored in the row unchanged.
                    differences = New DataDifferences()
                    differences.Code = "COMMITNO"
                    differences.Name = "COMMITNO"
                    differences.NewValue = responses.Data.WFGFileNumber
                    differences.CurrentValue = ccFile.TiCommit.COMMITNO
                    differences.Description = "Commitment Number"
                    Me.differences.Add(differences)
                End If

                Dim currentEffectiveDate As String = String.Empty
                Dim currentEffectiveTime As String = String.Empty
                Dim newEffectiveDate As String = String.Empty
                Dim newEffectiveTime As String = String.Empty
                ' Date is a value type, so Nothing here gives the default date. Both dates are
                ' overwritten before they are compared.
                Dim currentDateTime As Date = Nothing
                Dim newDateTime As Date = Nothing

                'EFFECTIVEDATE - EFFECTIVETIME

                newDateTime = responses.Data.CommitDate

                ' When an effective date is stored, a row is added only if it differs from
                ' CommitDate. With no stored date, the Else branch always adds a row, even if
                ' CommitDate is itself the default date.
                If ccFile.TiCommit.EFFDATE IsNot Nothing Then
                    currentEffectiveDate = ccFile.TiCommit.EFFDATE.Value.ToString("MM/dd/yyyy")
                    currentEffectiveTime = String.Empty

                    If ccFile.TiCommit.EFFTIME IsNot Nothing Then
                        ' The stored time is read through ToString, so a numeric time such as
                        ' 93000 becomes the digit string that is padded below.
                        currentEffectiveTime = ccFile.TiCommit.EFFTIME.ToString()
                    End If

                    currentDateTime = Nothing

                    'Generating the current date time 
                    If currentEffectiveTime = "-1" OrElse currentEffectiveTime = "0" Then
                        ' A time of -1 or 0 is treated as no time, so the current value is
                        ' midnight of EFFDATE. The date is formatted as MM/dd/yyyy and parsed back
                        ' through a VB date literal string.
                        currentDateTime = CDate($"#{currentEffectiveDate}#")
                    Else
                        'Modifying the time to 00:00:00 format by adding 0 if needed

                        If currentEffectiveTime.Length < 6 Then
                            ' The time is stored as digits in the form HHMMSS. Leading zeros are
                            ' added, so 93000 becomes 093000 and then reads as 09:30:00.
                            currentEffectiveTime = currentEffectiveTime.PadLeft(6, "0"c)
                        End If

                        ' Splits the six digits into two-digit hours and minutes, and takes the
                        ' rest from position 5 as seconds. For example, 143015 becomes 14:30:15,
                        ' which CDate then parses together with the date text.
                        currentEffectiveTime = Mid(currentEffectiveTime, 1, 2) + ":" + Mid(currentEffectiveTime, 3, 2) + ":" + Mid(currentEffectiveTime, 5)
                        currentDateTime = CDate($"#{currentEffectiveDate} {currentEffectiveTime}#")
                    End If


                    ' The full values are compared, including seconds, but the row shows both as
                    ' MM/dd/yyyy hh:mm tt, a 12-hour clock with AM/PM. So two values that differ
                    ' only in seconds add a row whose two values print the same.
                    If currentDateTime <> newDateTime Then
                        ' EFFECTIVEDATE rows set Code but leave Name unset, unlike every other row
                        ' built here.
                        differences = New DataDifferences()
                        differences.Code = "EFFECTIVEDATE"
                        differences.NewValue = newDateTime.ToString("MM/dd/yyyy hh:mm tt")
                        differences.CurrentValue = currentDateTime.ToString("MM/dd/yyyy hh:mm tt")
                        differences.Description = "Commitment Effective Date Time"
                        Me.differences.Add(differences)
                    End If

                Else
                    ' No effective date is stored, so the row always appears, offering CommitDate
                    ' as the new value against a blank current value.
                    differences = New DataDifferences()
                    differences.Code = "EFFECTIVEDATE"
                    differences.NewValue = newDateTime.ToString("MM/dd/yyyy hh:mm tt")
                    differences.CurrentValue = String.Empty
                    differences.Description = "Commitment Effective Date Time"
                    Me.differences.Add(differences)
                End If


                'LOANNO
                If Not String.Equals(responses.Data.LoanNumber, ccFile.CCMaster.LOANNO, StringComparison.CurrentCultureIgnoreCase) Then
                    ' The loan number is compared with CCMaster.LOANNO rather than with the
                    ' commitment record used above.
                    differences = New DataDifferences()
                    differences.Code = "LOANNO"
                    differences.Name = "LOANNO"
                    differences.NewValue = responses.Data.LoanNumber
                    differences.CurrentValue = ccFile.CCMaster.LOANNO
                    differences.Description = "Loan Number"
                    Me.differences.Add(differences)
                End If


                'LOANAMOUNT
                If responses.Data.LoanAmount <> 0 Then
                    ' This block runs only for a nonzero incoming amount. A missing stored amount
                    ' counts as 0. Both amounts are compared as strings formatted ###,###,###.00,
                    ' so amounts that round to the same cents add no row: 250000 and 250000.004
                    ' both give 250,000.00. Zero formats as .00.
                    Dim currentLoanAmount As Decimal = 0.0
                    Dim newLoanAmount As Decimal = 0.0

                    If ccFile.CCMaster.LOANAMOUNT IsNot Nothing Then
                        currentLoanAmount = CDec(ccFile.CCMaster.LOANAMOUNT)
                    End If

                    If responses.Data.LoanAmount IsNot Nothing Then
                        newLoanAmount = CDec(responses.Data.LoanAmount)
                    End If

                    If Not String.Equals(newLoanAmount.ToString("###,###,###.00"), currentLoanAmount.ToString("###,###,###.00"), StringComparison.CurrentCultureIgnoreCase) Then
                        differences = New DataDifferences()
                        differences.Code = "LOANAMOUNT"
                        differences.Name = "LOANAMOUNT"
                        differences.NewValue = newLoanAmount.ToString("###,###,###.00")
                        differences.CurrentValue = currentLoanAmount.ToString("###,###,###.00")
                        differences.Description = "Loan Amount"
                        Me.differences.Add(differences)
                    End If
                End If

                'SALESPRICE
                If responses.Data.SalesPrice <> 0 Then
                    ' The sales price follows the same rules as the loan amount: nonzero incoming
                    ' values only, a missing stored value counts as 0, and the match is on the
                    ' cent-rounded formatted text.
                    Dim currentSalesPrice As Decimal = 0.0
                    Dim newSalesPrice As Decimal = 0.0

                    If ccFile.CCMaster.SALESPRICE IsNot Nothing Then
                        currentSalesPrice = CDec(ccFile.CCMaster.SALESPRICE)
                    End If

                    If responses.Data.SalesPrice IsNot Nothing Then
                        newSalesPrice = CDec(responses.Data.SalesPrice)
                    End If

                    If Not String.Equals(newSalesPrice.ToString("###,###,###.00"), currentSalesPrice.ToString("###,###,###.00"), StringComparison.CurrentCultureIgnoreCase) Then
                        differences = New DataDifferences()
                        differences.Code = "SALESPRICE"
                        differences.Name = "SALESPRICE"
                        differences.NewValue = newSalesPrice.ToString("###,###,###.00")
                        differences.CurrentValue = currentSalesPrice.ToString("###,###,###.00")
                        differences.Description = "Sales Price"
                        Me.differences.Add(differences)
                    End If
                End If


                'TITLEVEST
                If responses.Data.Vesting <> String.Empty Then

                    ' VB's <> treats Nothing and an empty string as equal, so a missing vesting is
                    ' skipped just like an empty one. A present vesting is matched against
                    ' CCMaster.TITLEVEST.
                    If Not String.Equals(responses.Data.Vesting, ccFile.CCMaster.TITLEVEST, StringComparison.CurrentCultureIgnoreCase) Then
                        differences = New DataDifferences()
                        differences.Code = "TITLEVEST"
                        differences.Name = "TITLEVEST"
                        differences.NewValue = responses.Data.Vesting
                        differences.CurrentValue = ccFile.CCMaster.TITLEVEST
                        differences.Description = "Title Vesting"
                        Me.differences.Add(differences)
                    End If

                End If

                'ESTATETYP
                If responses.Data.Interest <> String.Empty Then

                    ' The interest is compared against TiLender.ESTATETYP. As with vesting, a
                    ' missing or empty incoming value adds no row.
                    If Not String.Equals(responses.Data.Interest, ccFile.TiLender.ESTATETYP, StringComparison.CurrentCultureIgnoreCase) Then
                        differences = New DataDifferences()
                        differences.Code = "ESTATETYP"
                        differences.Name = "ESTATETYP"
                        differences.NewValue = responses.Data.Interest
                        differences.CurrentValue = ccFile.TiLender.ESTATETYP
                        differences.Description = "Estate Type"
                        Me.differences.Add(differences)
                    End If

                End If


                'PROPERTIES
                Dim currentProperty As Integer = 0
                ' Holds the stored property that the current incoming property is compared with.
                ' It is replaced by a new blank ccLink.PROPERTY on each pass unless a stored
                ' property exists at that position.
                Dim propToAdd As ccLink.PROPERTY

                'Adding properties to the differences page, we will have as many properties
                If responses.Data.Properties.Count <> 0 Then
                    ' Incoming properties are paired with ccFile.Property by position. Any
                    ' incoming property beyond the stored count is compared against the blank
                    ' instance. Row codes carry the 1-based position, so the second property's
                    ' street row is PROPSTREET2. An empty Properties list skips the block, which
                    ' also leaves legal unchanged.
                    For Each item In responses.Data.Properties
                        currentProperty += 1
                        propToAdd = New ccLink.PROPERTY

                        ' currentProperty is 1-based and the list is 0-based, hence the -1. For
                        ' example, the third incoming property reads ccFile.Property(2) when at
                        ' least three are stored.
                        If currentProperty <= ccFile.Property.Count Then
                            propToAdd = ccFile.Property(currentProperty - 1)
                        End If

                        ' Incoming values are trimmed, but stored values are compared as they are.
                        ' A stored value with trailing spaces therefore always produces a row.
                        If Not String.Equals(item.Address.Trim, propToAdd.PROPSTREET, StringComparison.CurrentCultureIgnoreCase) Then
                            differences = New DataDifferences()
                            differences.Code = $"PROPSTREET{currentProperty.ToString}"
                            differences.Name = $"PROPSTREET{currentProperty.ToString}"
                            differences.NewValue = item.Address.Trim
                            differences.CurrentValue = propToAdd.PROPSTREET
                            differences.Description = $"Property {currentProperty.ToString} Street"
                            Me.differences.Add(differences)
                        End If

                        If Not String.Equals(item.City.Trim, propToAdd.PROPCITY, StringComparison.CurrentCultureIgnoreCase) Then
                            differences = New DataDifferences()
                            differences.Code = $"PROPCITY{currentProperty.ToString}"
                            differences.Name = $"PROPCITY{currentProperty.ToString}"
                            differences.NewValue = item.City.Trim
                            differences.CurrentValue = propToAdd.PROPCITY
                            differences.Description = $"Property {currentProperty.ToString} City"
                            Me.differences.Add(differences)
                        End If
                        ' State initials are converted to a name with
                        ' HelperFunctions.StateInitialsToName before the comparison. The converted
                        ' name, not the initials, is what the row offers as the new value.
                        If Not String.Equals(HelperFunctions.StateInitialsToName(item.State.Trim), propToAdd.PROPSTATE, StringComparison.CurrentCultureIgnoreCase) Then
                            differences = New DataDifferences()
                            differences.Code = $"PROPSTATE{currentProperty.ToString}"
                            differences.Name = $"PROPSTATE{currentProperty.ToString}"
                            differences.NewValue = HelperFunctions.StateInitialsToName(item.State.Trim)
                            differences.CurrentValue = propToAdd.PROPSTATE
                            differences.Description = $"Property {currentProperty.ToString} State"
                            Me.differences.Add(differences)
                        End If
                        If Not String.Equals(item.Zip.Trim, propToAdd.PROPZIP, StringComparison.CurrentCultureIgnoreCase) Then
                            differences = New DataDifferences()
                            differences.Code = $"PROPZIP{currentProperty.ToString}"
                            differences.Name = $"PROPZIP{currentProperty.ToString}"
                            differences.NewValue = item.Zip.Trim
                            differences.CurrentValue = propToAdd.PROPZIP
                            differences.Description = $"Property {currentProperty.ToString} Zip"
                            Me.differences.Add(differences)
                        End If
                        ' A missing Unit is replaced with an empty string so that Trim can run. A
                        ' missing ParcelID, by contrast, skips its comparison entirely.
                        If item.Unit Is Nothing Then
                            item.Unit = String.Empty
                        End If
                        If Not String.Equals(item.Unit.Trim, propToAdd.UNITNO, StringComparison.CurrentCultureIgnoreCase) Then
                            differences = New DataDifferences()
                            differences.Code = $"UNITNO{currentProperty.ToString}"
                            differences.Name = $"UNITNO{currentProperty.ToString}"
                            differences.NewValue = item.Unit.Trim
                            differences.CurrentValue = propToAdd.UNITNO
                            differences.Description = $"Property {currentProperty.ToString} Unit"
                            Me.differences.Add(differences)
                        End If
                        If item.ParcelID IsNot Nothing Then
                            If Not String.Equals(item.ParcelID.Trim, propToAdd.PARCELID, StringComparison.CurrentCultureIgnoreCase) Then
                                differences = New DataDifferences()
                                differences.Code = $"PARCELID{currentProperty.ToString}"
                                differences.Name = $"PARCELID{currentProperty.ToString}"
                                differences.NewValue = item.ParcelID.Trim
                                differences.CurrentValue = propToAdd.PARCELID
                                differences.Description = $"Property {currentProperty.ToString} Parcel Id"
                                Me.differences.Add(differences)
                            End If
                        End If


                        ' The county comes from responses.Data.CountyName, not from the property
                        ' item, so every property is checked against the same county and can each
                        ' produce its own PROPCOUNTY row.
                        If Not String.Equals(responses.Data.CountyName.Trim, propToAdd.PROPCOUNTY, StringComparison.CurrentCultureIgnoreCase) Then
                            differences = New DataDifferences()
                            differences.Code = $"PROPCOUNTY{currentProperty.ToString}"
                            differences.Name = $"PROPCOUNTY{currentProperty.ToString}"
                            differences.NewValue = responses.Data.CountyName.Trim
                            differences.CurrentValue = propToAdd.PROPCOUNTY
                            differences.Description = $"Property {currentProperty.ToString} County"
                            Me.differences.Add(differences)
                        End If

                        'Use this only if we had only one property
                        If legal = String.Empty Then

                            ' legal is filled at most once: only while it is still empty and the
                            ' response has a legal description. The text is read at the response
                            ' level, so every pass sees the same value. legal later decides the
                            ' state of the legal checkbox.
                            If responses.Data.LegalDescription IsNot Nothing Then
                                legal = responses.Data.LegalDescription.Trim
                            End If

                        End If

                    Next
                End If


                'BUYER

                Dim currentBuyer As Integer = 0
                ' Starts empty and is replaced with the stored buyers only when the response lists
                ' at least one buyer.
                Dim bsListBuyer As List(Of ccLink.BSINFO) = New List(Of ccLink.BSINFO)
                Dim propToAddBuyer As BSINFO

                If responses.Data.Buyers.Count <> 0 Then
                    ' Stored buyers are the BSInfo rows flagged "B", ordered by BSORDER. The nth
                    ' incoming buyer is matched with the nth of them.
                    bsListBuyer = ccFile.BSInfo.Where(Function(b) b.BSFLAG = "B").OrderBy(Function(b) b.BSORDER).ToList()
                    For Each item In responses.Data.Buyers

                        currentBuyer += 1
                        propToAddBuyer = New ccLink.BSINFO

                        ' Past the end of the stored list, the comparison uses the record returned
                        ' by Initialize_Field_Values from a new BsInfoDAL built with args(2) and
                        ' dbEngine. Otherwise the later branches both pick
                        ' bsListBuyer(currentBuyer - 1).
                        If bsListBuyer.Count = 0 OrElse currentBuyer > bsListBuyer.Count Then
                            propToAddBuyer = (New BsInfoDAL(args(2), dbEngine)).Initialize_Field_Values
                        ElseIf bsListBuyer.Count <= currentBuyer Then
                            propToAddBuyer = bsListBuyer(currentBuyer - 1)
                        ElseIf currentBuyer <= bsListBuyer.Count Then
                            propToAddBuyer = bsListBuyer(currentBuyer - 1)
                        End If


                        ' Each name part is checked only when the response supplies it. Trim runs
                        ' on the stored value as well, so the stored BSFIRST, BSMIDDLE, BSLASTNAME
                        ' and BSNAME must not be Nothing. Codes get a B prefix, for example
                        ' BBSFIRST1 for the first buyer's first name.
                        If item.Name1First IsNot Nothing Then
                            If Not String.Equals(item.Name1First.Trim, propToAddBuyer.BSFIRST.Trim, StringComparison.CurrentCultureIgnoreCase) Then
                                differences = New DataDifferences()
                                differences.Code = $"BBSFIRST{currentBuyer.ToString}"
                                differences.Name = $"BBSFIRST{currentBuyer.ToString}"
                                differences.NewValue = item.Name1First.Trim
                                differences.CurrentValue = propToAddBuyer.BSFIRST.Trim
                                differences.Description = $"Buyer {currentBuyer.ToString} First Name"
                                Me.differences.Add(differences)
                            End If
                        End If
                        If item.Name1Middle IsNot Nothing Then
                            If Not String.Equals(item.Name1Middle.Trim, propToAddBuyer.BSMIDDLE.Trim, StringComparison.CurrentCultureIgnoreCase) Then
                                differences = New DataDifferences()
                                differences.Code = $"BBSMIDDLE{currentBuyer.ToString}"
                                differences.Name = $"BBSMIDDLE{currentBuyer.ToString}"
                                differences.NewValue = item.Name1Middle.Trim
                                differences.CurrentValue = propToAddBuyer.BSMIDDLE.Trim
                                differences.Description = $"Buyer {currentBuyer.ToString} Middle Name"
                                Me.differences.Add(differences)
                            End If
                        End If
                        If item.Name1Last IsNot Nothing Then
                            If Not String.Equals(item.Name1Last.Trim, propToAddBuyer.BSLASTNAME.Trim, StringComparison.CurrentCultureIgnoreCase) Then
                                differences = New DataDifferences()
                                differences.Code = $"BBSLASTNAME{currentBuyer.ToString}"
                                differences.Name = $"BBSLASTNAME{currentBuyer.ToString}"
                                differences.NewValue = item.Name1Last.Trim
                                differences.CurrentValue = propToAddBuyer.BSLASTNAME.Trim
                                differences.Description = $"Buyer {currentBuyer.ToString} Last Name"
                                Me.differences.Add(differences)
                            End If
                        End If
                        ' The entity name is compared with BSNAME, alongside the three personal
                        ' name parts, so one buyer can produce up to four rows.
                        If item.EntityName IsNot Nothing Then
                            If Not String.Equals(item.EntityName.Trim, propToAddBuyer.BSNAME.Trim, StringComparison.CurrentCultureIgnoreCase) Then
                                differences = New DataDifferences()
                                differences.Code = $"BBSNAME{currentBuyer.ToString}"
                                differences.Name = $"BBSNAME{currentBuyer.ToString}"
                                differences.NewValue = item.EntityName.Trim
                                differences.CurrentValue = propToAddBuyer.BSNAME.Trim
                                differences.Description = $"Buyer {currentBuyer.ToString} Name"
                                Me.differences.Add(differences)
                            End If
                        End If
                    Next
                End If


                'SELLERS

                Dim currentSeller As Integer = 0
                Dim bsListSeller As List(Of ccLink.BSINFO) = New List(Of ccLink.BSINFO)
                Dim propToAddSeller As BSINFO

                If responses.Data.Sellers.Count <> 0 Then
                    ' Sellers use the same positional pairing as buyers, but over BSInfo rows
                    ' flagged "S". Their codes get an S prefix, for example SBSLASTNAME2 for the
                    ' second seller's last name.
                    bsListSeller = ccFile.BSInfo.Where(Function(b) b.BSFLAG = "S").OrderBy(Function(b) b.BSORDER).ToList()
                    For Each item In responses.Data.Sellers

                        currentSeller += 1
                        propToAddSeller = New ccLink.BSINFO

                        ' Extra incoming sellers are compared against the same kind of initialized
                        ' record that extra buyers use.
                        If bsListSeller.Count = 0 OrElse currentSeller > bsListSeller.Count Then
                            propToAddSeller = (New BsInfoDAL(args(2), dbEngine)).Initialize_Field_Values
                        ElseIf bsListSeller.Count <= currentSeller Then
                            propToAddSeller = bsListSeller(currentSeller - 1)
                        ElseIf currentSeller <= bsListSeller.Count Then
                            propToAddSeller = bsListSeller(currentSeller - 1)
                        End If


                        If item.Name1First IsNot Nothing Then
                            If Not String.Equals(item.Name1First.Trim, propToAddSeller.BSFIRST.Trim, StringComparison.CurrentCultureIgnoreCase) Then
                                differences = New DataDifferences()
                                differences.Code = $"SBSFIRST{currentSeller.ToString}"
                                differences.Name = $"SBSFIRST{currentSeller.ToString}"
                                differences.NewValue = item.Name1First.Trim
                                differences.CurrentValue = propToAddSeller.BSFIRST.Trim
                                differences.Description = $"Seller {currentSeller.ToString} First Name"
                                Me.differences.Add(differences)
                            End If
                        End If
                        If item.Name1Middle IsNot Nothing Then
                            If Not String.Equals(item.Name1Middle.Trim, propToAddSeller.BSMIDDLE.Trim, StringComparison.CurrentCultureIgnoreCase) Then
                                differences = New DataDifferences()
                                differences.Code = $"SBSMIDDLE{currentSeller.ToString}"
                                differences.Name = $"SBSMIDDLE{currentSeller.ToString}"
                                differences.NewValue = item.Name1Middle.Trim
                                differences.CurrentValue = propToAddSeller.BSMIDDLE.Trim
                                differences.Description = $"Seller {currentSeller.ToString} Middle Name"
                                Me.differences.Add(differences)
                            End If
                        End If
                        If item.Name1Last IsNot Nothing Then
                            If Not String.Equals(item.Name1Last.Trim, propToAddSeller.BSLASTNAME.Trim, StringComparison.CurrentCultureIgnoreCase) Then
                                differences = New DataDifferences()
                                differences.Code = $"SBSLASTNAME{currentSeller.ToString}"
                                differences.Name = $"SBSLASTNAME{currentSeller.ToString}"
                                differences.NewValue = item.Name1Last.Trim
                                differences.CurrentValue = propToAddSeller.BSLASTNAME.Trim
                                differences.Description = $"Seller {currentSeller.ToString} Last Name"
                                Me.differences.Add(differences)
                            End If
                        End If
                        If item.EntityName IsNot Nothing Then
                            If Not String.Equals(item.EntityName.Trim, propToAddSeller.BSNAME.Trim, StringComparison.CurrentCultureIgnoreCase) Then
                                differences = New DataDifferences()
                                differences.Code = $"SBSNAME{currentSeller.ToString}"
                                differences.Name = $"SBSNAME{currentSeller.ToString}"
                                differences.NewValue = item.EntityName.Trim
                                differences.CurrentValue = propToAddSeller.BSNAME.Trim
                                differences.Description = $"Seller {currentSeller.ToString} Name"
                                Me.differences.Add(differences)
                            End If
                        End If
                    Next
                End If


                'Continue processing exceptions and requirements
                For Each item In responses.Data.RequirementsAndExceptions

                    ' Items are split by type into the exceptions and requirements lists, keeping
                    ' response order. Any type other than exactly "Requirement" or "Exception" is
                    ' dropped. Content, indent level and the numbering flag are copied unchanged
                    ' and drive the layout in the two text passes below.
                    Select Case item.RequirementsAndExceptionsType
                        Case "Requirement"
                            Dim exceptionRequirement As New ExceptionsRequirements
                            exceptionRequirement.Content = item.RequirementsAndExceptionsContent
                            exceptionRequirement.Indent = item.IndentLevel
                            exceptionRequirement.IsNumbered = item.NumberItem
                            Me.requirements.Add(exceptionRequirement)

                        Case "Exception"

                            Dim exceptionRequirement As New ExceptionsRequirements
                            exceptionRequirement.Content = item.RequirementsAndExceptionsContent
                            exceptionRequirement.Indent = item.IndentLevel
                            exceptionRequirement.IsNumbered = item.NumberItem
                            Me.exceptions.Add(exceptionRequirement)

                    End Select
                Next

                Dim listLegal As List(Of PARCEL) = Nothing

                'If there is no legal description , make the checkbox visible 
                If legal <> String.Empty Then
                    ' With a legal description, the box starts checked only when the file has no
                    ' parcel of type LGL yet, and unchecked when one already exists. With no legal
                    ' description, the box is unchecked and disabled.
                    listLegal = (From p In ccFile.Parcel Where p.TYPECODE = "LGL" Select p).ToList

                    If listLegal IsNot Nothing AndAlso listLegal.Count > 0 Then
                        uxLegalCheckBox.CheckState = CheckState.Unchecked
                    Else
                        uxLegalCheckBox.CheckState = CheckState.Checked
                    End If
                Else
                    uxLegalCheckBox.CheckState = CheckState.Unchecked
                    uxLegalCheckBox.Enabled = False
                End If

                If requirements.Count > 0 Then

                    ' Same rule for requirements against parcels of type CAR: the box is checked
                    ' only when none exist yet, and it is disabled when the response has no
                    ' requirements.
                    Dim listRequirements As List(Of PARCEL) = (From p In ccFile.Parcel Where p.TYPECODE = "CAR" Select p).ToList

                    'if there is a requirement, the checkbox must be visible, and checked
                    If listRequirements IsNot Nothing AndAlso listRequirements.Count > 0 Then
                        uxRequirementsCheckBox.CheckState = CheckState.Unchecked
                    Else
                        uxRequirementsCheckBox.CheckState = CheckState.Checked
                    End If

                Else
                    uxRequirementsCheckBox.CheckState = CheckState.Unchecked
                    uxRequirementsCheckBox.Enabled = False
                End If

                If exceptions.Count > 0 Then

                    ' Same rule for exceptions against parcels of type CE: the box is checked only
                    ' when none exist yet, and unchecked and disabled when the response has none.
                    Dim listExceptions As List(Of PARCEL) = (From p In ccFile.Parcel Where p.TYPECODE = "CE" Select p).ToList

                    If listExceptions IsNot Nothing AndAlso listExceptions.Count > 0 Then
                        uxExceptionsCheckBox.CheckState = CheckState.Unchecked
                    Else
                        uxExceptionsCheckBox.CheckState = CheckState.Checked
                    End If

                Else
                    uxExceptionsCheckBox.CheckState = CheckState.Unchecked
                    uxExceptionsCheckBox.Enabled = False
                End If


                'Set initial value for the list numbers
                Dim npos As Integer = 65
                ' Four counters label numbered items by indent. Indent 1 uses Chr(npos) starting
                ' at 65, which is "A". Indent 2 uses NumberToRoman(npos2) starting at 1. Indent 3
                ' uses Chr(npos3) starting at 97, which is "a". Indent 4 uses Chr(npos4) starting
                ' at 65. Labeling an item bumps its own counter and restarts every deeper one, so
                ' indent-2 numbering starts over under each new indent-1 item.
                Dim npos2 As Integer = 1
                Dim npos3 As Integer = 97
                Dim npos4 As Integer = 65

                ' The same text control builds the exceptions text first and the requirements text
                ' afterwards. It is cleared before each pass, and the first-item path below
                ' depends on the text being empty.
                _textControl.Clear()


                'Setting the margins and fonts
                _textControl.PageMargins = New TXTextControl.PageMargins(sMarginleft, sMargintop, sMarginRight, sMarginBottom)
                _textControl.Selection.FontName = fontName
                ' The option font size is multiplied by 20, so 12 becomes 240. CInt needs fontSize
                ' to hold a number, so a missing TextFontSize option ends the load in the Catch.
                _textControl.Selection.FontSize = CInt(fontSize) * 20



                ' Sets the tab stops on the control's current paragraph format; each later
                ' paragraph sets them again on its own format.
                _textControl.ParagraphFormat.TabPositions = tabStops.ToArray()

                'Header+Exception+Paragraph+1
                For Each tmpExc As ExceptionsRequirements In exceptions
                    Dim isParagraphNumbered As Boolean = tmpExc.IsNumbered
                    Dim indentValue As Integer = tmpExc.Indent

                    ' Blank items are skipped. The first nonblank item takes a separate path
                    ' because it sets the control's whole Text. Later items are appended at the
                    ' end of the text through a Selection.
                    If tmpExc.Content.Trim() = String.Empty Then
                        Continue For
                    ElseIf _textControl.Text.Length = 0 Then
                        If isParagraphNumbered Then
                            Select Case indentValue
                                Case 0
                                    'If the first line of the 1st paragraph is numbered
                                    Dim startIndex As Integer = 0
                                    ' A numbered top-level item gets a literal [#] placeholder and
                                    ' a tab instead of a counter label, followed by a blank line.
                                    ' The whole inserted range is then selected so the hanging
                                    ' indent of tabStops(0) applies to all of it.
                                    Dim strToInsert As String = $"[#]" + vbTab + tmpExc.Content.Trim() + vbCrLf + vbCrLf
                                    _textControl.Text = strToInsert
                                    _textControl.Refresh()
                                    Dim paraFormat As New TXTextControl.ParagraphFormat
                                    paraFormat.TabPositions = tabStops.ToArray
                                    paraFormat.HangingIndent = tabStops(0)
                                    _textControl.Selection.Start = startIndex
                                    _textControl.Selection.Length = strToInsert.Length
                                    _textControl.Refresh()
                                    _textControl.Selection.ParagraphFormat = paraFormat

                                    Exit Select
                                Case 1
                                    ' Assigning Text replaces all content, so this path is used
                                    ' only while the control is empty. The item gets the next
                                    ' letter, a tab, one line break, and a hanging indent of
                                    ' tabStops(1).
                                    _textControl.Text = Chr(npos) + "." + vbTab + tmpExc.Content.Trim + vbCrLf
                                    Dim paraFormat As New TXTextControl.ParagraphFormat
                                    _textControl.ParagraphFormat.TabPositions = tabStops.ToArray()
                                    paraFormat.HangingIndent = tabStops(1)
                                    _textControl.ParagraphFormat = paraFormat
                                    npos += 1
                                    npos2 = 1
                                    npos3 = 97
                                    npos4 = 65
                                Case 2
                                    ' The Roman label comes from NumberToRoman(npos2). Afterwards
                                    ' the indent-3 and indent-4 counters restart at their first
                                    ' letter.
                                    _textControl.Text = NumberToRoman(npos2) + "." + vbTab + tmpExc.Content.Trim + vbCrLf
                                    Dim paraFormat As New TXTextControl.ParagraphFormat
                                    _textControl.ParagraphFormat.TabPositions = tabStops.ToArray()
                                    paraFormat.HangingIndent = tabStops(2)
                                    _textControl.ParagraphFormat = paraFormat
                                    npos2 += 1
                                    npos3 = 97
                                    npos4 = 65
                                Case 3
                                    _textControl.Text = Chr(npos3) + "." + vbTab + tmpExc.Content.Trim + vbCrLf
                                    Dim paraFormat As New TXTextControl.ParagraphFormat
                                    _textControl.ParagraphFormat.TabPositions = tabStops.ToArray()
                                    paraFormat.HangingIndent = tabStops(3)
                                    _textControl.ParagraphFormat = paraFormat
                                    npos3 += 1
                                    npos4 = 65
                                Case 4
                                    ' At indent 4 no deeper counter exists, so only npos4
                                    ' advances. An indent above 4 matches no Case, inserts
                                    ' nothing, and leaves the text empty for the next item.
                                    _textControl.Text = Chr(npos4) + "." + vbTab + tmpExc.Content.Trim + vbCrLf
                                    Dim paraFormat As New TXTextControl.ParagraphFormat
                                    _textControl.ParagraphFormat.TabPositions = tabStops.ToArray()
                                    paraFormat.HangingIndent = tabStops(4)
                                    _textControl.ParagraphFormat = paraFormat
                                    npos4 += 1
                            End Select
                        Else
                            'if we have a non-numbered list as the first empty line in the document
                            If indentValue = 0 Then
                                ' An unnumbered first item at indent 0 gets no paragraph format.
                                ' At any other indent it gets a hanging indent from
                                ' tabStops(indentValue), so indentValue must be below the number
                                ' of stops.
                                _textControl.Text = tmpExc.Content.Trim() + vbCrLf
                            Else
                                _textControl.Text = tmpExc.Content.Trim() + vbCrLf
                                Dim paraFormat As New TXTextControl.ParagraphFormat
                                _textControl.ParagraphFormat.TabPositions = tabStops.ToArray()
                                paraFormat.HangingIndent = tabStops(indentValue)
                                _textControl.ParagraphFormat = paraFormat
                            End If

                        End If
                    Else

                        ' Later items are split into pieces at the line break. Each piece is
                        ' appended at the current end of the text as its own Selection carrying
                        ' its own paragraph format.
                        Dim paragraphs() As String = tmpExc.Content.Trim().Split(vbCrLf)
                        If isParagraphNumbered Then
                            For i = 0 To paragraphs.Count - 1
                                ' A zero-length Selection that starts at Text.Length places each
                                ' piece after everything inserted so far, so items keep their
                                ' response order.
                                Dim larInsert As TXTextControl.Selection = New TXTextControl.Selection(_textControl.Text.Length, 0)
                                Dim lparInsert As TXTextControl.ParagraphFormat = New TXTextControl.ParagraphFormat()
                                lparInsert.TabPositions = tabStops.ToArray()
                                ' isParagraphNumbered is cleared once the first piece is labeled,
                                ' so only that piece gets the hanging indent. With the default
                                ' stops at indent 2, the first piece gets LeftIndent 720 and
                                ' HangingIndent 360, and each later piece gets LeftIndent 1080
                                ' with no hanging indent.
                                If isParagraphNumbered Then
                                    If indentValue <> 0 Then
                                        lparInsert.LeftIndent = tabStops(indentValue - 1)
                                    End If
                                    lparInsert.HangingIndent = tabStops(0)
                                Else
                                    lparInsert.LeftIndent = tabStops(indentValue)
                                    lparInsert.HangingIndent = 0
                                End If

                                larInsert.ParagraphFormat = lparInsert
                                Dim stringToInsert As String = String.Empty


                                Select Case indentValue
                                    'Adding tab to the content 
                                    Case 0
                                        If isParagraphNumbered Then
                                            ' A numbered top-level item takes the [#] placeholder,
                                            ' and all four counters restart, so the sub-items
                                            ' beneath it are labeled again from the first letter
                                            ' and from 1.
                                            stringToInsert = $"[#]" + vbTab + paragraphs(i)
                                            isParagraphNumbered = False
                                            npos = 65
                                            npos2 = 1
                                            npos3 = 97
                                            npos4 = 65
                                        Else
                                            stringToInsert = paragraphs(i)
                                        End If
                                    Case 1
                                        If isParagraphNumbered Then
                                            ' The letter comes from npos, which then advances.
                                            ' npos2, npos3 and npos4 restart so the deeper levels
                                            ' under this item begin again.
                                            stringToInsert = Chr(npos) + "." + vbTab + paragraphs(i)
                                            isParagraphNumbered = False
                                            npos += 1
                                            npos2 = 1
                                            npos3 = 97
                                            npos4 = 65
                                        Else
                                            stringToInsert = paragraphs(i)
                                        End If
                                    Case 2
                                        If isParagraphNumbered Then
                                            stringToInsert = NumberToRoman(npos2) + "." + vbTab + paragraphs(i)
                                            isParagraphNumbered = False
                                            npos2 += 1
                                            npos3 = 97
                                            npos4 = 65
                                        Else
                                            stringToInsert = paragraphs(i)
                                        End If
                                    Case 3
                                        If isParagraphNumbered Then
                                            stringToInsert = Chr(npos3) + "." + vbTab + paragraphs(i)
                                            isParagraphNumbered = False
                                            npos3 += 1
                                            npos4 = 65
                                        Else
                                            stringToInsert = paragraphs(i)
                                        End If
                                    Case 4
                                        If isParagraphNumbered Then
                                            stringToInsert = Chr(npos4) + "." + vbTab + paragraphs(i)
                                            isParagraphNumbered = False
                                            npos4 += 1
                                        Else
                                            stringToInsert = paragraphs(i)
                                        End If

                                End Select

                                ' A piece that is only a line feed is not inserted. The last piece
                                ' of an item ends with two line breaks so a blank line separates
                                ' it from the next item; earlier pieces end with one.
                                If stringToInsert <> vbLf Then

                                    If i = paragraphs.Count() - 1 Then
                                        larInsert.Text = stringToInsert + vbCrLf + vbCrLf
                                    Else
                                        larInsert.Text = stringToInsert + vbCrLf
                                    End If

                                    _textControl.Selection = larInsert
                                End If
                            Next
                        Else


                            'paragraphs are not numbered nor numbered items
                            For i = 0 To paragraphs.Count - 1

                                ' Unnumbered pieces are indented by tabStops(indentValue - 1), or
                                ' not at all at indent 0, and never get a hanging indent. Only the
                                ' last piece has line breaks appended; earlier pieces are inserted
                                ' as the split left them.
                                Dim larInsert As TXTextControl.Selection = New TXTextControl.Selection(_textControl.Text.Length, 0)
                                Dim lparInsert As TXTextControl.ParagraphFormat = New TXTextControl.ParagraphFormat()
                                lparInsert.TabPositions = tabStops.ToArray()

                                If indentValue <> 0 Then
                                    lparInsert.LeftIndent = tabStops(indentValue - 1)

                                End If
                                lparInsert.HangingIndent = 0

                                larInsert.ParagraphFormat = lparInsert
                                If i = paragraphs.Count() - 1 Then
                                    larInsert.Text = paragraphs(i) + vbCrLf + vbCrLf
                                Else
                                    larInsert.Text = paragraphs(i)
                                End If

                                ' The selection length is set to match the inserted text before
                                ' the selection is applied to the control.
                                larInsert.Length = larInsert.Text.Length
                                _textControl.Selection = larInsert
                            Next

                        End If
                    End If
                Next
                ' After all items are in, the whole text is selected and the font is applied
                ' again, so every appended run uses fontName and fontSize. The result is then
                ' saved as rich text into resultExc.
                _textControl.SelectAll()
                _textControl.Selection.FontName = fontName
                _textControl.Selection.FontSize = CInt(fontSize) * 20
                _textControl.Save(resultExc, StringStreamType.RichTextFormat)

                ' The counters restart so the requirement numbering begins at the first labels and
                ' does not continue from the exceptions.
                npos = 65
                npos2 = 1
                npos3 = 97
                npos4 = 65

                ' The exceptions text must be removed here: the requirements pass decides its
                ' first-item path by Text.Length = 0, and resultExc already holds its saved copy.
                _textControl.Text = String.Empty
                _textControl.Clear()

                'Setting the margins and fonts
                _textControl.PageMargins = New TXTextControl.PageMargins(sMarginleft, sMargintop, sMarginRight, sMarginBottom)
                ' Margins, font and tab stops are applied again after the clear, with the same
                ' values used for the exceptions pass.
                _textControl.Selection.FontName = fontName
                _textControl.Selection.FontSize = CInt(fontSize) * 20


                _textControl.ParagraphFormat.TabPositions = tabStops.ToArray()
                'Header+Requirement+Paragraph+1
                For Each tmpReq As ExceptionsRequirements In requirements

                    ' Requirements follow the same layout rules as exceptions: a [#] placeholder
                    ' at indent 0, letters and Roman numbers at indents 1 to 4, and a blank line
                    ' after each item.
                    Dim isParagraphNumbered As Boolean = tmpReq.IsNumbered
                    Dim indentValue As Integer = tmpReq.Indent

                    If tmpReq.Content.Trim() = String.Empty Then
                        Continue For
                    ElseIf _textControl.Text.Length = 0 Then

                        If isParagraphNumbered Then
                            Select Case indentValue
                                Case 0
                                    'If the first line of the 1st paragraph is numbered
                                    Dim startIndex As Integer = 0

                                    ' Like the exceptions pass, a numbered first requirement at
                                    ' indent 0 is selected in full after insertion so that
                                    ' tabStops(0) becomes its hanging indent.
                                    Dim strToInsert As String = $"[#]" + vbTab + tmpReq.Content.Trim() + vbCrLf + vbCrLf
                                    _textControl.Text = strToInsert
                                    _textControl.Refresh()
                                    Dim paraFormat As New TXTextControl.ParagraphFormat
                                    paraFormat.TabPositions = tabStops.ToArray
                                    paraFormat.HangingIndent = tabStops(0)

                                    _textControl.Selection.Start = startIndex
                                    _textControl.Selection.Length = strToInsert.Length
                                    _textControl.Refresh()
                                    _textControl.Selection.ParagraphFormat = paraFormat

                                    Exit Select
                                Case 1
                                    ' Any first requirement at indents 1 to 4 replaces the empty
                                    ' text with a label, a tab, the content and a single line
                                    ' break.
                                    _textControl.Text = Chr(npos) + "." + vbTab + tmpReq.Content.Trim + vbCrLf
                                    Dim paraFormat As New TXTextControl.ParagraphFormat
                                    _textControl.ParagraphFormat.TabPositions = tabStops.ToArray()
                                    paraFormat.HangingIndent = tabStops(1)
                                    _textControl.ParagraphFormat = paraFormat
                                    npos += 1
                                    npos2 = 1
                                    npos3 = 97
                                    npos4 = 65
                                Case 2
                                    _textControl.Text = NumberToRoman(npos2) + "." + vbTab + tmpReq.Content.Trim + vbCrLf
                                    Dim paraFormat As New TXTextControl.ParagraphFormat
                                    _textControl.ParagraphFormat.TabPositions = tabStops.ToArray()
                                    paraFormat.HangingIndent = tabStops(2)
                                    _textControl.ParagraphFormat = paraFormat
                                    npos2 += 1
                                    npos3 = 97
                                    npos4 = 65
                                Case 3
                                    _textControl.Text = Chr(npos3) + "." + vbTab + tmpReq.Content.Trim + vbCrLf
                                    Dim paraFormat As New TXTextControl.ParagraphFormat
                                    _textControl.ParagraphFormat.TabPositions = tabStops.ToArray()
                                    paraFormat.HangingIndent = tabStops(3)
                                    _textControl.ParagraphFormat = paraFormat
                                    npos3 += 1
                                    npos4 = 65
                                Case 4
                                    _textControl.Text = Chr(npos4) + "." + vbTab + tmpReq.Content.Trim + vbCrLf
                                    Dim paraFormat As New TXTextControl.ParagraphFormat
                                    _textControl.ParagraphFormat.TabPositions = tabStops.ToArray()
                                    paraFormat.HangingIndent = tabStops(4)
                                    _textControl.ParagraphFormat = paraFormat
                                    npos4 += 1
                            End Select
                        Else
                            If indentValue = 0 Then
                                _textControl.Text = tmpReq.Content.Trim() + vbCrLf
                            Else
                                _textControl.Text = tmpReq.Content.Trim() + vbCrLf
                                Dim paraFormat As New TXTextControl.ParagraphFormat
                                _textControl.ParagraphFormat.TabPositions = tabStops.ToArray()

                                ' An unnumbered first requirement indented above 0 takes its
                                ' hanging indent from tabStops(indentValue), so it must index
                                ' within the stops list.
                                paraFormat.HangingIndent = tabStops(indentValue)
                                _textControl.ParagraphFormat = paraFormat
                            End If
                        End If
                    Else
                        ' Each later requirement is split into pieces, and each piece is appended
                        ' at the end of the text with its own paragraph format.
                        Dim paragraphs() As String = tmpReq.Content.Trim().Split(vbCrLf)
                        If isParagraphNumbered Then

                            For i = 0 To paragraphs.Count - 1

                                Dim larInsert As TXTextControl.Selection = New TXTextControl.Selection(_textControl.Text.Length, 0)
                                Dim lparInsert As TXTextControl.ParagraphFormat = New TXTextControl.ParagraphFormat()
                                lparInsert.TabPositions = tabStops.ToArray()
                                If isParagraphNumbered Then
                                    If indentValue <> 0 Then
                                        lparInsert.LeftIndent = tabStops(indentValue - 1)

                                    End If
                                    ' When numbered, the first piece hangs by tabStops(0). Its
                                    ' left indent is the stop one below its indent level, or none
                                    ' at indent 0.
                                    lparInsert.HangingIndent = tabStops(0)
                                Else
                                    lparInsert.LeftIndent = tabStops(indentValue)
                                    lparInsert.HangingIndent = 0

                                End If
                                larInsert.ParagraphFormat = lparInsert

                                Dim stringToInsert As String = String.Empty

                                Select Case indentValue
                                    'Adding tab to the content 
                                    Case 0
                                        If isParagraphNumbered Then
                                            ' A numbered top-level requirement resets every
                                            ' counter, so each such requirement starts fresh
                                            ' sub-numbering.
                                            stringToInsert = $"[#]" + vbTab + paragraphs(i)
                                            isParagraphNumbered = False
                                            npos = 65
                                            npos2 = 1
                                            npos3 = 97
                                            npos4 = 65
                                        Else
                                            stringToInsert = paragraphs(i)
                                        End If

                                    Case 1
                                        If isParagraphNumbered Then
                                            stringToInsert = Chr(npos) + "." + vbTab + paragraphs(i)
                                            isParagraphNumbered = False
                                            npos += 1
                                            npos2 = 1
                                            npos3 = 97
                                            npos4 = 65
                                        Else
                                            stringToInsert = paragraphs(i)
                                        End If
                                    Case 2
                                        If isParagraphNumbered Then
                                            stringToInsert = NumberToRoman(npos2) + "." + vbTab + paragraphs(i)
                                            isParagraphNumbered = False
                                            npos2 += 1
                                            npos3 = 97
                                            npos4 = 65
                                        Else
                                            stringToInsert = paragraphs(i)
                                        End If
                                    Case 3
                                        If isParagraphNumbered Then
                                            stringToInsert = Chr(npos3) + "." + vbTab + paragraphs(i)
                                            isParagraphNumbered = False
                                            npos3 += 1
                                            npos4 = 65
                                        Else
                                            stringToInsert = paragraphs(i)
                                        End If
                                    Case 4
                                        If isParagraphNumbered Then
                                            stringToInsert = Chr(npos4) + "." + vbTab + paragraphs(i)
                                            isParagraphNumbered = False
                                            npos4 += 1
                                        Else
                                            stringToInsert = paragraphs(i)
                                        End If
                                End Select

                                ' As in the exceptions pass, a bare line-feed piece is not
                                ' inserted, and only the last piece ends with a blank line.
                                If stringToInsert <> vbLf Then
                                    If i = paragraphs.Count() - 1 Then
                                        larInsert.Text = stringToInsert + vbCrLf + vbCrLf

                                    Else
                                        larInsert.Text = stringToInsert + vbCrLf

                                    End If
                                    _textControl.Selection = larInsert
                                End If
                            Next
                        Else

                            'paragraphs are not numbered nor numbered items
                            For i = 0 To paragraphs.Count - 1

                                Dim larInsert As TXTextControl.Selection = New TXTextControl.Selection(_textControl.Text.Length, 0)

                                Dim lparInsert As TXTextControl.ParagraphFormat = New TXTextControl.ParagraphFormat()
                                lparInsert.TabPositions = tabStops.ToArray()

                                If indentValue <> 0 Then
                                    ' Unnumbered requirement pieces use the same one-stop-lower
                                    ' left indent as unnumbered exception pieces, with no hanging
                                    ' indent.
                                    lparInsert.LeftIndent = tabStops(indentValue - 1)

                                End If
                                lparInsert.HangingIndent = 0

                                larInsert.ParagraphFormat = lparInsert

                                If i = paragraphs.Count() - 1 Then
                                    larInsert.Text = paragraphs(i) + vbCrLf + vbCrLf
                                Else
                                    larInsert.Text = paragraphs(i)
                                End If

                                larInsert.Length = larInsert.Text.Length
                                _textControl.Selection = larInsert
                            Next
                        End If
                    End If
                Next


                _textControl.SelectAll()
                _textControl.Selection.FontName = fontName
                _textControl.Selection.FontSize = CInt(fontSize) * 20
                ' The requirements text goes to resultReq, kept separate from resultExc.
                _textControl.Save(resultReq, StringStreamType.RichTextFormat)

                ' The grid is bound to the difference list itself. When the list has rows, the
                ' first one is made current so a row is selected when the form opens.
                uxLienSearchDocumentsGridView.DataSource = Me.differences

                If Me.differences.Count > 0 Then
                    uxLienSearchDocumentsGridView.ChildRows(0).IsCurrent = True
                End If

                ' Columns are resized after binding so their widths fit the difference values just
                ' loaded.
                HelperFunctions.ResizeGridColumns(uxLienSearchDocumentsGridView)

            Catch ex As Exception
                ' Any failure shows the message with its stack trace and ends the load. Unlike the
                ' no-data case, the form is not closed here, and the grid stays unbound if the
                ' failure came before the binding step.
                MessageBox.Show($"{ex.Message}{ex.StackTrace.ToString}")
                Exit Sub
            End Try
        End Using

    End Sub

End Class
