' Builds a read-only summary of the file held in myFile and shows it in five Telerik labels: file
' details, file players, buyers, sellers and properties. Each section is one HTML string, built by
' concatenation from "<html>" to "</html>", assigned to its label, and then the string is reset
' for the next label. Extra data comes from DAL objects built from _dataPath and _dbEngine, and
' from ccDataSync keyed by _clientNo and _fileNo, so all of these and myFile must be set before
' the call. The method also writes back into state: it defaults myFile.SALESPRICE and, on one
' path, REFINANCE, and it stores the underwriter name in _uwName.
Imports SKCLNET.NumberTranslator
Imports Telerik.WinControls
Imports Telerik.WinControls.UI
Imports welteTix.ccLink

Partial Public Class FileNumberInfo
    Inherits RadForm

    ''' <summary>
    ''' Rebuilds every label from scratch on each call, so it can be called again after myFile
    ''' changes without leaving old text behind. Empty or missing values mostly show as "(Not Set)".
    ''' The exceptions are the file number and the investor block, which are left out entirely.
    ''' </summary>
    Public Sub LoadFileInformationPage()

        ' Continuation lines repeat the section label in this color at 10pt, unlike the first
        ' line's plain bold label. Changing this value restyles every repeated label in all
        ' sections at once.
        Dim color As String = "ffffff"
        Dim showHtml As String = "<html>"

        With myFile

            ' Unlike every other field, an empty file number produces no line at all rather than
            ' "(Not Set)".
            If .FILENO <> String.Empty Then showHtml &= "<span><strong>File Number: </strong>" & .FILENO & "</span><br>"
            If .TRACKNAME <> String.Empty Then
                showHtml &= "<span><strong>Tracking Name: </strong>" & .TRACKNAME & "</span><br>"
            Else
                showHtml &= "<span><strong>Tracking Name: </strong>(Not Set)</span><br>"
            End If

            'Status
            Select Case .FILESTATUS
                ' Only the codes O, C and P are mapped to a word. Any other status value, or an
                ' empty one, adds no Status line but still gets the blank line below.
                Case "O" : showHtml &= "<span><strong>Status: </strong>Open</span><br>"
                Case "C" : showHtml &= "<span><strong>Status: </strong>Canceled</span><br>"
                Case "P" : showHtml &= "<span><strong>Status: </strong>Closed</span><br>"
            End Select
            showHtml &= "<br>"

            'Important dates
            If .CLOSEDATE IsNot Nothing Then
                ' CDate unwraps the stored date and ToShortDateString formats it with the current
                ' culture. The output therefore depends on the machine's regional settings.
                showHtml &= "<span><strong>Closing Date: </strong>" & CDate(.CLOSEDATE).ToShortDateString & "</span><br>"
            Else
                showHtml &= "<span><strong>Closing Date: </strong>(Not Set)</span><br>"
            End If
            If .ORDMADEDAT IsNot Nothing Then
                showHtml &= "<span><strong>Order Date: </strong>" & CDate(.ORDMADEDAT).ToShortDateString & "</span><br>"
            Else
                showHtml &= "<span><strong>Order Date: </strong>(Not Set)</span><br>"
            End If
            ' The billed date is read through ccDataSync using the form's _clientNo and _fileNo,
            ' not myFile's own FILENO. A result that IsDate accepts is reformatted as a short
            ' date. Anything else, such as an empty string, is shown exactly as returned, with no
            ' "(Not Set)" substitute.
            Dim billedOn As String = ccDataSync.GetSpecialEffectiveDateForAfile(_clientNo, _fileNo)
            If IsDate(billedOn) Then billedOn = CDate(billedOn).ToShortDateString
            showHtml &= "<span><strong>File Billed on Date: </strong>" & billedOn & "</span><br>"
            showHtml &= "<br>"

            'file type
            Dim filetype As String = ccDataSync.GetCcMasterFileTypeBilling(_clientNo, _fileNo).Replace(ControlChars.Quote, "")

            ' Quotes are stripped first, then ProperCase capitalises the first letter of each word
            ' and lowercases the rest. For example, a value of "FULL SALE" in quotes becomes Full
            ' Sale.
            filetype = StrConv(filetype, VbStrConv.ProperCase)
            showHtml &= "<span><strong>File Type: </strong>" & filetype & "</span><br>"

            'Loan numbers
            If .SALESPRICE Is Nothing Then .SALESPRICE = 0.0
            If .SALESPRICE IsNot Nothing Then
                If .SALESPRICE <> 0 Then
                    ' C2 formats as currency with two decimals in the current culture. For
                    ' example, 250000 shows as $250,000.00 under en-US.
                    showHtml &= "<span><strong>Sales Price: </strong>" & Convert.ToDouble(.SALESPRICE.Value).ToString("C2") & "</span><br>"
                Else
                    showHtml &= "<span><strong>Sales Price: </strong>(Not Set)</span><br>"
                End If
            Else
                showHtml &= "<span><strong>Sales Price: </strong>(Not Set)</span><br>"
            End If


            ' LOANAMOUNT is not defaulted back into myFile the way SALESPRICE is. Nothing and zero
            ' still both end up as "(Not Set)".
            If .LOANAMOUNT IsNot Nothing Then
                If .LOANAMOUNT <> 0D Then
                    showHtml &= "<span><strong>Loan Amount: </strong>" & CDbl(.LOANAMOUNT.Value).ToString("C2") & "</span><br>"
                Else
                    showHtml &= "<span><strong>Loan Amount: </strong>(Not Set)</span><br>"
                End If
            Else
                showHtml &= "<span><strong>Loan Amount: </strong>(Not Set)</span><br>"
            End If
            showHtml &= "<br>"

            'Settlement Agent
            If .SETLAGENT <> String.Empty Then
                showHtml &= "<span><strong>Settlement Agent: </strong>" & .SETLAGENT & "</span><br>"
            Else
                showHtml &= "<span><strong>Settlement Agent: </strong>(Not Set)</span><br>"
            End If

            ' A single OperatorsDAL instance serves all three operator lookups below: preparer,
            ' officer and marketing rep.
            Dim opersDal As New OperatorsDAL(_dataPath, _dbEngine)

            'Closing Preparor
            If .CLOSEPREP = String.Empty Then
                showHtml &= "<span><strong>Closing Preparor: </strong>(Not Set)</span><br>"
            Else
                ' The stored code is what gets displayed. The operator record is only fetched to
                ' append its email as a non-navigating link (href "#"). If no record is found, the
                ' bare code is still shown.
                Dim _preparor As [OPERATOR] = opersDal.GetRecord(.CLOSEPREP)
                If _preparor Is Nothing Then
                    showHtml &= "<span><strong>Closing Preparor: </strong>" & .CLOSEPREP & "</span><br>"
                Else
                    If _preparor.operEmail <> String.Empty Then
                        showHtml &= "<span><strong>Closing Preparor: </strong>" & .CLOSEPREP & " <a style=""text-decoration:none;"" href=""#"">(" & _preparor.operEmail & ")</a></span><br>"
                    Else
                        showHtml &= "<span><strong>Closing Preparor: </strong>" & .CLOSEPREP & "</span><br>"
                    End If
                End If
            End If

            'Closing Officer
            If .CLOSEOFCR = String.Empty Then
                showHtml &= "<span><strong>Closing Officer: </strong>(Not Set)</span><br>"
            Else
                ' Same rule as the preparer: the code is always shown when set, and the email is
                ' appended only when the operator exists and has one.
                Dim _closer As [OPERATOR] = opersDal.GetRecord(.CLOSEOFCR)
                If _closer Is Nothing Then
                    showHtml &= "<span><strong>Closing Officer: </strong>" & .CLOSEOFCR & "</span><br>"
                Else
                    If _closer.operEmail <> String.Empty Then
                        showHtml &= "<span><strong>Closing Officer: </strong>" & .CLOSEOFCR & " <a style=""text-decoration:none;"" href=""#"">(" & _closer.operEmail & ")</a></span><br>"
                    Else
                        showHtml &= "<span><strong>Closing Officer: </strong>" & .CLOSEOFCR & "</span><br>"
                    End If
                End If
            End If

            'Marketing Rep
            If .ORDMKTREP Is Nothing Then
                showHtml &= "<span><strong>Marketing Rep: </strong>(Not Set)</span><br>"
            Else
                ' The marketing rep is looked up by the unwrapped nullable value. Unlike the
                ' preparer and officer, the display uses operName instead of the code, and an
                ' unknown rep shows "(Not Set)" rather than the raw value.
                Dim _rep As [OPERATOR] = opersDal.GetRecord(.ORDMKTREP.Value)
                If _rep Is Nothing Then
                    showHtml &= "<span><strong>Marketing Rep: </strong>(Not Set)</span><br>"
                Else
                    If _rep.operEmail <> String.Empty Then
                        showHtml &= "<span><strong>Marketing Rep: </strong>" & _rep.operName & " <a style=""text-decoration:none;"" href=""#"">(" & _rep.operEmail & ")</a></span><br>"
                    Else
                        showHtml &= "<span><strong>Marketing Rep: </strong>" & _rep.operName & "</span><br>"
                    End If
                End If
            End If
            showHtml &= "<br>"

            'Escrow Account
            If .CBANKCODE = String.Empty Then
                showHtml &= "<span><strong>Escrow Account: </strong>(Not Set)</span><br>"
            Else
                Dim banksDal As New EscrowBanksDAL(_dataPath, _dbEngine)
                ' Only the bank name is displayed. A found bank with an empty BankName is treated
                ' the same as no bank code.
                Dim escBank As EscrowBanks = banksDal.GetRecords(.CBANKCODE)
                If escBank.BankName <> String.Empty Then
                    showHtml &= "<span><strong>Escrow Account: </strong>" & escBank.BankName & "</span><br>"
                Else
                    showHtml &= "<span><strong>Escrow Account: </strong>(Not Set)</span><br>"
                End If
            End If
            showHtml &= "<br>"

            'Totals
            If .USENEWHUD = 2 Then 'Use new 2015 settlement statement
                ' USENEWHUD = 2 takes the totals from the file's DISCLOSURE record. Any other
                ' value falls through to CalculateSettlementCharges in the Else branch below.
                Dim dis As DISCLOSURE = New DisclosureDAL(_dataPath, _dbEngine).GetDisclosure(_fileNo)
                If .REFINANCE Is Nothing Then
                    ' The default is written into myFile, so REFINANCE is a definite Boolean for
                    ' the sign test that follows and for any later reader of myFile.
                    .REFINANCE = False
                End If
                If dis.FINCLOSCSH Is Nothing Then
                    dis.FINCLOSCSH = 0.0
                End If
                ' The meaning of FINCLOSCSH's sign flips with REFINANCE. On a purchase, 1500 shows
                ' "Cash From Borrower: $1,500.00" and -800 shows "Cash To Borrower: $800.00". A
                ' refinance reverses the wording. Zero counts as non-negative, so a purchase shows
                ' "From $0.00" and a refinance shows "To $0.00".
                If Not .REFINANCE Then
                    If dis.FINCLOSCSH >= 0 Then
                        showHtml &= "<span><strong>Cash From Borrower: </strong>" & dis.FINCLOSCSH.Value.ToString("C") & "</span><br>"
                    Else
                        showHtml &= "<span><strong>Cash To Borrower: </strong>" & (-dis.FINCLOSCSH.Value).ToString("C") & "</span><br>"
                    End If
                Else
                    If dis.FINCLOSCSH >= 0 Then
                        showHtml &= "<span><strong>Cash To Borrower: </strong>" & dis.FINCLOSCSH.Value.ToString("C") & "</span><br>"
                    Else
                        showHtml &= "<span><strong>Cash From Borrower: </strong>" & (-dis.FINCLOSCSH.Value).ToString("C") & "</span><br>"
                    End If
                End If
                showHtml &= "<br>"
                If dis.TOTALM Is Nothing Then
                    dis.TOTALM = 0.0
                End If
                If dis.TOTALN Is Nothing Then
                    dis.TOTALN = 0.0
                End If
                ' The seller amount is TOTALM minus TOTALN, with both defaulted to 0 above. For
                ' example, M = 300000 and N = 20000 gives "Cash To Seller: $280,000.00", while N
                ' larger than M shows the difference negated under "From". On this path the seller
                ' line is shown even for refinances.
                If (dis.TOTALM - dis.TOTALN) >= 0 Then
                    showHtml &= "<span><strong>Cash To Seller: </strong>" & (dis.TOTALM - dis.TOTALN).Value.ToString("C") & "</span><br>"
                Else
                    showHtml &= "<span><strong>Cash From Seller: </strong>" & (-(dis.TOTALM - dis.TOTALN).Value).ToString("C") & "</span><br>"
                End If
            Else
                Dim amounts As ccTotals = CalculateSettlementCharges()
                Dim borrower As String = "Borrower"
                Dim seller As String = "Seller"
                ' A zero loan amount relabels the borrower as "Buyer". A LOANAMOUNT of Nothing
                ' makes the comparison Nothing, which If treats as not true, so the label stays
                ' "Borrower".
                If myFile.LOANAMOUNT = 0D Then
                    borrower = "Buyer"
                End If
                ' The Select runs after the loan check, so the Exchanger labels override "Buyer".
                ' B renames the borrower, S renames the seller, J renames both, and any other
                ' value leaves the labels alone.
                Select Case myFile.MLSFEERED
                    Case "B"
                        borrower = "Exchanger"
                    Case "S"
                        seller = "Exchanger"
                    Case "J"
                        borrower = "Exchanger"
                        seller = "Exchanger"
                End Select
                ' A positive 303 amount is cash from the borrower. Otherwise it is shown negated
                ' under "To", e.g. -1200 shows "303. Cash To Borrower: $1,200.00".
                If amounts.cashFromToBorrower303 > 0 Then
                    ' The test is strictly greater than zero, so an amount of exactly 0 shows
                    ' "303. Cash To ...: $0.00". This differs from the 2015 branch, where zero
                    ' falls under "From".
                    showHtml &= "<span><strong>303. Cash From " & borrower & ": </strong>" & amounts.cashFromToBorrower303.ToString("C") & "</span><br>"
                Else
                    showHtml &= "<span><strong>303. Cash To " & borrower & ": </strong>" & (amounts.cashFromToBorrower303 * -1).ToString("C") & "</span><br>"
                End If
                ' Here REFINANCE is not defaulted first. If it is Nothing, Not yields Nothing and
                ' If treats that as not true, so the 603 line is omitted just as it is for a
                ' refinance.
                If Not myFile.REFINANCE Then
                    ' A positive 603 amount is cash to the seller. Otherwise it is shown negated
                    ' under "From", e.g. -500 shows "603. Cash From Seller: $500.00".
                    If amounts.cashToFromSeller603 > 0 Then
                        showHtml &= "<span><strong>603. Cash To " & seller & ": </strong>" & amounts.cashToFromSeller603.ToString("C") & "</span><br>"
                    Else
                        showHtml &= "<span><strong>603. Cash From " & seller & ": </strong>" & (amounts.cashToFromSeller603 * -1).ToString("C") & "</span><br>"
                    End If
                End If

            End If
            showHtml &= "</html>"
            ' The first label is complete at this point. Everything after this builds a fresh
            ' string for the next label.
            uxFileInfoLabel.Text = showHtml
            uxFileInfoLabel.TextAlignment = ContentAlignment.MiddleLeft
            uxFileInfoLabel.TextAlignment = ContentAlignment.TopLeft

            'File Players
            showHtml = "<html>"
            ' The lender's contact, email and phones are nested under a non-empty LENDNAME. If the
            ' name is empty, only "(Not Set)" appears even when those fields hold data.
            If .LENDNAME = String.Empty Then
                showHtml &= "<span><strong>Lender: </strong>(Not Set)</span><br>"
            Else
                showHtml &= "<span><strong>Lender: </strong>" & .LENDNAME & "</span><br>"
                If .LENDCONTCT <> String.Empty Then
                    showHtml &= "<span style=""color:#" & color & ";font-size:10pt;""><strong>Lender: </strong></span>"
                    If .LENDEMAIL <> String.Empty Then
                        showHtml &= "<span>" & .LENDCONTCT & " <a style=""text-decoration:none;"" href=""#"">(" & .LENDEMAIL & ")</a></span><br>"
                    Else
                        showHtml &= "<span>" & .LENDCONTCT & "</span><br>"
                    End If
                    ' "(___) ___-____" is treated like an empty string, so an unfilled phone mask
                    ' adds no line. The same test is used for every phone field in this method.
                    If .LENDPHONE1 <> String.Empty AndAlso .LENDPHONE1 <> "(___) ___-____" Then
                        showHtml &= "<span style=""color:#" & color & ";font-size:10pt;""><strong>Lender: </strong></span>"
                        showHtml &= "<span>Phone 1: " & .LENDPHONE1 & "</span><br>"
                    End If
                    If .LENDPHONE2 <> String.Empty AndAlso .LENDPHONE2 <> "(___) ___-____" Then
                        showHtml &= "<span style=""color:#" & color & ";font-size:10pt;""><strong>Lender: </strong></span>"
                        showHtml &= "<span>Phone 2: " & .LENDPHONE2 & "</span><br>"
                    End If
                End If
            End If
            showHtml &= "<br>"

            ' The customer block follows the lender layout exactly: name line, then contact with
            ' optional email link, then up to two phones, each continuation line prefixed with the
            ' muted label.
            If .CUSTNAME = String.Empty Then
                showHtml &= "<span><strong>Customer: </strong>(Not Set)</span><br>"
            Else
                showHtml &= "<span><strong>Customer: </strong>" & .CUSTNAME & "</span><br>"
                If .CUSTCONTCT <> String.Empty Then
                    showHtml &= "<span style=""color:#" & color & ";font-size:10pt;""><strong>Customer: </strong></span>"
                    If .CUSTEMAIL <> String.Empty Then
                        showHtml &= "<span>" & .CUSTCONTCT & " <a style=""text-decoration:none;"" href=""#"">(" & .CUSTEMAIL & ")</a></span><br>"
                    Else
                        showHtml &= "<span>" & .CUSTCONTCT & "</span><br>"
                    End If
                    If .CUSTPHONE1 <> String.Empty AndAlso .CUSTPHONE1 <> "(___) ___-____" Then
                        showHtml &= "<span style=""color:#" & color & ";font-size:10pt;""><strong>Customer: </strong></span>"
                        showHtml &= "<span>Phone 1: " & .CUSTPHONE1 & "</span><br>"
                    End If
                    If .CUSTPHONE2 <> String.Empty AndAlso .CUSTPHONE2 <> "(___) ___-____" Then
                        showHtml &= "<span style=""color:#" & color & ";font-size:10pt;""><strong>Customer: </strong></span>"
                        showHtml &= "<span>Phone 2: " & .CUSTPHONE2 & "</span><br>"
                    End If
                End If
            End If
            showHtml &= "<br>"

            Dim uwCode As String = String.Empty
            ' The shown code combines up to three parts joined by " - ". For example, UWCODE ABC,
            ' UWSTUSE TX and UWAREA N give "ABC - TX - N". The area is appended only when UWSTUSE
            ' is set.
            If .UWCODE = String.Empty Then
                showHtml &= "<span><strong>Underwriter: </strong>(Not Set)</span><br>"
            Else
                uwCode = .UWCODE
                If .UWSTUSE <> String.Empty Then
                    uwCode &= " - " & .UWSTUSE
                    If .UWAREA <> String.Empty Then uwCode &= " - " & .UWAREA
                End If
                ' Underwriter codes are read from a folder whose path is the data path with
                ' "\DATA\" swapped for "\UNDERWRITERS\". Replace is case-sensitive, so a path that
                ' does not contain that exact text is used unchanged.
                Dim uwDal As New UwCodesDAL(_dataPath.Replace("\DATA\", "\UNDERWRITERS\"), _dbEngine)
                ' The name goes into the form field _uwName rather than a local, so it stays on
                ' the form after this call. It is only refreshed when UWCODE is non-empty.
                _uwName = uwDal.GetUwName(.UWCODE)
                showHtml &= "<span><strong>Underwriter: </strong>" & _uwName & " (" & uwCode & ")</span><br>"
            End If
            showHtml &= "<br>"

            If .RLT1NAME = String.Empty Then
                ' The broker span carries no <br> of its own. The <br> after the If ends the line
                ' in both cases.
                showHtml &= "<span><strong>Listing Broker: </strong>(Not Set)</span>"
            Else
                showHtml &= "<span><strong>Listing Broker: </strong>" & .RLT1NAME & "</span>"
            End If
            showHtml &= "<br>"

            If .REALTYAGT1 = String.Empty Then
                showHtml &= "<span><strong>Listing Agent: </strong>(Not Set)</span><br>"
            Else
                ' With an email, the address link directly follows the agent name with no space
                ' between them, unlike the lender and customer lines.
                If .RLT1EMAIL = String.Empty Then
                    showHtml &= "<span><strong>Listing Agent: </strong>" & .REALTYAGT1 & "</span><br>"
                Else
                    showHtml &= "<span><strong>Listing Agent: </strong>" & .REALTYAGT1 & "<a style=""text-decoration:none;"" href=""#"">(" & .RLT1EMAIL & ")</a></span><br>"
                End If
                If .RLT1PHONE1 <> String.Empty AndAlso .RLT1PHONE1 <> "(___) ___-____" Then
                    showHtml &= "<span style=""color:#" & color & ";font-size:10pt;""><strong>Listing Agent: </strong></span>"
                    showHtml &= "<span>Phone 1: " & .RLT1PHONE1 & "</span><br>"
                End If
                If .RLT1PHONE2 <> String.Empty AndAlso .RLT1PHONE2 <> "(___) ___-____" Then
                    showHtml &= "<span style=""color:#" & color & ";font-size:10pt;""><strong>Listing Agent: </strong></span>"
                    showHtml &= "<span>Phone 2: " & .RLT1PHONE2 & "</span><br>"
                End If
            End If
            showHtml &= "<br>"

            If .RLT2NAME = String.Empty Then
                showHtml &= "<span><strong>Selling Broker: </strong>(Not Set)</span>"
            Else
                showHtml &= "<span><strong>Selling Broker: </strong>" & .RLT2NAME & "</span>"
            End If
            showHtml &= "<br>"

            ' The selling agent section mirrors the listing agent one, using the RLT2 fields in
            ' place of RLT1.
            If .REALTYAGT2 = String.Empty Then
                showHtml &= "<span><strong>Selling Agent: </strong>(Not Set)</span><br>"
            Else
                If .RLT2EMAIL = String.Empty Then
                    showHtml &= "<span><strong>Selling Agent: </strong>" & .REALTYAGT2 & "</span><br>"
                Else
                    showHtml &= "<span><strong>Selling Agent: </strong>" & .REALTYAGT2 & "<a style=""text-decoration:none;"" href=""#"">(" & .RLT2EMAIL & ")</a></span><br>"
                End If
                If .RLT2PHONE1 <> String.Empty AndAlso .RLT2PHONE1 <> "(___) ___-____" Then
                    showHtml &= "<span style=""color:#" & color & ";font-size:10pt;""><strong>Selling Agent: </strong></span>"
                    showHtml &= "<span>Phone 1: " & .RLT2PHONE1 & "</span><br>"
                End If
                If .RLT2PHONE2 <> String.Empty AndAlso .RLT2PHONE2 <> "(___) ___-____" Then
                    showHtml &= "<span style=""color:#" & color & ";font-size:10pt;""><strong>Selling Agent: </strong></span>"
                    showHtml &= "<span>Phone 2: " & .RLT2PHONE2 & "</span><br>"
                End If
            End If
            showHtml &= "<br>"

            ' With no investor name, the whole investor block is skipped silently; there is no
            ' "(Not Set)" line as other parties have.
            If .INVTNAME <> String.Empty Then
                showHtml &= "<span><strong>Investor: </strong>" & .INVTNAME & "</span><br>"
                If .INVTCONTCT <> String.Empty Then
                    showHtml &= "<span style=""color:#" & color & ";font-size:10pt;""><strong>Investor: </strong></span>"
                    If .INVTEMAIL <> String.Empty Then
                        showHtml &= "<span>" & .INVTCONTCT & " <a style=""text-decoration:none;"" href=""#"">(" & .INVTEMAIL & ")</a></span><br>"
                    Else
                        showHtml &= "<span>" & .INVTCONTCT & "</span><br>"
                    End If
                    If .INVTPHONE1 <> String.Empty AndAlso .INVTPHONE1 <> "(___) ___-____" Then
                        showHtml &= "<span style=""color:#" & color & ";font-size:10pt;""><strong>Investor: </strong></span>"
                        showHtml &= "<span>Phone 1: " & .INVTPHONE1 & "</span><br>"
                    End If
                    If .INVTPHONE2 <> String.Empty AndAlso .INVTPHONE2 <> "(___) ___-____" Then
                        showHtml &= "<span style=""color:#" & color & ";font-size:10pt;""><strong>Investor: </strong></span>"
                        showHtml &= "<span>Phone 2: " & .INVTPHONE2 & "</span><br>"
                    End If
                End If
            End If

            showHtml &= "</html>"
            uxPlayersLabel.Text = showHtml
            uxPlayersLabel.TextAlignment = ContentAlignment.MiddleLeft
            uxPlayersLabel.TextAlignment = ContentAlignment.TopLeft

            ' The buyers and sellers labels get no TextAlignment calls here, unlike the first two
            ' labels.
            showHtml = "<html>"

            ' A single BsInfoDAL instance serves both the buyer ("B") and seller ("S") queries,
            ' keyed by myFile's FILENO.
            Dim bsDal As New BsInfoDAL(_dataPath, _dbEngine)

            'Buyers
            Dim buyers As List(Of BSINFO) = bsDal.GetRecord(.FILENO, "B")
            If buyers.Count > 0 Then
                For Each buyer As BSINFO In buyers
                    ' The number after "Buyer" is the record's BSORDER, not its position in the
                    ' list. If stored orders have gaps, the labels show those gaps.
                    showHtml &= "<span><strong>Buyer " & buyer.BSORDER.ToString & ": </strong>" & buyer.BSNAME & "</span>"
                    ' Only the first non-empty email is shown, checked in the order BSEMAIL1,
                    ' BSEMAIL2, BSEMAIL3.
                    If buyer.BSEMAIL1 <> String.Empty Then
                        showHtml &= "<span><a style=""text-decoration:none;"" href=""#"">(" & buyer.BSEMAIL1 & ")</a></span>"
                    ElseIf buyer.BSEMAIL2 <> String.Empty Then
                        showHtml &= "<span><a style=""text-decoration:none;"" href=""#"">(" & buyer.BSEMAIL2 & ")</a></span>"
                    ElseIf buyer.BSEMAIL3 <> String.Empty Then
                        showHtml &= "<span><a style=""text-decoration:none;"" href=""#"">(" & buyer.BSEMAIL3 & ")</a></span>"
                    End If
                    If buyer.BSSTREET <> String.Empty Then
                        ' The full street, city, state and zip line is used only when BSFOREIGN is
                        ' present and equals 0. When it is Nothing or any other value, only
                        ' BSSTREET is shown.
                        If buyer.BSFOREIGN IsNot Nothing AndAlso buyer.BSFOREIGN = 0 Then
                            showHtml &= "<br><span style=""color:#" & color & ";font-size:10pt;""><strong>Buyer " & buyer.BSORDER.ToString & ": </strong></span><span>" & buyer.BSSTREET & ", " & buyer.BSCITY & ", " & buyer.BSSTATE & "  " & buyer.BSZIP & "</span>"
                        Else
                            showHtml &= "<br><span style=""color:#" & color & ";font-size:10pt;""><strong>Buyer " & buyer.BSORDER.ToString & ": </strong></span><span>" & buyer.BSSTREET & "</span>"
                        End If
                    End If
                    If buyer.BSPHONE1 <> String.Empty AndAlso buyer.BSPHONE1 <> "(___) ___-____" Then
                        ' A stored phone type, when present, replaces the generic "Phone 1"
                        ' caption. Phones 2 and 3 follow the same rule with their own type fields.
                        If buyer.BSPHONE1TY <> String.Empty Then
                            showHtml &= "<br><span style=""color:#" & color & ";font-size:10pt;""><strong>Buyer " & buyer.BSORDER.ToString & ": </strong></span>"
                            showHtml &= "<span>" & buyer.BSPHONE1TY & ": " & buyer.BSPHONE1 & "</span>"
                        Else
                            showHtml &= "<br><span style=""color:#" & color & ";font-size:10pt;""><strong>Buyer " & buyer.BSORDER.ToString & ": </strong></span>"
                            showHtml &= "<span>Phone 1: " & buyer.BSPHONE1 & "</span>"
                        End If
                    End If
                    If buyer.BSPHONE2 <> String.Empty AndAlso buyer.BSPHONE2 <> "(___) ___-____" Then
                        If buyer.BSPHONE2TY <> String.Empty Then
                            showHtml &= "<br><span style=""color:#" & color & ";font-size:10pt;""><strong>Buyer " & buyer.BSORDER.ToString & ": </strong></span>"
                            showHtml &= "<span>" & buyer.BSPHONE2TY & ": " & buyer.BSPHONE2 & "</span>"
                        Else
                            showHtml &= "<br><span style=""color:#" & color & ";font-size:10pt;""><strong>Buyer " & buyer.BSORDER.ToString & ": </strong></span>"
                            showHtml &= "<span>Phone 2: " & buyer.BSPHONE2 & "</span>"
                        End If
                    End If
                    If buyer.BSPHONE3 <> String.Empty AndAlso buyer.BSPHONE3 <> "(___) ___-____" Then
                        If buyer.BSPHONE3TY <> String.Empty Then
                            showHtml &= "<br><span style=""color:#" & color & ";font-size:10pt;""><strong>Buyer " & buyer.BSORDER.ToString & ": </strong></span>"
                            showHtml &= "<span>" & buyer.BSPHONE3TY & ": " & buyer.BSPHONE3 & "</span>"
                        Else
                            showHtml &= "<br><span style=""color:#" & color & ";font-size:10pt;""><strong>Buyer " & buyer.BSORDER.ToString & ": </strong></span>"
                            showHtml &= "<span>Phone 3: " & buyer.BSPHONE3 & "</span>"
                        End If
                    End If
                    ' A blank gap follows each buyer whose BSORDER differs from the number of
                    ' buyers. With orders numbered 1 to n, this leaves no gap after the last
                    ' buyer.
                    If buyer.BSORDER <> buyers.Count Then
                        showHtml &= "<br><br>"
                    End If
                Next
                showHtml &= "<br>"
            Else
                ' An empty buyer list shows "No Buyers" instead of an empty label.
                showHtml &= "<br><span><strong>No Buyers</strong></span><br>"
            End If

            showHtml &= "</html>"
            uxBuyersLabel.Text = showHtml

            'Sellers
            showHtml = "<html>"
            ' The seller section is the buyer section with "S" records and "Seller" labels. A
            ' change to one of these loops usually needs the same change in the other.
            Dim sellers As List(Of BSINFO) = bsDal.GetRecord(.FILENO, "S")
            If sellers.Count > 0 Then
                For Each seller As BSINFO In sellers
                    showHtml &= "<span><strong>Seller " & seller.BSORDER.ToString & ": </strong>" & seller.BSNAME & "</span>"
                    If seller.BSEMAIL1 <> String.Empty Then
                        showHtml &= "<span><a style=""text-decoration:none;"" href=""#"">(" & seller.BSEMAIL1 & ")</a></span>"
                    ElseIf seller.BSEMAIL2 <> String.Empty Then
                        showHtml &= "<span><a style=""text-decoration:none;"" href=""#"">(" & seller.BSEMAIL2 & ")</a></span>"
                    ElseIf seller.BSEMAIL3 <> String.Empty Then
                        showHtml &= "<span><a style=""text-decoration:none;"" href=""#"">(" & seller.BSEMAIL3 & ")</a></span>"
                    End If
                    If seller.BSSTREET <> String.Empty Then
                        If seller.BSFOREIGN IsNot Nothing AndAlso seller.BSFOREIGN = 0 Then
                            showHtml &= "<br><span style=""color:#" & color & ";font-size:10pt;""><strong>Seller " & seller.BSORDER.ToString & ": </strong></span><span>" & seller.BSSTREET & ", " & seller.BSCITY & ", " & seller.BSSTATE & "  " & seller.BSZIP & "</span>"
                        Else
                            showHtml &= "<br><span style=""color:#" & color & ";font-size:10pt;""><strong>Seller " & seller.BSORDER.ToString & ": </strong></span><span>" & seller.BSSTREET & "</span>"
                        End If
                    End If
                    If seller.BSPHONE1 <> String.Empty AndAlso seller.BSPHONE1 <> "(___) ___-____" Then
                        If seller.BSPHONE1TY <> String.Empty Then
                            showHtml &= "<br><span style=""color:#" & color & ";font-size:10pt;""><strong>Seller " & seller.BSORDER.ToString & ": </strong></span>"
                            showHtml &= "<span>" & seller.BSPHONE1TY & ": " & seller.BSPHONE1 & "</span>"
                        Else
                            showHtml &= "<br><span style=""color:#" & color & ";font-size:10pt;""><strong>Seller " & seller.BSORDER.ToString & ": </strong></span>"
                            showHtml &= "<span>Phone 1: " & seller.BSPHONE1 & "</span>"
                        End If
                    End If
                    If seller.BSPHONE2 <> String.Empty AndAlso seller.BSPHONE2 <> "(___) ___-____" Then
                        If seller.BSPHONE2TY <> String.Empty Then
                            showHtml &= "<br><span style=""color:#" & color & ";font-size:10pt;""><strong>Seller " & seller.BSORDER.ToString & ": </strong></span>"
                            showHtml &= "<span>" & seller.BSPHONE2TY & ": " & seller.BSPHONE2 & "</span>"
                        Else
                            showHtml &= "<br><span style=""color:#" & color & ";font-size:10pt;""><strong>Seller " & seller.BSORDER.ToString & ": </strong></span>"
                            showHtml &= "<span>Phone 2: " & seller.BSPHONE2 & "</span>"
                        End If
                    End If
                    If seller.BSPHONE3 <> String.Empty AndAlso seller.BSPHONE3 <> "(___) ___-____" Then
                        If seller.BSPHONE3TY <> String.Empty Then
                            showHtml &= "<br><span style=""color:#" & color & ";font-size:10pt;""><strong>Seller " & seller.BSORDER.ToString & ": </strong></span>"
                            showHtml &= "<span>" & seller.BSPHONE3TY & ": " & seller.BSPHONE3 & "</span>"
                        Else
                            showHtml &= "<br><span style=""color:#" & color & ";font-size:10pt;""><strong>Seller " & seller.BSORDER.ToString & ": </strong></span>"
                            showHtml &= "<span>Phone 3: " & seller.BSPHONE3 & "</span>"
                        End If
                    End If
                    ' As with buyers, the gap is skipped only when BSORDER equals the number of
                    ' sellers, which is the last seller when orders run from 1 to n.
                    If seller.BSORDER <> sellers.Count Then
                        showHtml &= "<br><br>"
                    End If
                Next
                showHtml &= "<br>"
            Else
                showHtml &= "<br><span><strong>No Sellers</strong></span><br>"
            End If

            showHtml &= "</html>"
            uxSellersLabel.Text = showHtml

            'Properties
            showHtml = "<html>"
            ' Properties are fetched by the form's _fileNo, while buyers and sellers use myFile's
            ' FILENO.
            Dim properties As List(Of [PROPERTY]) = New PropertyDAL(_dataPath, _dbEngine).GetRecord(_fileNo)
            Dim propNum As Integer = 0
            ' Properties are numbered by position in the returned list, starting at 1, not by any
            ' stored order. Each entry reads street, city, state, two spaces, zip, then the county
            ' name followed by "County". An empty list leaves the label with just "<html></html>".
            For Each prop As [PROPERTY] In properties
                propNum += 1
                showHtml &= "<span><strong>Property " & propNum.ToString & ": </strong>" & prop.PROPSTREET & ", " & prop.PROPCITY & ", " & prop.PROPSTATE & "  " & prop.PROPZIP & ", " & prop.PROPCOUNTY & " County</span><br>"
                showHtml &= "<span><strong>Short Legal: </strong>" & prop.SHORTLEGAL & "</span>"
                ' Comparing the running count to the list size adds a gap between properties but
                ' none after the last one.
                If propNum <> properties.Count Then
                    showHtml &= "<br><br>"
                End If
            Next
            showHtml &= "</html>"
            uxPropertyLabel.Text = showHtml

        End With

    End Sub

End Class
