''' <summary>
''' Module fields hold the working values of one calculation. The premium routines communicate
''' through Policy, MinimumPrem and Prem rather than parameters, so calls must not overlap.
''' </summary>
Module RemittanceCalculator
    Public remittanceRateFileName As String
    Public remittanceRateFileHeader As String
    Dim errorcode As Short
    Private Policy As Decimal
    Dim WhichPolicyUsed As Short
    Dim Remit As Decimal
    Dim StepRemit As Decimal
    Dim RateAppliedPct As Double
    Dim MortgageRemit, ownersRemit, MinimumPrem, MinimumMtgPrem As Decimal
    Dim ownReIssueRate, ownReIssuePrem, NoReIssueOwnersPrem As Decimal
    Dim DiscountPct As Single
    Dim MtgSubPrem, MtgPrem, BeforeDiscount As Decimal
    Dim StepPrem As Decimal
    Dim ageOwnersPrevPolicy As Short
    Dim SaveOwnersPolicy, SaveOwnersPrevPolicy As Decimal
    Dim Prem As Decimal
    Dim kStep As Short
    Dim Hundreds As Integer
    Dim NxtHundred As Integer
    Dim remitFileNo As Integer
    Dim sTableHeading As String
    Dim sFlagName As String
    Dim sFlagDesc As String

    ''' <summary>
    ''' The file is positional: each ReadLine takes the next line, so the order of reads here must
    ''' match the file line for line.
    ''' </summary>
    Public Sub ReadRemittanceRateFile(ByVal bForceRefresh As Boolean)
        Dim buf() As String
        Static lastRemittance As String
        errorcode = 0

        If bForceRefresh OrElse (lastRemittance <> remittanceRateFileName) Then
            ' The name is remembered before the existence check, so a missing file is not looked
            ' for again under the same name unless bForceRefresh is True.
            lastRemittance = remittanceRateFileName
            If System.IO.File.Exists(remittanceRateFileName) = False Then
                remittanceRateFileHeader = remittanceRateFileName & " Not Found..."
                errorcode = -1
                Exit Sub
            End If
            With FileInfo.Instance
                'clear out any existing remittance rate tables
                .remitCalc.Initalize(.remitCalc)
                Try
                    Using sr As New System.IO.StreamReader(remittanceRateFileName)
                        With FileInfo.Instance.remitCalc
                            remittanceRateFileHeader = sr.ReadLine       'remit table description
                            ' The second line is the flag that selects which layout the rest of
                            ' the file follows.
                            .RemitFlag = CShort(sr.ReadLine)          'remittance type flag
                            'Rules for consolidated files
                            '  Flags 5, 6 and 9 are based upon percent of premium with minimum remit
                            If .RemitFlag = 5 OrElse .RemitFlag = 6 OrElse .RemitFlag = 9 Then   'percent of premium
                                .MtgPercent = CDbl(sr.ReadLine)        ' loan percent of premium
                                .OwnPercent = CDbl(sr.ReadLine)        ' owners percent of premium
                                .MinimumRemit = CDec(sr.ReadLine)      'minimum remit
                            ElseIf .RemitFlag = 2 OrElse .RemitFlag = 3 Then     ' loan rates pass, owners rates pass , Ownership & loan policy when used note:  .remitflag=3 is a different way to calculate...
                                ' Each table header line is "count,roundup". The roundup is the
                                ' unit that policy amounts are rounded up to and the divisor of
                                ' the step rate, so it must be nonzero.
                                buf = sr.ReadLine.Split(",")                         'first buf(0) is Number of steps in Mtg Liability Table, second buf(1) is .MtgRatingRoundup
                                .NMtgRateSteps = CShort(buf(0))                  ' number of steps in mortgage rate calculation
                                .MtgRatingRoundUp = CInt(buf(1))
                                ' The array's upper bound is NMtgRateSteps, so it holds
                                ' NMtgRateSteps + 1 entries, and the loop below reads rows 0
                                ' through NMtgRateSteps. A step count of 3 therefore means four
                                ' table lines follow. Every table read in this routine follows the
                                ' same rule.
                                .MtgLiabilityTable = (New Decimal(.NMtgRateSteps) {}).ToList()
                                .MtgStepBasePrem = (New Decimal(.NMtgRateSteps) {}).ToList()
                                .MtgRateTable = (New Decimal(.NMtgRateSteps) {}).ToList()
                                For kStep = 0 To .NMtgRateSteps
                                    buf = sr.ReadLine.Split(",")
                                    .MtgLiabilityTable(kStep) = CDec(buf(0))         '. policy limit of rate step
                                    .MtgStepBasePrem(kStep) = CDec(buf(1))           '. total premium at base point of step rate 
                                    .MtgRateTable(kStep) = CDec(buf(2))              '. premium at base point, plus rating on the amount into the step
                                Next
                                'minimum mortgage remit is minimum mortgage premium
                                .MinimumMtgRemit = CDec(sr.ReadLine)           'minimum remit on a mtg policy
                                .MtgPercent = CDbl(sr.ReadLine)                 ' Mtg loan percent of premium

                                buf = sr.ReadLine.Split(",")
                                .NOwnRateSteps = CShort(buf(0))                ' number of steps in owners rate calculation
                                .OwnRatingRoundUp = CInt(buf(1))
                                .OwnLiabilityTable = (New Decimal(.NOwnRateSteps) {}).ToList()
                                .OwnStepBasePrem = (New Decimal(.NOwnRateSteps) {}).ToList()
                                .OwnRateTable = (New Decimal(.NOwnRateSteps) {}).ToList()
                                For kStep = 0 To .NOwnRateSteps
                                    Dim nextline = sr.ReadLine.Split(",")
                                    .OwnLiabilityTable(kStep) = CDec(nextline(0))
                                    .OwnStepBasePrem(kStep) = CDec(nextline(1))
                                    .OwnRateTable(kStep) = CDec(nextline(2))
                                Next
                                'minimum owners remit is minimum owners premium
                                .minimumOwnRemit = CDec(sr.ReadLine)            'minimum remit on an owners policy
                                .OwnPercent = CDbl(sr.ReadLine)                 ' owners loan percent of premium
                                ' A nonzero value reads a reissue rate table; zero reads a flat
                                ' reissue rate with year limits instead. CalcOwnersReissue
                                ' branches on the same flag.
                                .ReissueRateStepsFlag = CShort(sr.ReadLine)   'for 29 new rules, if 1 then new method
                                '****  Owner reissue rate steps
                                If .ReissueRateStepsFlag Then
                                    buf = sr.ReadLine.Split(",")
                                    .NReissueRateSteps = CShort(buf(0))
                                    .ReissueRatingRoundup = CInt(buf(1))
                                    .ReissueLiabilityTable = (New Decimal(.NReissueRateSteps) {}).ToList()
                                    .ReissueStepBasePrem = (New Decimal(.NReissueRateSteps) {}).ToList()
                                    .ReissueRateTable = (New Decimal(.NReissueRateSteps) {}).ToList()
                                    For kStep = 0 To .NReissueRateSteps
                                        buf = sr.ReadLine.Split(",")
                                        .ReissueLiabilityTable(kStep) = CDec(buf(0))
                                        .ReissueStepBasePrem(kStep) = CDec(buf(1))
                                        .ReissueRateTable(kStep) = CDec(buf(2))
                                    Next
                                Else
                                    '****Owners Reissue Rate - 0 means no reissue rate...standard for all files
                                    .OwnersReissueRate = CDec(sr.ReadLine)
                                    buf = sr.ReadLine.Split(",")
                                    .YearsCountOwnersReissue = CShort(buf(0))
                                    .MaxYearsOwnersReissue = CShort(buf(1))
                                    'mortgage reissue rate
                                    .mtgReIssueRate = CDec(sr.ReadLine)           'owners loan reissue rate
                                    buf = sr.ReadLine.Split(",")
                                    .YearsCountMtgReissue = CShort(buf(0))
                                    .MaxYearsMtgReissue = CShort(buf(1))
                                End If 'End of owners reissue
                                .SimultanIssue = CDec(sr.ReadLine)             ' simultaneous issue rate
                                'Mortgage Substitution
                                '    Mortgage Substitution flag (4) uses rate steps similar to building on another file.
                                .MtgSubstitutionTypeFlag = CShort(sr.ReadLine)
                                ' Flags 0 to 3 end with a discount line and a years line. Flag 1
                                ' first adds one line of four values, and flags 0 and 2 add a
                                ' year-discount table. Flag 4 reads a rate table instead. Any
                                ' other value reads no substitution lines, so the next line is
                                ' taken as ConstructLoanFlag.
                                If .MtgSubstitutionTypeFlag = 0 OrElse .MtgSubstitutionTypeFlag = 1 OrElse .MtgSubstitutionTypeFlag = 2 OrElse .MtgSubstitutionTypeFlag = 3 Then
                                    If .MtgSubstitutionTypeFlag = 1 Then
                                        buf = sr.ReadLine.Split(",")
                                        .MtgSubstitutionDiscount1 = CDbl(buf(0))
                                        .MtgSubstitutionBase1 = CDec(buf(1))
                                        .MtgSubstitutionDiscount2 = CDbl(buf(2))
                                        .MtgSubstitutionMinPrem = CDec(buf(3))
                                    End If
                                    If .MtgSubstitutionTypeFlag = 0 OrElse .MtgSubstitutionTypeFlag = 2 Then
                                        ' Here the count stands alone on its line, with no
                                        ' rounding value.
                                        .NMtgSubstitutionSteps = CShort(sr.ReadLine)   'Number of Mtg Sub steps for FLag (2) & (0)
                                        .MtgSubstitutionYears = (New Short(.NMtgSubstitutionSteps) {}).ToList()
                                        .MtgSubstitutionYearDiscount = (New Double(.NMtgSubstitutionSteps) {}).ToList()
                                        For kStep = 0 To .NMtgSubstitutionSteps
                                            buf = sr.ReadLine.Split(",")
                                            .MtgSubstitutionYears(kStep) = CShort(buf(0))
                                            .MtgSubstitutionYearDiscount(kStep) = CDbl(buf(1))
                                        Next
                                    End If
                                    .MtgSubstitutionDiscount = CDec(sr.ReadLine)           'Discount
                                    buf = sr.ReadLine.Split(",")
                                    .YearsCountMtgSubstitution = CShort(buf(0))
                                    .MaxYearsMtgSubstitution = CShort(buf(1))
                                ElseIf .MtgSubstitutionTypeFlag = 4 Then
                                    'Load Mortgage Subst rates, based on similar logic as building. factors.
                                    buf = sr.ReadLine.Split(",")
                                    .NMtgSubstitutionSteps = CShort(buf(0))
                                    .MtgSubstitutionRoundUp = CInt(buf(1))
                                    .MtgSubLiabilityTable = (New Decimal(.NMtgSubstitutionSteps) {}).ToList()
                                    .MtgSubStepBasePrem = (New Decimal(.NMtgSubstitutionSteps) {}).ToList()
                                    .MtgSubRateTable = (New Decimal(.NMtgSubstitutionSteps) {}).ToList()

                                    For kStep = 0 To .NMtgSubstitutionSteps
                                        buf = sr.ReadLine.Split(",")
                                        .MtgSubLiabilityTable(kStep) = CDec(buf(0))
                                        .MtgSubStepBasePrem(kStep) = CDec(buf(1))
                                        .MtgSubRateTable(kStep) = CDec(buf(2))
                                    Next
                                    .MtgSubstitutionDiscount = CDec(sr.ReadLine)          'Substitution Discount for flag 4
                                    buf = sr.ReadLine.Split(",")
                                    .YearsCountMtgSubstitution = CShort(buf(0))
                                    .MaxYearsMtgSubstitution = CShort(buf(1))
                                End If '2/25/2014 End FLA mortgage substitution modifications
                                .ConstructLoanFlag = 0        'initialize
                                .SecondMtgFlag = 0
                                'Begin Construction Loan
                                .ConstructLoanFlag = CShort(sr.ReadLine)  '0 if no construction loan here
                                If .ConstructLoanFlag Then
                                    buf = sr.ReadLine.Split(",")
                                    .NConstructRateSteps = CShort(buf(0))              'number of rate steps
                                    .ConstructRatingRoundUp = CDec(buf(1))             '. rate step round
                                    .ConstructLiabilityTable = (New Decimal(.NConstructRateSteps) {}).ToList()
                                    .ConstructStepBasePrem = (New Decimal(.NConstructRateSteps) {}).ToList()
                                    .ConstructRateTable = (New Decimal(.NConstructRateSteps) {}).ToList()
                                    For kStep = 0 To .NConstructRateSteps
                                        buf = sr.ReadLine.Split(",")
                                        .ConstructLiabilityTable(kStep) = CDec(buf(0))  '. policy limit of rate step
                                        .ConstructStepBasePrem(kStep) = CDec(buf(1))    '. total premium at base point of step rate 
                                        .ConstructRateTable(kStep) = CDec(buf(2))       '. premium at base point, plus rating on the amount into the step
                                    Next
                                End If     ' construction loan file
                                ' second mortgage is like a construction loan
                                .SecondMtgFlag = CShort(sr.ReadLine)        'is the second mtg file read
                                If .SecondMtgFlag Then
                                    buf = sr.ReadLine.Split(",")
                                    .NSecondRateSteps = CShort(buf(0))
                                    .SecondRatingRoundUp = CInt(buf(1))
                                    .SecondLiabilityTable = (New Decimal(.NSecondRateSteps) {}).ToList()
                                    .SecondStepBasePrem = (New Decimal(.NSecondRateSteps) {}).ToList()
                                    .SecondRateTable = (New Decimal(.NSecondRateSteps) {}).ToList()
                                    For kStep = 0 To .NSecondRateSteps
                                        buf = sr.ReadLine.Split(",")
                                        .SecondLiabilityTable(kStep) = CDec(buf(0))
                                        .SecondStepBasePrem(kStep) = CDec(buf(1))
                                        .SecondRateTable(kStep) = CDec(buf(2))
                                    Next
                                End If     ' second mortgage

                                .PremRoundUpDown = CShort(sr.ReadLine)         'round up or round down
                                .OwnLeaseMinPrem = CDec(sr.ReadLine)         'minimum owners lease premium
                                .TwoOwnerMinPrem = CDec(sr.ReadLine)          'minimum two owner premium
                                .MtgReissueMinPrem = CDec(sr.ReadLine)          'minimum mtg reissue premium
                                .OwnReissueMinPrem = CDec(sr.ReadLine)          'minimum owners reissue premium
                                .SubstLoanMinPrem = CDec(sr.ReadLine)          'minimum subst loan premium
                                .SecondMtgMinPrem = CDec(sr.ReadLine)           'minimum second mtg premium
                                .NonConventionalSI = CDec(sr.ReadLine)          'min remit for TelteNex only style
                                '****Flag to determine if std minimums apply to simul
                                .SIMinimumFlag = CShort(sr.ReadLine)    '0 = no minimums on simul, 1 = yes
                                .FlaStdRemitPct = CDbl(sr.ReadLine)
                            Else    'ALL ELSE
                                ' Every flag other than 2, 3, 5, 6 and 9 reads a single remittance
                                ' table followed by a minimum.
                                buf = sr.ReadLine.Split(",")
                                .nRemitRateSteps = CShort(buf(0))
                                .RemitRateRoundUp = CInt(buf(1))
                                .RemLiabilityTable = (New Decimal(.nRemitRateSteps) {}).ToList()
                                .RemStepBaseAmt = (New Decimal(.nRemitRateSteps) {}).ToList()
                                .RemRateTable = (New Decimal(.nRemitRateSteps) {}).ToList()
                                For kStep = 0 To .nRemitRateSteps
                                    buf = sr.ReadLine.Split(",")
                                    .RemLiabilityTable(kStep) = CDec(buf(0))          '.Policy limit of rate step
                                    .RemStepBaseAmt(kStep) = CDec(buf(1))             '.Total premium at base point of step rate
                                    .RemRateTable(kStep) = CDec(buf(2))               '.Premium at base point, plus rating on the amount into the step
                                Next
                                .MinimumRemit = CDec(sr.ReadLine)                '.Minimum remit
                            End If    '2/27/02  change for TelteNex
                        End With

                    End Using
                Catch e As Exception
                End Try


            End With
        End If
    End Sub

    Public Sub CalculateRemittance(ByRef ownersPolicy As Decimal _
        , ByRef mortgagePolicy As Decimal, ByRef ownersNet As Decimal _
        , ByRef mortgageNet As Decimal, ByRef ownersPrem As Decimal _
        , ByRef mortgagePrem As Decimal, ByRef NewHomeDiscCvg As Decimal _
        , ByRef NewHomeDiscPrem As Decimal, ByRef typeEstateCode As Short _
        , ByRef OwnersPrevPolicy As Decimal, ByRef mortgagePrevPolicy As Decimal _
        , ByRef ageLoanPrevPolicy As Short, ByRef UwRemitFile As String, ByRef RemitErrorCode As Short)

        'DUMMY used to fix old Function to make this work
        If ownersPolicy > 0 AndAlso ownersPolicy <= 1000000 Then
            ' Here the percent is a whole number scaled by 0.01: 70 on a 1,000 premium gives 700.
            ' A policy of zero or above 1,000,000 leaves the matching net as passed in.
            ownersNet = ownersPrem * FileInfo.Instance.UWRemittanceRates.dOwnerRemitPercent * 0.01
        End If
        If mortgagePolicy > 0 AndAlso mortgagePolicy <= 1000000 Then
            mortgageNet = mortgagePrem * FileInfo.Instance.UWRemittanceRates.dLoanRemitPercent * 0.01
        End If

    End Sub

    ''' <summary>
    ''' Loads the rate file if its name changed, then follows the rules chosen by RemitFlag: percent
    ''' of premium (5, 6, 9), the step-table rules (2, 3), or the single remittance table (all
    ''' others).
    ''' </summary>
    Public Sub hq(ByRef ownersPolicy As Decimal _
      , ByRef mortgagePolicy As Decimal, ByRef ownersNet As Decimal _
      , ByRef mortgageNet As Decimal, ByRef ownersPrem As Decimal _
      , ByRef mortgagePrem As Decimal, ByRef NewHomeDiscCvg As Decimal _
      , ByRef NewHomeDiscPrem As Decimal, ByRef typeEstateCode As Short _
      , ByRef OwnersPrevPolicy As Decimal, ByRef mortgagePrevPolicy As Decimal _
      , ByRef ageLoanPrevPolicy As Short, ByRef UwRemitFile As String, ByRef RemitErrorCode As Short)
        Dim bSpecialInstructions As Boolean
        ' Runtime errors do not reach the caller; execution resumes at the next statement, so a
        ' failing step leaves the outputs as far as they got.
        On Error Resume Next
        remittanceRateFileName = UwRemitFile
        ' The file is re-read only when its name differs from the previous call.
        ReadRemittanceRateFile(False)
        RemitErrorCode = 0
        bSpecialInstructions = False
        'when f.remitcalc.remitflag=5 it's a Maine special: loan & owners percent of premium
        'with possible .minimumremit (as Risk rate guide)
        With FileInfo.Instance.remitCalc
            If .RemitFlag = 5 OrElse .RemitFlag = 6 OrElse .RemitFlag = 9 Then        ' in all cases remittance is a percent of the premium
                If .RemitFlag = 6 And typeEstateCode = 7 Then .MtgPercent = Nothing     '6/2/2014 Remove mtg remit for Colorado refinance
                ' MtgPercent and OwnPercent are fractions applied directly, so 0.3 of a 1,000
                ' premium gives 300. Flags 5 and 6 stop after whole-dollar rounding; flag 9 also
                ' goes through ROUNDOL.
                mortgageNet = mortgagePrem * .MtgPercent
                Call PremiumCalc.rounding(mortgageNet)        'round to whole dollars
                ownersNet = ownersPrem * .OwnPercent
                Call PremiumCalc.rounding(ownersNet)
                If .RemitFlag = 5 OrElse .RemitFlag = 6 Then Exit Sub ' Done for Maine or Colorado otherwise same code for building on another file
                Call PremiumCalc.ROUNDOL(mortgageNet, 2)  'round to cents
                Call PremiumCalc.ROUNDOL(ownersNet, 2)
            ElseIf .RemitFlag = 2 OrElse .RemitFlag = 3 Then    'this sort has 2 different flags to run calculations...
                ' These are module fields shared across calls. Resetting them keeps a previous
                ' call's remit out of paths that skip their own calculation. When both policies
                ' are zero, the routine exits with both nets at zero.
                mortgageNet = Nothing
                ownersNet = Nothing
                MortgageRemit = Nothing
                ownersRemit = Nothing
                'Begin FLA rules
                If mortgagePolicy = 0 And ownersPolicy = 0 Then Exit Sub   ' no liability no premium
                'Handle calculation when no mortgage policy is issued and calculate owner remits
                If mortgagePolicy = 0 OrElse typeEstateCode = 7 Then   'refinance this doesn't apply
                    ' Refinance and no-mortgage cases skip the loan remit but set
                    ' bSpecialInstructions, so the owners remit is still computed below.
                    bSpecialInstructions = True
                    GoTo skipMtgRemit  'there was no double mortgage remittance
                ElseIf typeEstateCode = 13 Then
                    bSpecialInstructions = False : GoTo skipMtgRemit   'no remit stand area - no mtg remittance
                Else 'normal case
                    If mortgagePrevPolicy > 0 Then  'mtg substitution loan
                        ' An age of zero is treated as one year, and the change is written back to
                        ' the caller through ByRef.
                        If ageLoanPrevPolicy = 0 Then ageLoanPrevPolicy = 1
                        If .MtgSubstitutionTypeFlag = 1 Then ' two tier substitution discount, 9/2016 FL rules
                            ' Two-tier substitution. Take MtgSubstitutionBase1 100,000, a prior
                            ' loan of 150,000, a new loan of 200,000, Discount1 0.5, Discount2
                            ' 0.3, and mortgage premiums of 500, 700 and 900 at those amounts. The
                            ' first 100,000 gives 250, the tier up to 150,000 adds (700 - 500) ×
                            ' 0.3 = 60, and the new amount adds 900 - 700 = 200, so MortgageRemit
                            ' is 510.
                            Policy = mortgagePrevPolicy
                            If Policy > mortgagePolicy Then Policy = mortgagePolicy
                            If Policy > .MtgSubstitutionBase1 Then   'flag (1): first discount percentile to apply to mortgage premium then second percent to additional premium.
                                Policy = .MtgSubstitutionBase1    'Policy becomes previous threshhold starting point
                            End If
                            MinimumPrem = .MtgSubstitutionMinPrem
                            CalcMtgPremium()            'calc prem
                            MtgPrem = Prem
                            MtgSubPrem = Prem * .MtgSubstitutionDiscount1
                            Call PremiumCalc.rounding(MtgSubPrem)
                            If mortgagePrevPolicy > .MtgSubstitutionBase1 Then   'prev policy is higher than reduced substitution threshhold
                                Policy = mortgagePrevPolicy
                                If Policy > mortgagePolicy Then Policy = mortgagePolicy
                                MinimumPrem = .MtgSubstitutionMinPrem
                                CalcMtgPremium()
                                MtgSubPrem = MtgSubPrem + (Prem - MtgPrem) * .MtgSubstitutionDiscount2
                                Call PremiumCalc.rounding(MtgSubPrem)
                                MtgPrem = Prem
                            End If
                            Policy = mortgagePolicy
                            MinimumPrem = MinimumMtgPrem
                            CalcMtgPremium()
                            MortgageRemit = MtgSubPrem + (Prem - MtgPrem)
                            ' When the new loan is smaller than the prior one the increment would
                            ' be negative, so only the discounted prior premium counts.
                            If mortgagePolicy < mortgagePrevPolicy Then            'rare case when new policy is < prev policy after substitution
                                MortgageRemit = MtgSubPrem
                            End If
                            If MortgageRemit < .MtgSubstitutionMinPrem Then MortgageRemit = .MtgSubstitutionMinPrem
                            mortgageNet = .MtgPercent * MortgageRemit
                            ownersNet = .OwnPercent * ownersRemit
                            Call PremiumCalc.rounding(ownersNet)
                            Exit Sub
                        ElseIf .MtgSubstitutionTypeFlag = 2 Then  'substitution discount by years
                            If ageLoanPrevPolicy <= 0 Then
                                DiscountPct = .MtgSubstitutionDiscount
                            Else
                                ' The first step whose year limit reaches the age picks the
                                ' discount. With years 3, 5, 10 and discounts 0.6, 0.7, 0.8, an
                                ' age of 4 uses 0.7.
                                For kStep = 0 To .NMtgSubstitutionSteps
                                    If ageLoanPrevPolicy <= .MtgSubstitutionYears(kStep) Then
                                        DiscountPct = .MtgSubstitutionYearDiscount(kStep)
                                        Exit For
                                    End If
                                Next
                            End If
                            ' DiscountPct multiplies the prior premium, so 1 charges it in full.
                            ' Ages past MaxYearsMtgSubstitution or below zero lose the discount.
                            If ageLoanPrevPolicy > .MaxYearsMtgSubstitution Then DiscountPct = 1
                            If ageLoanPrevPolicy < 0 Then DiscountPct = 1
                        Else                                   'substitution discount only above the subst threshhold
                            DiscountPct = .MtgSubstitutionDiscount   'Discount does not change based on agePrevPolicy
                            ' Age limits apply only when YearsCountMtgSubstitution is nonzero.
                            If .YearsCountMtgSubstitution Then
                                If ageLoanPrevPolicy > .MaxYearsMtgSubstitution Then DiscountPct = 1
                                If ageLoanPrevPolicy < 0 Then DiscountPct = 1
                            End If
                        End If  '1/7/2011 end of Oregon changes for substitution discount
                        If mortgagePrevPolicy <= 0 Then errorcode = 1           'an error (not used)
                        Policy = mortgagePrevPolicy
                        If Policy > mortgagePolicy Then Policy = mortgagePolicy             '. use the smaller amount for rating
                        MinimumPrem = MinimumMtgPrem
                        ' Under flag 3 the discounted base comes from the owners table at the
                        ' smaller amount. MtgPrem, the amount subtracted later, comes from the
                        ' mortgage table at the full prior amount.
                        If .RemitFlag = 3 Then
                            CalcOwnersRemittance()                              'Mtg Substitution is based on 2/3 rule of the remittance calculation 10/28/2017
                            MtgSubPrem = Prem * DiscountPct                     'Alternatively we can calculate based on the mortgage calculation.
                            Call PremiumCalc.rounding(MtgSubPrem)               'round to whole dollars
                            Policy = mortgagePrevPolicy
                            CalcMtgPremium()
                            MtgPrem = Prem                                      'need for rerate below
                        Else                                                    'default calculation for mtg subst
                            CalcMtgPremium()                                    'already minimum
                            MtgPrem = Prem                                      'need for rerate below
                            MtgSubPrem = Prem * DiscountPct                     'Substitution Only Discount Formula
                            Call PremiumCalc.rounding(MtgSubPrem)               'round to whole dollars
                        End If
                        Policy = mortgagePolicy
                        MinimumPrem = MinimumMtgPrem
                        CalcMtgPremium()
                        ' Prior premium 700 with DiscountPct 0.6 gives 420, and a new premium of
                        ' 900 adds 200, so MortgageRemit is 620.
                        MortgageRemit = MtgSubPrem + (Prem - MtgPrem)  '. add difference in prem to discounted prior prem
                        If mortgagePolicy < mortgagePrevPolicy Then MortgageRemit = MtgSubPrem     'rare case where new policy is < prev policy
                        ' A positive SubstLoanMinPrem is the floor. Only when it is zero or
                        ' negative does MinimumMtgPrem serve as the floor instead.
                        If .SubstLoanMinPrem > MortgageRemit Then  '. remit should not be less than new minimum
                            MortgageRemit = .SubstLoanMinPrem
                        ElseIf .SubstLoanMinPrem <= 0 Then                 'added to rule, sometimes there is no min prem to apply vs .minimummtgremit
                            If MortgageRemit < MinimumMtgPrem Then MortgageRemit = MinimumMtgPrem 'The 2nd test is if substitution minimum & if  0 apply the current mortgage minimum if less than.
                        End If
                        mortgageNet = .MtgPercent * MortgageRemit        'From current rules there are no percentages applied to the substitution prem- just return one up the Rate Table.
                        ownersNet = .OwnPercent * ownersRemit
                        Call PremiumCalc.rounding(ownersNet)
                        Exit Sub         ' THERE was a mortgage substitution here so exit, no more remittance calculations.
                    Else    ' NO prev policy, new loan FL only new rules 29
                        Policy = mortgagePolicy
                        MinimumPrem = .MinimumMtgRemit
                        'CALC mortgage premium with basic Mtg Rates
                        CalcMtgPremium()
                        MortgageRemit = Prem
                        If typeEstateCode = 6 Then           'Second Owners simultaneous rate
                            MortgageRemit = MortgageRemit * FileInfo.Instance.premCalc.SecondOwnersSimulRate
                        ElseIf typeEstateCode = 5 Then       'Leasehold simultaneous rate
                            MortgageRemit = MortgageRemit * FileInfo.Instance.premCalc.LeaseHoldSimultaneousRate
                        End If
                        ' Setting bSpecialInstructions routes this new-loan path into the owners
                        ' calculation after skipMtgRemit.
                        bSpecialInstructions = True
                        If OwnersPrevPolicy Then   'Owners Reissurance occurred
                            ' ownersPolicy and OwnersPrevPolicy are the caller's ByRef variables
                            ' and are capped below before CalcOwnersReissue. The saved values are
                            ' restored afterwards so the caller gets its own amounts back.
                            SaveOwnersPolicy = ownersPolicy
                            SaveOwnersPrevPolicy = OwnersPrevPolicy
                            ' With no owners policy, the previous owners amount stands in. Both
                            ' amounts are then limited to the mortgage amount, so the reissue
                            ' credit never covers more than the loan.
                            If ownersPolicy <= 0 Then ownersPolicy = OwnersPrevPolicy
                            If ownersPolicy > mortgagePolicy Then ownersPolicy = mortgagePolicy
                            If OwnersPrevPolicy > mortgagePolicy Then OwnersPrevPolicy = mortgagePolicy

                            ' A zero minimum means neither ownReIssuePrem nor ownReIssueRate is
                            ' raised to a minimum before they are netted.
                            MinimumPrem = 0
                            CalcOwnersReissue(ownersPolicy, mortgagePolicy, typeEstateCode, OwnersPrevPolicy)
                            ownersPolicy = SaveOwnersPolicy
                            OwnersPrevPolicy = SaveOwnersPrevPolicy
                            ' The reissue rate replaces the full premium at the reissue amount.
                            ' With a mortgage remit of 1,000, ownReIssuePrem 600 and
                            ' ownReIssueRate 420, the result is 420 + 400 = 820, then floored at
                            ' MinimumMtgRemit.
                            MortgageRemit = ownReIssueRate + (MortgageRemit - ownReIssuePrem)    'this is the incremental premium approach or the term approach
                            If MortgageRemit < .MinimumMtgRemit Then MortgageRemit = .MinimumMtgRemit 'minimum remit for new mtg prem
                        End If
                    End If
                End If
skipMtgRemit:

                'done with mortgage calculations..now calculate owner remits
                '******************************end done with the mortgage calc and now do the owners remit calc
                If mortgagePolicy = 0 OrElse typeEstateCode = 7 OrElse bSpecialInstructions Then        'if there was no mortgage policy and that's how you get to the owners calc
                    If ownersPolicy = 0 Then GoTo skipOwnRemit
                    ' Flag 3 rates the owners policy on the mortgage table; other flags use the
                    ' owners table. Both routines read Policy and MinimumPrem and leave the result
                    ' in Prem.
                    Policy = ownersPolicy
                    MinimumPrem = .minimumOwnRemit
                    'to use consolidated rates, calc the premium based on mtg rates first (below)
                    'then calc owners perm and then deduct that from the combined
                    If .RemitFlag = 3 Then CalcMtgPremium()
                    If .RemitFlag <> 3 Then CalcOwnersRemittance()
                    ownersRemit = Prem
                    If OwnersPrevPolicy <> 0 Then         'owners reissue premium

                        ' The prior amount is capped at the new owners amount for rating, then
                        ' restored because it is the caller's ByRef variable.
                        SaveOwnersPrevPolicy = OwnersPrevPolicy
                        If OwnersPrevPolicy > ownersPolicy Then
                            OwnersPrevPolicy = ownersPolicy
                        End If
                        MinimumPrem = 0
                        CalcOwnersReissue(ownersPolicy, mortgagePolicy, typeEstateCode, OwnersPrevPolicy)
                        OwnersPrevPolicy = SaveOwnersPrevPolicy
                        ' A full owners remit of 1,200, ownReIssuePrem 800 and ownReIssueRate 560
                        ' give 960, floored at minimumOwnRemit.
                        ownersRemit = ownersRemit - ownReIssuePrem + ownReIssueRate
                        If ownersRemit < .minimumOwnRemit Then
                            ownersRemit = .minimumOwnRemit
                        End If
                    End If     '  owners reissue premium calc

                End If
skipOwnRemit:
                If ownersPolicy = 0 Then GoTo skipSIcalc   'if the new loan amount is zero there's NO Simultaneous Issue
                ' For estate codes 7 and 13, the loan remit is replaced by the flat SimultanIssue
                ' amount, scaled by FlaStdRemitPct under flag 3. Other codes keep the
                ' MortgageRemit already computed.
                If typeEstateCode = 7 OrElse typeEstateCode = 13 Then        ' refinance doesn't pay SI premium, No remit standard area we multiply by percent in a different routine
                    MortgageRemit = .SimultanIssue           'APPLY normal SI remit - changed for 29 rules
                    If .RemitFlag = 3 Then
                        MortgageRemit = MortgageRemit * .FlaStdRemitPct
                    End If
                    If typeEstateCode = 13 Then 'no remit standard area
                        ' Code 13 returns the simultaneous amount without applying MtgPercent, and
                        ' ownersNet stays zero.
                        mortgageNet = MortgageRemit  'in this case simultaneous rate (passed twice once for mort once for own). But no percent.
                        Exit Sub  ' we're done, no percent conversion on an Simul for FLA.
                    End If
                    ' normal full remittance
                    If mortgagePolicy > ownersPolicy Then   'if mortgage policy is higher then compare with owners remit
                        ' When the loan exceeds the owners policy, the mortgage-table premium on
                        ' the excess is added with no minimum. Owners 200,000 at 900 and mortgage
                        ' 250,000 at 1,050 add 150 to the simultaneous amount.
                        MinimumPrem = 0  '. use no minimum
                        Policy = ownersPolicy
                        CalcMtgPremium()     '. calculate the prem at the lowest policy limit
                        NoReIssueOwnersPrem = Prem
                        Policy = mortgagePolicy     '. set cc/o policy to total policy amount
                        CalcMtgPremium()
                        MortgageRemit = MortgageRemit + (Prem - NoReIssueOwnersPrem)  '. add difference in prems for cc/o
                    End If
                End If
' The new-home branch after Else runs only when NewHomeDiscPrem is positive, OwnersPrevPolicy is
' negative and mortgagePrevPolicy is zero or less. Everything else takes the plain percent split.
skipSIcalc:
                'FL new home 100% remittance goes back to company, Remit Calc 3/26/04
                If NewHomeDiscPrem <= 0 OrElse OwnersPrevPolicy >= 0 OrElse mortgagePrevPolicy > 0 Then
                    mortgageNet = .MtgPercent * MortgageRemit                  ' NET OF THE PERCENT
                    ownersNet = .OwnPercent * ownersRemit                      ' SHOULD NEVER BE A NET PERCENT to the owners, Just full remittance gets credited to the company
                    Call PremiumCalc.rounding(ownersNet)
                Else                                      'remit for new home premium discounts - it retains the full remittance
                    If typeEstateCode = 1 Then          'if short form the mortgage is affected
                        If mortgagePolicy <= 1000000 Then
                            MortgageRemit = mortgagePrem * .FlaStdRemitPct            'FLA STD REMITTANCE OF ORIGINAL
                        Else
                            mortgageNet = .MtgPercent * MortgageRemit                  ' NET OF THE PERCENT
                            ownersNet = .OwnPercent * ownersRemit                      ' SHOULD NEVER BE A NET PERCENT to the owners, Just full remittance gets credited to the company
                            Call PremiumCalc.rounding(ownersNet)                       'Round to whole dollars
                            Exit Sub
                        End If                    'original remittance amount on the additional premium over 1 million
                        'End of new 29 rules
                        Policy = mortgagePolicy
                        CalcMtgPremium()
                        BeforeDiscount = Prem                     'calculate the mortgage premium before NHDP
                        Policy = NewHomeDiscCvg            'Subtract new & old premium to get the remittance on the amount of the premium...
                        CalcMtgPremium()
                        MortgageRemit = BeforeDiscount - Prem     'This is remittance based on net premium (not including the discount portion...
                    End If
                    ' For estate codes 3 and 7, the owners remit is a straight fraction of
                    ' ownersPrem, e.g. 1,500 × 0.3 = 450. Above 1,000,000,
                    ' FlaRemitPctBeforeFirstOccupantDiscount is used when it is nonzero.
                    If typeEstateCode = 3 OrElse typeEstateCode = 7 Then     'refinance is not like original (type=1), it's 3 not 1.
                        If ownersPolicy <= 1000000 Then        'correct for owner premium discount over $ 1M 2/11/2011
                            ownersRemit = ownersPrem * .FlaStdRemitPct    'FLA Remittance in all cases according to the department (derived rates consolidated)NOT FOR NEW HOMES
                        ElseIf .FlaRemitPctBeforeFirstOccupantDiscount = 0 Then 'file which only files percent of premium under directive
                            ownersRemit = ownersPrem * .FlaStdRemitPct    'FLA Remittance in all cases according to the department (derived rates consolidated)NOT FOR NEW HOMES
                        Else                                                    'Consolidated approach...
                            ownersRemit = ownersPrem * .FlaRemitPctBeforeFirstOccupantDiscount  'Reassign remittance percent if owner is the first Occupant
                        End If
                    End If
                    mortgageNet = .MtgPercent * MortgageRemit                 'Net percent of the premium, same as the others
                    ownersNet = .OwnPercent * ownersRemit
                    Call PremiumCalc.rounding(ownersNet)
                End If  '10/28/2017 End of remittance update

            Else
                'The category for all other cases  LOC, OLC, MORT, etc...

                'Begin the other non FLA or non Maine cases:
                'If the new mortgage policy is greater than
                'or equal to the previous owners amount...

                If mortgagePolicy >= ownersPolicy Then
                    ' Only the larger of the two policies is rated, and the mortgage wins a tie.
                    ' The result goes into that policy's net only; the other net stays zero.
                    Policy = mortgagePolicy   '. then use the mortgage policy
                    WhichPolicyUsed = 1      ' flag used to determine mortgage...
                End If
                'or if the previous owners amount is greater...
                If ownersPolicy > mortgagePolicy Then
                    Policy = ownersPolicy    '. use the owners policy
                    WhichPolicyUsed = 2      ' flag used to determine owners...
                End If

                Remit = Nothing         ' initialize remittance
                mortgageNet = Nothing
                ownersNet = Nothing

                'If the policy used is zero, there's no premium to calculation
                If Policy <= 0 Then Exit Sub

                ' Hundreds is an Integer, so the Decimal quotient is rounded to the nearest whole
                ' number, halves to even, on assignment. The next test adds one unit only when
                ' that rounding went down. Together they round Policy up to the next multiple of
                ' RemitRateRoundUp: with 1,000, both 125,400 and 125,600 become 126,000, while
                ' 125,000 stays as it is. RemitRateRoundUp must be nonzero, and amounts beyond the
                ' Integer range overflow.
                Hundreds = Policy / .RemitRateRoundUp  'set multiple amount (upto amt)
                'if new multiplier is greater than the
                NxtHundred = 0
                If (Hundreds * .RemitRateRoundUp) < Policy Then NxtHundred = .RemitRateRoundUp
                'amount extended by the upper multiplier....
                Hundreds = (Hundreds * .RemitRateRoundUp) + NxtHundred

                'check for liability over the minimum ..any liability
                'below 1st step rate is covered in minimum
                kStep = 0
                ' At or below the first limit, Remit stays zero and the minimum below supplies the
                ' whole amount.
                If Hundreds > .RemLiabilityTable(0) Then
                    'set index where hundreds and rate

                    Dim x As Integer
                    x = 0
                    ' The search only works if the limits ascend. It stops at the first step whose
                    ' limit reaches Hundreds and takes the base and rate from the row below it.
                    For kStep = 1 To .nRemitRateSteps
                        If Hundreds > .RemLiabilityTable(kStep - 1) And Hundreds <= .RemLiabilityTable(kStep) Then
                            x = 1
                            Exit For
                        End If
                    Next
                    ' If no step brackets Hundreds, it lies above the last limit, and kStep = n +
                    ' 1 applies the last row's base and rate to everything above it. Worked
                    ' example with RoundUp 1,000 and a row of limit 100,000, base 400, rate 2.50:
                    ' Hundreds 126,000 gives (26,000 × 2.50) / 1,000 = 65, so Remit is 465.
                    If x = 0 Then kStep = (.nRemitRateSteps + 1)
                    'if new hundreds is greater than the last step it gets the last rate..

                    StepRemit = ((Hundreds - .RemLiabilityTable(kStep - 1)) * (.RemRateTable(kStep - 1))) / .RemitRateRoundUp
                    '     new remittance is the base rate + multiplier * step remittance
                    Remit = .RemStepBaseAmt(kStep - 1) + StepRemit
                End If

                If Remit < .MinimumRemit Then Remit = .MinimumRemit   'if remit is < than minimum then use minimum
                Call PremiumCalc.rounding(Remit)          'round to whole dollars
                'at this point Remit is a number

                'if the policy used above is two then it's the
                'owners premium to process
                If WhichPolicyUsed = 1 Then         ' mortgage
                    mortgageNet = Remit       'Arithmatic will be done in reconcile.
                End If
                If WhichPolicyUsed = 2 Then         ' owners
                    ownersNet = Remit     ' these numbers are displayed
                    Exit Sub
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Rates the module field Policy on the mortgage table and leaves the result in Prem, raised to
    ''' MinimumPrem. Callers set Policy and MinimumPrem first. A Policy of zero or less gives a Prem
    ''' of zero with no minimum. Hundreds, kStep and StepPrem are overwritten.
    ''' </summary>
    Private Sub CalcMtgPremium()
        With FileInfo.Instance.remitCalc
            Prem = Nothing
            If Policy > 0 Then
                Hundreds = Policy / .MtgRatingRoundUp
                NxtHundred = 0 'set upto amount
                If (Hundreds * .MtgRatingRoundUp) < Policy Then NxtHundred = .MtgRatingRoundUp  'if upto amt is less than policy add a NxtHundred
                Hundreds = (Hundreds * .MtgRatingRoundUp) + NxtHundred    'build Hundreds to the nearest .MtgRatingRoundUp
                kStep = 0

                If Hundreds > .MtgLiabilityTable(0) Then      'Hundreds greater than the table liability)
                    Dim x As Integer
                    x = 0                                        'we find last record before new period is > prev step
                    For kStep = 1 To .NMtgRateSteps                      'for each step in the table
                        If (Hundreds > .MtgLiabilityTable(kStep - 1)) And (Hundreds <= .MtgLiabilityTable(kStep)) Then
                            x = 1 : Exit For
                        End If
                    Next
                    If x = 0 Then kStep = (.NMtgRateSteps + 1)      'drops out at step+1
                    StepPrem = ((Hundreds - .MtgLiabilityTable(kStep - 1)) * (.MtgRateTable(kStep - 1))) / .MtgRatingRoundUp
                    Prem = .MtgStepBasePrem(kStep - 1) + StepPrem         'remittance shall be at least base plus in step % of premium
                End If
                If Prem < MinimumPrem Then Prem = MinimumPrem
            End If
        End With
    End Sub

    ''' <summary>
    ''' Same calculation as CalcMtgPremium, on the owners table.
    ''' </summary>
    Private Sub CalcOwnersRemittance()
        '  Policy must contain amount to 00 to work
        With FileInfo.Instance.remitCalc
            Prem = Nothing        'owners premium & minimum must be set before
            If Policy > 0 Then
                Hundreds = Policy / .OwnRatingRoundUp     'set upto amount
                NxtHundred = 0
                If (Hundreds * .OwnRatingRoundUp) < Policy Then NxtHundred = .OwnRatingRoundUp 'add one to upto amount
                Hundreds = (Hundreds * .OwnRatingRoundUp) + NxtHundred 'build to front of next bracket
                kStep = 0
                If Hundreds > .OwnLiabilityTable(0) Then      ' is policy amt greater than base
                    Dim x As Integer
                    x = 0
                    For kStep = 1 To .NOwnRateSteps                 'find range where step occurs
                        'if greater than last step & less than or = to this step in liability table
                        If (Hundreds > .OwnLiabilityTable(kStep - 1)) And (Hundreds <= .OwnLiabilityTable(kStep)) Then
                            x = 1 : Exit For
                        End If
                    Next
                    If x = 0 Then kStep = (.NOwnRateSteps + 1)      'set step to last of table if not found
                    ' rate base point + step point = base + (hundred-prev table)*(table rate)/(roundup)
                    StepPrem = ((Hundreds - .OwnLiabilityTable(kStep - 1)) * (.OwnRateTable(kStep - 1))) / .OwnRatingRoundUp   'find the table rate
                    Prem = .OwnStepBasePrem(kStep - 1) + StepPrem
                End If
                If Prem < MinimumPrem Then Prem = MinimumPrem
            End If
        End With
    End Sub

    ''' <summary>
    ''' Sets ownReIssueRate and ownReIssuePrem from OwnersPrevPolicy, and overwrites Policy and Prem
    ''' on the way.
    ''' </summary>
    Private Sub CalcOwnersReissue(ByRef ownersPolicy As Decimal, ByRef mortgagePolicy As Decimal, ByRef typeEstateCode As Short, ByRef OwnersPrevPolicy As Decimal)
        With FileInfo.Instance.remitCalc
            Policy = OwnersPrevPolicy           'previous policy amount is used for rating
            ownReIssueRate = Nothing
            ownReIssuePrem = Nothing
            ' Table path: the rate comes from the reissue table and the premium from the owners
            ' table, or the mortgage table under flag 3, at the same Policy. Both stay zero when
            ' the prior amount is at or below the first reissue limit.
            If .ReissueRateStepsFlag <> 0 Then        'there is a flag to convert to the new rate
                '****Table calcs for Owners Reissue

                If Policy > 0 Then
                    Hundreds = Policy / .ReissueRatingRoundup   'set upto amount
                    NxtHundred = 0
                    If (Hundreds * .ReissueRatingRoundup) < Policy Then NxtHundred = .ReissueRatingRoundup 'add one to upto amt
                    Hundreds = (Hundreds * .ReissueRatingRoundup) + NxtHundred 'build to the next bucket
                    kStep = 0
                    If Hundreds > .ReissueLiabilityTable(0) Then      ' is policy amt greater than base
                        Dim x As Integer
                        x = 0
                        For kStep = 1 To .NReissueRateSteps          'find range where step occurs
                            If (Hundreds > .ReissueLiabilityTable(kStep - 1)) And (Hundreds <= .ReissueLiabilityTable(kStep)) Then
                                x = 1 : Exit For
                            End If
                        Next
                        If x = 0 Then kStep = (.NReissueRateSteps + 1)  'set step to last of table
                        ' rate base point + step point = base + (hundred-prev table)*(table rate)/(roundup)
                        StepPrem = ((Hundreds - .ReissueLiabilityTable(kStep - 1)) * (.ReissueRateTable(kStep - 1))) / .ReissueRatingRoundup
                        ownReIssueRate = .ReissueStepBasePrem(kStep - 1) + StepPrem
                        Call PremiumCalc.rounding(ownReIssueRate)    'rate is rounded
                        'NOW THAT WE ALMOST HAVE THE REMITTANCE FORMULA... SPLIT THE PREMIUM

                        'then calc owners perm and then deduct that from the combined
                        If .RemitFlag = 3 Then CalcMtgPremium()
                        If .RemitFlag <> 3 Then CalcOwnersRemittance()
                        ownReIssuePrem = Prem       'store premium
                        Exit Sub
                    End If
                End If
            Else
                '****Owners Reissue Rate
                RateAppliedPct = CDbl(.OwnersReissueRate)
                ' Age limits apply only when YearsCountOwnersReissue is nonzero. A RateAppliedPct
                ' of 1 means no reduction.
                If .YearsCountOwnersReissue Then    '( 0 means no reissue rate)
                    If ageOwnersPrevPolicy > .MaxYearsOwnersReissue Then RateAppliedPct = 1  'over x years no reissue rate
                    If ageOwnersPrevPolicy < 0 Then RateAppliedPct = 1 'under 0 years do not recalc new rate
                End If
                ' Code 1 rates as a mortgage at the smaller of the prior and owners amounts. Other
                ' codes use the owners table at the smaller of the prior and mortgage amounts.
                If typeEstateCode = 1 Then      '. case where its a mortgage with ownership
                    If Policy > ownersPolicy Then Policy = ownersPolicy 'rate for smallest policy amount
                Else      'case where its a regular owners reissue rate
                    If Policy > mortgagePolicy Then Policy = mortgagePolicy
                End If
                If typeEstateCode <> 1 Then CalcOwnersRemittance()  ' if not an ownership mortgage
                If typeEstateCode = 1 Then CalcMtgPremium()     'recalc the ownership as a mortgage
                ownReIssuePrem = Prem           ' new premium
                ' A premium of 800 at an OwnersReissueRate of 0.7 gives 560.
                ownReIssueRate = Prem * RateAppliedPct

                Call PremiumCalc.rounding(ownReIssueRate)  '. rate is rounded for remit 
            End If 'NEW OWNER REISSUE RULES 29
        End With
    End Sub


End Module
