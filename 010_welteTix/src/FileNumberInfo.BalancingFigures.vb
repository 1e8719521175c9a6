' Works out the settlement balancing figures for the current file number and returns them in a
' ccTotals. Every settlement charge row for _fileNo is loaded once, then filtered into item-number
' ranges. The 700 to 1399 ranges add into buyercharges, sellercharges and totalcharges, using
' inclusion rules chosen by myFile.USENEWHUD. The 100, 200, 400 and 500 rows, together with the
' sales price, loan amount and assumption amount from myFile, then build the gross and total
' figures for each side. Order matters: buyercharges and sellercharges must be complete before
' section J and the seller totals read them, and the cash figures come last as differences.
Imports FileHelper
Imports Microsoft.VisualBasic.FileIO
Imports Newtonsoft.Json
Imports TXTextControl
Imports System.Web

Partial Public Class FileNumberInfo
    Inherits Telerik.WinControls.UI.RadForm
#Region "Balancing Figures"
    ''' <summary>
    ''' Uses the form's _dataPath, _dbEngine, _fileNo and myFile and changes none of them; the
    ''' result is built only in the local totals object, which is returned whether or not an error
    ''' occurred.
    ''' </summary>
    Public Function CalculateSettlementCharges() As ccTotals
        'IMPORTANT: Each entry of corresponding pairs should NEVER match
        ' If they match, the numbers reduce to zero and get filtered out

        Dim totals As ccTotals = Initialize_ccTotals()

        ' Any exception, including one from the data layer or from SingleOrDefault finding
        ' duplicate rows, ends the calculation early, and the totals gathered so far are still
        ' returned.
        Try
            ' All rows for the file are read once, and each section below filters this in-memory
            ' list instead of querying again.
            Dim setlRecs As List(Of ccLink.SETLCHRG) = New SetlChrgsDAL(_dataPath, _dbEngine).GetRecord(_fileNo)

            'Line 101 - Borrower's Side ONLY
            'SECTION A VARIANT
            Dim section As List(Of ccLink.SETLCHRG) = (From s In setlRecs
                                                       Where s.SITMNO >= 700 AndAlso s.SITMNO <= 799
                                                       Select s).ToList
            ' A USENEWHUD value other than 0 or 1 matches no Case, so the section adds nothing;
            ' the same holds in every section loop below.
            For Each setlrec In section
                Select Case myFile.USENEWHUD
                    ' With the old layout, every row not marked SITMPOC adds its buyer, seller and
                    ' total amounts; for example, a 701 row with buyer 100, seller 0 and total 100
                    ' adds 100 to buyercharges and 100 to totalcharges.
                    Case 0
                        If setlrec.SITMPOC <> True Then
                            ' Line 102
                            totals.buyercharges += setlrec.SITMBUYER
                            ' Line 103
                            totals.sellercharges += setlrec.SITMSELLER
                            ' Line 104 Summary
                            totals.totalcharges += setlrec.SITMTOTAL
                        End If

                    ' With the new layout, 703 is always left out, and 704 is left out when
                    ' MLSFEEPER is 2 or 3.
                    Case 1
                        If setlrec.SITMNO = 703 Then
                            ' This is a sample book page code
                        ElseIf setlrec.SITMNO = 704 Then
                            ' Used for ABSTRACT PREPARATION FEE
                            If myFile.MLSFEEPER = 2 OrElse myFile.MLSFEEPER = 3 Then
                            Else
                                ' 704 counts here only when MLSFEEPER is not 2 or 3 and the row
                                ' isn't SITMPOC.
                                If setlrec.SITMPOC <> True Then
                                    ' Line 102
                                    totals.buyercharges += setlrec.SITMBUYER
                                    ' Line 103
                                    totals.sellercharges += setlrec.SITMSELLER
                                    ' Line 104 Summary
                                    totals.totalcharges += setlrec.SITMTOTAL
                                End If
                            End If

                        Else
                            If setlrec.SITMPOC <> True Then
                                ' Line 102
                                totals.buyercharges += setlrec.SITMBUYER
                                ' Line 103
                                totals.sellercharges += setlrec.SITMSELLER
                                ' Line 104 Summary
                                totals.totalcharges += setlrec.SITMTOTAL
                            End If
                        End If

                End Select
            Next

            'Line 201
            'SECTION B
            section = (From s In setlRecs
                       Where s.SITMNO >= 800 AndAlso s.SITMNO <= 899
                       Select s).ToList

            ' Section B covers item numbers 800 to 899.
            For Each setlrec In section
                Select Case myFile.USENEWHUD
                    Case 0
                        If setlrec.SITMPOC <> True Then
                            ' Line 202
                            totals.buyercharges += setlrec.SITMBUYER
                            ' Line 203
                            totals.sellercharges += setlrec.SITMSELLER
                            ' Line 204 Summary
                            totals.totalcharges += setlrec.SITMTOTAL
                        End If
                    ' With the new layout, only rows with no SITMSUB count; VB string equality
                    ' treats Nothing as equal to String.Empty, so a Nothing SITMSUB also passes.
                    Case 1
                        If setlrec.SITMSUB = String.Empty Then
                            ' A SITMPOC row is still added when SITMPOCPAR is True, so under the
                            ' new layout only a POC row without that flag is dropped.
                            If setlrec.SITMPOC <> True Then
                                ' Line 202
                                totals.buyercharges += setlrec.SITMBUYER
                                ' Line 203
                                totals.sellercharges += setlrec.SITMSELLER
                                ' Line 204 Summary
                                totals.totalcharges += setlrec.SITMTOTAL
                            ElseIf setlrec.SITMPOCPAR = True Then
                                ' Line 202
                                totals.buyercharges += setlrec.SITMBUYER
                                ' Line 203
                                totals.sellercharges += setlrec.SITMSELLER
                                ' Line 204 Summary
                                totals.totalcharges += setlrec.SITMTOTAL
                            End If
                        End If
                End Select
            Next

            'Line 301
            'SECTION C
            section = (From s In setlRecs
                       Where s.SITMNO >= 900 AndAlso s.SITMNO <= 999
                       Select s).ToList
            ' Section C covers 900 to 999 and uses the same rules as section B.
            For Each setlrec In section
                Select Case myFile.USENEWHUD
                    Case 0
                        If setlrec.SITMPOC <> True Then
                            ' Line 302
                            totals.buyercharges += setlrec.SITMBUYER
                            ' Line 303
                            totals.sellercharges += setlrec.SITMSELLER
                            ' Line 304 Summary
                            totals.totalcharges += setlrec.SITMTOTAL
                        End If
                    Case 1
                        If setlrec.SITMSUB = String.Empty Then
                            If setlrec.SITMPOC <> True Then
                                ' Line 302
                                totals.buyercharges += setlrec.SITMBUYER
                                ' Line 303
                                totals.sellercharges += setlrec.SITMSELLER
                                ' Line 304 Summary
                                totals.totalcharges += setlrec.SITMTOTAL
                            ElseIf setlrec.SITMPOCPAR = True Then
                                ' Line 302
                                totals.buyercharges += setlrec.SITMBUYER
                                ' Line 303
                                totals.sellercharges += setlrec.SITMSELLER
                                ' Line 304 Summary
                                totals.totalcharges += setlrec.SITMTOTAL
                            End If
                        End If
                End Select
            Next

            'Line 401
            'SECTION D
            section = (From s In setlRecs
                       Where s.SITMNO >= 1000 AndAlso s.SITMNO <= 1099
                       Select s).ToList
            ' Section D covers 1000 to 1099.
            For Each setlrec In section
                Select Case myFile.USENEWHUD
                    Case 0
                        If setlrec.SITMPOC <> True Then
                            ' Line 402
                            totals.buyercharges += setlrec.SITMBUYER
                            ' Line 403
                            totals.sellercharges += setlrec.SITMSELLER
                            ' Line 404 Summary
                            totals.totalcharges += setlrec.SITMTOTAL
                        End If
                    Case 1
                        ' With the new layout, 1001 is the only row in this range that can count;
                        ' all other 1000-range rows add nothing.
                        If setlrec.SITMNO = 1001 Then
                            If setlrec.SITMPOC <> True Then
                                ' Line 402
                                totals.buyercharges += setlrec.SITMBUYER
                                ' Line 403
                                totals.sellercharges += setlrec.SITMSELLER
                                ' Line 404 Summary
                                totals.totalcharges += setlrec.SITMTOTAL
                            End If

                        End If
                End Select
            Next

            'Line 501
            'SECTION E
            section = (From s In setlRecs
                       Where s.SITMNO >= 1100 AndAlso s.SITMNO <= 1199
                       Select s).ToList
            ' Section E covers 1100 to 1199.
            For Each setlrec In section
                Select Case myFile.USENEWHUD
                    Case 0
                        If setlrec.SITMPOC <> True Then
                            ' Line 502
                            totals.buyercharges += setlrec.SITMBUYER
                            ' Line 503
                            totals.sellercharges += setlrec.SITMSELLER
                            ' Line 504 Summary
                            totals.totalcharges += setlrec.SITMTOTAL
                        End If
                    Case 1
                        ' 1101 counts only when it has no SITMSUB and isn't SITMPOC.
                        If setlrec.SITMNO = 1101 Then
                            If setlrec.SITMSUB = String.Empty Then
                                If setlrec.SITMPOC <> True Then
                                    ' Line 552
                                    totals.buyercharges += setlrec.SITMBUYER
                                    ' Line 553
                                    totals.sellercharges += setlrec.SITMSELLER
                                    ' Line 554
                                    totals.totalcharges += setlrec.SITMTOTAL
                                End If
                            End If
                        ElseIf setlrec.SITMNO = 1102 Then
                            ' 1102 adds only to the seller and total sums; for example, seller 50
                            ' and total 50 raise sellercharges and totalcharges by 50 and leave
                            ' buyercharges unchanged.
                            If setlrec.SITMPOC <> True Then
                                '  Line 553
                                totals.sellercharges += setlrec.SITMSELLER
                                ' Line 554
                                totals.totalcharges += setlrec.SITMTOTAL
                            End If
                        ElseIf setlrec.SITMNO >= 1104 AndAlso setlrec.SITMNO <= 1108 Then
                        Else
                            If setlrec.SITMPOC <> True Then
                                ' Line 502
                                totals.buyercharges += setlrec.SITMBUYER
                                ' Line 503
                                totals.sellercharges += setlrec.SITMSELLER
                                ' Line 504 Summary
                                totals.totalcharges += setlrec.SITMTOTAL
                            End If
                        End If
                End Select
            Next

            'Line 602
            'SECTION F
            section = (From s In setlRecs
                       Where s.SITMNO >= 1200 AndAlso s.SITMNO <= 1299
                       Select s).ToList
            ' Section F covers 1200 to 1299.
            For Each setlrec In section
                Select Case myFile.USENEWHUD
                    Case 0
                        If setlrec.SITMPOC <> True Then
                            ' Line 202
                            totals.buyercharges += setlrec.SITMBUYER
                            ' Line 203
                            totals.sellercharges += setlrec.SITMSELLER
                            ' Line 204 Summary
                            totals.totalcharges += setlrec.SITMTOTAL
                        End If
                    Case 1
                        ' 1201 and 1203 add to the buyer and total sums only, never to
                        ' sellercharges.
                        If setlrec.SITMNO = 1201 OrElse setlrec.SITMNO = 1203 Then
                            If setlrec.SITMPOC <> True Then
                                ' Line 602
                                totals.buyercharges += setlrec.SITMBUYER
                                ' Line 604 Summary
                                totals.totalcharges += setlrec.SITMTOTAL
                            End If
                        ElseIf setlrec.SITMNO = 1202 OrElse (setlrec.SITMNO >= 1204 AndAlso setlrec.SITMNO <= 1207) Then
                            ' 1202 and 1204 to 1207 add only to sellercharges; totalcharges is not
                            ' raised for them.
                            If setlrec.SITMPOC <> True Then
                                '  Line 603
                                totals.sellercharges += setlrec.SITMSELLER
                            End If
                        Else
                            ' For other rows in this range, a filled SITMAPPGFE limits the row to
                            ' its seller amount; an empty one adds all three amounts.
                            If setlrec.SITMAPPGFE = String.Empty Then
                                If setlrec.SITMPOC <> True Then
                                    ' Line 602
                                    totals.buyercharges += setlrec.SITMBUYER
                                    ' Line 603
                                    totals.sellercharges += setlrec.SITMSELLER
                                    ' Line 604 Summary
                                    totals.totalcharges += setlrec.SITMTOTAL
                                End If
                            Else
                                '  Line 603
                                If setlrec.SITMPOC <> True Then
                                    totals.sellercharges += setlrec.SITMSELLER
                                End If
                            End If
                        End If
                End Select
            Next
            'Line 701
            'SECTION G
            totals.borrowerSettlementCharges = totals.buyercharges
            ' The assignment just above records buyer charges through section F, so if no
            ' 1300-range row reassigns borrowerSettlementCharges, it keeps that value.
            section = (From s In setlRecs
                       Where s.SITMNO >= 1300 AndAlso s.SITMNO <= 1399
                       Select s).ToList
            For Each setlrec In section
                Select Case myFile.USENEWHUD
                    Case 0
                        If setlrec.SITMPOC <> True Then
                            ' Line 702
                            totals.buyercharges += setlrec.SITMBUYER
                            ' Line 703
                            totals.sellercharges += setlrec.SITMSELLER
                            ' Line 704 Summary
                            totals.totalcharges += setlrec.SITMTOTAL
                        End If
                        ' The running buyer total is recorded again when a 1301 or 1302 row is
                        ' reached, even a SITMPOC one, so the value depends on the order GetRecord
                        ' returns the rows.
                        Select Case setlrec.SITMNO
                            Case 1301, 1302
                                ' Lines 1301-1302
                                totals.borrowerSettlementCharges = totals.buyercharges
                            ' Non-POC rows from 1303 to 1399 also add their buyer amount to
                            ' borrowerPaymentsToOthers, on top of being added to buyercharges
                            ' above.
                            Case 1303 To 1399
                                If setlrec.SITMPOC <> True Then
                                    totals.borrowerPaymentsToOthers += setlrec.SITMBUYER
                                End If
                        End Select
                    ' With the new layout, 1301 always counts when not SITMPOC, other rows count
                    ' only when SITMGFE isn't True, and each added row refreshes
                    ' borrowerSettlementCharges to the running buyer total.
                    Case 1
                        Select Case setlrec.SITMNO
                            Case 1301
                                If setlrec.SITMPOC <> True Then
                                    ' Line 702
                                    totals.buyercharges += setlrec.SITMBUYER
                                    ' Line 703
                                    totals.sellercharges += setlrec.SITMSELLER
                                    ' Line 704 Summary
                                    totals.totalcharges += setlrec.SITMTOTAL
                                    totals.borrowerSettlementCharges = totals.buyercharges
                                End If
                            Case Else
                                If setlrec.SITMGFE <> True Then
                                    If setlrec.SITMPOC <> True Then
                                        ' Line 702
                                        totals.buyercharges += setlrec.SITMBUYER
                                        ' Line 703
                                        totals.sellercharges += setlrec.SITMSELLER
                                        ' Line 704 Summary
                                        totals.totalcharges += setlrec.SITMTOTAL
                                        totals.borrowerSettlementCharges = totals.buyercharges
                                    End If
                                End If
                        End Select
                End Select
            Next

            ' Both gross sides start from the sales price before the 100-range rows are added.
            totals.grossBuyer = myFile.SALESPRICE
            totals.grossSeller = myFile.SALESPRICE
            'Line 001
            'SECTION J
            section = (From s In setlRecs
                       Where s.SITMNO >= 100 AndAlso s.SITMNO <= 199
                       Select s).ToList
            For Each setlrec In section
                Select Case setlrec.SITMNO
                    ' 102 adds its total to both sides, and then adds all buyercharges to
                    ' grossBuyer; for example, a sales price of 200000, a 102 total of 0 and
                    ' buyercharges of 5000 give a grossBuyer of 205000. Without a 102 row, the
                    ' buyer charges never reach grossBuyer.
                    Case Is = 102
                        totals.grossBuyer += setlrec.SITMTOTAL
                        totals.grossSeller += setlrec.SITMTOTAL
                        ' 104 - loan amount
                        totals.grossBuyer += totals.buyercharges
                    ' 104 and 105 are buyer-side only and also count as payments to others.
                    Case 104, 105
                        totals.grossBuyer += setlrec.SITMTOTAL
                        totals.borrowerPaymentsToOthers += setlrec.SITMTOTAL
                    ' 106 and 107 raise both gross sides and the seller-paid items sum.
                    Case 106, 107
                        totals.grossBuyer += setlrec.SITMTOTAL
                        totals.grossSeller += setlrec.SITMTOTAL
                        totals.paidItemsBySeller += setlrec.SITMTOTAL
                    ' 108 also sets paidItemsLessChecks to the running paidItemsBySeller,
                    ' replacing whatever it held, so its value depends on which 106 to 119 rows
                    ' came before it in the list.
                    Case 108
                        totals.grossBuyer += setlrec.SITMTOTAL
                        totals.grossSeller += setlrec.SITMTOTAL
                        totals.paidItemsBySeller += setlrec.SITMTOTAL
                        totals.paidItemsLessChecks = totals.paidItemsBySeller
                    ' 109 to 119 always add to grossBuyer, borrowerPaymentsToOthers and
                    ' paidItemsBySeller.
                    Case 109 To 119
                        totals.grossBuyer += setlrec.SITMTOTAL
                        totals.borrowerPaymentsToOthers += setlrec.SITMTOTAL
                        ' A SITMPROCOD of "C" keeps the row out of grossSeller and
                        ' paidItemsLessChecks; for example, a 110 row of 300 coded "C" raises
                        ' grossBuyer by 300 but leaves grossSeller unchanged.
                        If setlrec.SITMPROCOD <> "C" Then
                            totals.grossSeller += setlrec.SITMTOTAL
                            totals.paidItemsLessChecks += setlrec.SITMTOTAL
                        End If
                        totals.paidItemsBySeller += setlrec.SITMTOTAL
                End Select
            Next

            'Line 101 - Seller's Side ONLY
            'SECTION D
            section = (From s In setlRecs
                       Where s.SITMNO >= 403 AndAlso s.SITMNO <= 405
                       Select s).ToList
            ' Rows 403 to 405 add only to the seller gross.
            For Each setlrec In section
                Select Case setlrec.SITMNO
                    Case 403, 404, 405
                        totals.grossSeller += setlrec.SITMTOTAL
                End Select
            Next
            'Line 803
            'SECTION I
            Dim setlrec_ As ccLink.SETLCHRG = (From s In setlRecs
                                               Where s.SITMNO = 201
                                               Select s).SingleOrDefault
            ' SingleOrDefault above gives Nothing when there is no 201 row, and throws when there
            ' are several, which sends control to the Catch with the later totals left unfilled.
            If setlrec_ IsNot Nothing Then
                totals.totalBuyer += setlrec_.SITMTOTAL
            End If

            'Line 901
            setlrec_ = (From s In setlRecs
                        Where s.SITMNO = 501
                        Select s).SingleOrDefault
            ' The 501 total begins the seller-side total, under the same single-row rule as 201.
            If setlrec_ IsNot Nothing Then
                totals.totalSeller += setlrec_.SITMTOTAL
            End If

            'Line 903
            If myFile.REVERSEMTG <> True Then
                ' The loan amount counts toward the buyer total unless REVERSEMTG is True.
                totals.totalBuyer += myFile.LOANAMOUNT
            End If
            ' sellercharges is final by now, since the seller side only adds to it up to section
            ' G.
            totals.totalSeller += totals.sellercharges
            ' Line 205
            setlrec_ = (From s In setlRecs
                        Where s.SITMNO = 203
                        Select s).SingleOrDefault
            ' When a 203 row exists, the file's ASMPAMOUNT is added to both sides, not the row's
            ' own total.
            If setlrec_ IsNot Nothing Then
                totals.totalBuyer += myFile.ASMPAMOUNT
                ' Line 505
                totals.totalSeller += myFile.ASMPAMOUNT
            End If
            '
            section = (From s In setlRecs
                       Where s.SITMNO >= 204 AndAlso s.SITMNO <= 219
                       Select s).ToList
            ' Rows 204 to 219 add to the buyer and seller totals according to the item number.
            For Each setlrec In section
                Select Case setlrec.SITMNO
                    ' 204 to 209 raise only the buyer total.
                    Case 204 To 209
                        totals.totalBuyer += setlrec.SITMTOTAL
                    Case 202
                    Case 203
                        totals.totalBuyer += myFile.ASMPAMOUNT
                        ' Line 506
                        totals.totalSeller += myFile.ASMPAMOUNT
                    ' 210 raises both totals and the unpaid seller items sum.
                    Case 210
                        totals.totalBuyer += setlrec.SITMTOTAL
                        ' Line 506
                        totals.totalSeller += setlrec.SITMTOTAL
                        ' Line 505
                        totals.unPaidItemsBySeller += setlrec.SITMTOTAL
                    ' 211 and 212 also set unPaidItemsLessChecks to the running
                    ' unPaidItemsBySeller, replacing its earlier value, so the result depends on
                    ' row order just as with 108.
                    Case 211, 212
                        totals.totalBuyer += setlrec.SITMTOTAL
                        ' Line 506
                        totals.totalSeller += setlrec.SITMTOTAL
                        ' Line 505
                        totals.unPaidItemsBySeller += setlrec.SITMTOTAL
                        ' Line 504
                        totals.unPaidItemsLessChecks = totals.unPaidItemsBySeller
                    ' A row from 213 to 219 coded "C" stays out of the buyer total and
                    ' unPaidItemsLessChecks, but still adds to the seller total and
                    ' unPaidItemsBySeller.
                    Case 213 To 219
                        If setlrec.SITMPROCOD <> "C" Then
                            totals.totalBuyer += setlrec.SITMTOTAL
                            ' Line 504
                            totals.unPaidItemsLessChecks += setlrec.SITMTOTAL
                        End If
                        ' Line 505
                        totals.unPaidItemsBySeller += setlrec.SITMTOTAL
                        ' Line 506
                        totals.totalSeller += setlrec.SITMTOTAL
                End Select
            Next

            ' Rows 504 to 509 add only to the seller total.
            section = (From s In setlRecs
                       Where s.SITMNO >= 504 AndAlso s.SITMNO <= 509
                       Select s).ToList
            For Each setlrec In section
                Select Case setlrec.SITMNO
                    Case 504 To 509
                        ' Line 506
                        totals.totalSeller += setlrec.SITMTOTAL
                End Select
            Next
            ' Line 303
            totals.cashFromToBorrower303 = totals.grossBuyer - totals.totalBuyer
            ' Line 603
            totals.cashToFromSeller603 = totals.grossSeller - totals.totalSeller

        Catch ex As Exception
            ' The error is only shown to the user with the method name and is not thrown again, so
            ' callers cannot tell partial totals from complete ones.
            MessageBox.Show("CalculateSettlementCharges" & vbCrLf & vbCrLf & ex.Message)
        End Try

        ' The cash figures set just before the Catch are gross minus total for each side; for
        ' example, a grossBuyer of 205000 and a totalBuyer of 180000 give a cashFromToBorrower303
        ' of 25000. If an exception occurred, both keep whatever Initialize_ccTotals gave them.
        Return totals

    End Function


#End Region

End Class
