''' <summary>
''' Reads a line-ordered rate file into FileInfo.Instance.premCalc, then prices owner and mortgage
''' coverage amounts against the step tables it loaded. GetPremiumRateFile must succeed before
''' PremiumCalculator is used, because every calculation reads the lists, flags and minimums it
''' fills. PremiumCalculator zeroes the outputs, checks the estate code and dispatches to one
''' Statement routine per code. Those routines combine full premiums, reissue credits, substitution
''' and simultaneous-loan charges, and they end by passing their results through ExitPremCalcSub for
''' the new-home discount and whole-dollar rounding. The Calc routines take their input from the
''' module fields Policy and MinimumPrem and leave their answer in Prem, so a caller sets those
''' fields, calls, and reads Prem before the next call overwrites it.
''' </summary>
Module PremiumCalc
    ''' <summary>
    ''' Module-wide status checked by PremiumCalculator; while it holds -1, every calculation
    ''' returns at once with -1 as its error code.
    ''' </summary>
    Dim errorcode As Short = 0
    ''' <summary>
    ''' After a load this holds just the file's first line, which becomes the header. It is
    ''' recreated on each load.
    ''' </summary>
    Public RateFile As List(Of String)
    ''' <summary>
    ''' Full path of the rate file. It must be set before GetPremiumRateFile runs, which returns 53
    ''' when no file exists at this path.
    ''' </summary>
    Public premiumRateFileName As String
    ''' <summary>
    ''' Display text for the loaded file: the first line with any [Effective ...] block removed, or
    ''' a not-found or error message when loading fails.
    ''' </summary>
    Public premiumRateFileHeader As String
    Public premiumNotesFileName As String
    ''' <summary>
    ''' Working registers shared by the routines below. A caller puts the amount to price in Policy
    ''' and its floor in MinimumPrem, and the Calc routines leave the result in Prem.
    ''' SaveOwnersPolicy holds ownersPolicy while a reissue calculation clamps it. Discount holds an
    ''' extension discount as a fraction, so 25 becomes 0.25.
    ''' </summary>
    Dim SaveOwnersPolicy, Policy As Decimal, MinimumPrem, Discount, Prem As Decimal
    ''' <summary>
    ''' Copy of OwnersPrevPolicy taken before it is capped for a reissue call and written back once
    ''' that call returns.
    ''' </summary>
    Dim SaveOwnersPrevPolicy As Decimal
    ''' <summary>
    ''' Full owners premium before any reissue credit. It is kept so later steps can scale it or
    ''' take differences from it without the credit.
    ''' </summary>
    Dim NoReIssueOwnersPrem As Decimal
    Dim ReisuueRateStepsFlag As Short
    ''' <summary>
    ''' Intermediate amounts: the simultaneous-loan charge, the substitution multiplier, the
    ''' mortgage premium on the substituted amount and its discounted version, and the per-unit part
    ''' of a band lookup.
    ''' </summary>
    Dim SecondOwnersPrem, SLPWork, DiscountPct, MtgPrem, MtgSubPrem, StepPrem As Decimal
    ''' <summary>
    ''' Reissue multiplier chosen by CalcOwnersReissue. A value of 1 charges the full premium on the
    ''' reissued amount, so it gives no credit.
    ''' </summary>
    Dim RateAppliedPct As Double
    ''' <summary>
    ''' Full mortgage premium on the old loan amount in the refinance calculation.
    ''' </summary>
    Dim mortgagePrevPrem As Decimal
    ''' <summary>
    ''' A single loop index shared by the loader and by every table lookup, so one calculation must
    ''' finish before another starts.
    ''' </summary>
    Dim kStep As Short
    ''' <summary>
    ''' Liability rounded up to a whole number of a table's roundup units, plus the one-unit
    ''' increment added when the division fell short.
    ''' </summary>
    Dim Hundreds, NxtHundred As Integer
    Private premiumRateFileNo As Integer
    Private sTableHeading As String
    Private sFlagName As String
    Private sFlagDesc As String

    ''' <summary>
    ''' Loads the rate file into the shared settings, reading lines in a fixed order in which each
    ''' flag decides which optional blocks follow. It returns 53 when the file is absent. Otherwise
    ''' it returns 0, both when the load succeeds and when it fails part way. A failure shows only
    ''' as header text that starts with Error. A failed load can leave some settings already
    ''' replaced by the new file's values.
    ''' </summary>
    Public Function GetPremiumRateFile() As Short
        Dim premiumRateFileVersion As Short
        premiumRateFileVersion = 0
        Dim rateFileExists As Boolean

        Static filename As String
        filename = premiumRateFileName

        ' Cleared up front so the previous file's header and effective dates never survive an
        ' absent or failed load.
        premiumRateFileHeader = String.Empty
        FileInfo.Instance.premCalc.EffectiveFromDate = Nothing
        FileInfo.Instance.premCalc.EffectiveThruDate = Nothing
        rateFileExists = System.IO.File.Exists(premiumRateFileName)


        ' An absent file reports itself through the header and returns 53 before any table is
        ' touched.
        If Not rateFileExists Then
            premiumRateFileHeader = premiumRateFileName & " Not Found..."
            GetPremiumRateFile = 53
            Exit Function
        End If

        With FileInfo.Instance.premCalc

            Try
                ' Every value below is converted implicitly from text. A non-numeric field
                ' therefore throws, and a short file makes ReadLine return Nothing so the Split
                ' throws. Both cases land in the Catch.
                Using premiumRateStreamReader As New System.IO.StreamReader(premiumRateFileName)

                    ' Only the first line is kept in RateFile; every later line is parsed straight
                    ' into the settings.
                    RateFile = New List(Of String)
                    RateFile.Add(premiumRateStreamReader.ReadLine())

                    With FileInfo.Instance.premCalc
                        Dim arrStr() As String
                        ' The second line is "steps,roundup" for the mortgage table. A count of N
                        ' makes each list N+1 long, because a VB array bound is the last index, so
                        ' N+1 rows follow.
                        arrStr = premiumRateStreamReader.ReadLine().Split(",")
                        .NMtgRateSteps = arrStr(0)
                        .MtgRatingRoundUp = arrStr(1)
                        .MtgLiabilityTable = New Decimal(.NMtgRateSteps) {}.ToList()
                        .MtgStepBasePrem = New Decimal(.NMtgRateSteps) {}.ToList()
                        .MtgRateTable = New Decimal(.NMtgRateSteps) {}.ToList()

                        ' Each row is "liability,base premium,rate". The lookups take the base
                        ' premium as the price at that liability and the rate as the charge per
                        ' roundup unit above it, up to the next row's liability.
                        For kStep = 0 To .NMtgRateSteps
                            arrStr = premiumRateStreamReader.ReadLine().Split(",")
                            .MtgLiabilityTable(kStep) = arrStr(0)
                            .MtgStepBasePrem(kStep) = arrStr(1)
                            .MtgRateTable(kStep) = arrStr(2)
                        Next kStep

                        ' The owners table has the same layout as the mortgage table.
                        arrStr = premiumRateStreamReader.ReadLine().Split(",")
                        .NOwnRateSteps = arrStr(0)
                        .OwnRatingRoundUp = arrStr(1)
                        .OwnLiabilityTable = New Decimal(.NOwnRateSteps) {}.ToList()
                        .OwnStepBasePrem = New Decimal(.NOwnRateSteps) {}.ToList()
                        .OwnRateTable = New Decimal(.NOwnRateSteps) {}.ToList()

                        For kStep = 0 To .NOwnRateSteps
                            arrStr = premiumRateStreamReader.ReadLine().Split(",")
                            .OwnLiabilityTable(kStep) = arrStr(0)
                            .OwnStepBasePrem(kStep) = arrStr(1)
                            .OwnRateTable(kStep) = arrStr(2)
                        Next kStep

                        ' Reset here so that only a file steps value of 4 turns on the combined
                        ' reissue calculation below.
                        .ReissueRateCalcFlag = 0
                        'Slot 1 is just ReissueRateFlag E.G. 0,1 or 7
                        .ReissueRateStepsFlag = premiumRateStreamReader.ReadLine()
                        If .ReissueRateStepsFlag = 0 Then
                            'because we don't read in any values following this
                        ElseIf .ReissueRateStepsFlag = 5 Then
                            'doing steps by years
                            .NReissueRateSteps = premiumRateStreamReader.ReadLine()
                            ' Year-table rows are "age limit,multiplier". The count line just read
                            ' is the last index, so count+1 rows follow.
                            .ReissueYears = New Short(.NReissueRateSteps) {}.ToList()
                            .ReissueYearDiscount = New Double(.NReissueRateSteps) {}.ToList()

                            For kStep = 0 To .NReissueRateSteps
                                arrStr = premiumRateStreamReader.ReadLine().Split(",")
                                .ReissueYears(kStep) = arrStr(0)
                                .ReissueYearDiscount(kStep) = arrStr(1)
                            Next kStep

                        ElseIf .ReissueRateStepsFlag = 7 Then
                            ' Flag 7 puts two single-value lines ahead of a year table laid out
                            ' like flag 5's.
                            .Reiss7FirstCoverageBase = premiumRateStreamReader.ReadLine()
                            .Reiss7FirstCoveragePct = premiumRateStreamReader.ReadLine()
                            .NReissueRateSteps = premiumRateStreamReader.ReadLine()
                            .ReissueYears = New Short(.NReissueRateSteps) {}.ToList()
                            .ReissueYearDiscount = New Double(.NReissueRateSteps) {}.ToList()

                            For kStep = 0 To .NReissueRateSteps
                                arrStr = premiumRateStreamReader.ReadLine().Split(",")
                                .ReissueYears(kStep) = arrStr(0)
                                .ReissueYearDiscount(kStep) = arrStr(1)
                            Next kStep
                        ' A file value of 4 is stored as steps flag 2, so the six-column table
                        ' below is read. ReissueRateCalcFlag 1 makes the reissue routines price at
                        ' no less than the current amounts.
                        ElseIf .ReissueRateStepsFlag = 4 Then
                            If .ReissueRateStepsFlag = 3 OrElse .ReissueRateStepsFlag = 4 Then
                                .ReissueRateCalcFlag = 1
                                'flag an 1 here
                                .ReissueRateStepsFlag = 2
                                '2 is reiss rate table
                            End If
                        End If

                        'this table is the defaulted reissue table or the mortgage reissue table
                        arrStr = premiumRateStreamReader.ReadLine().Split(",")
                        ' The reissue step table is read whatever the flag; its header line is
                        ' "steps,roundup".
                        .NReissueRateSteps = arrStr(0)
                        .ReissueRatingRoundup = arrStr(1)
                        .ReissueLiabilityTable = New Decimal(.NReissueRateSteps) {}.ToList()
                        .ReissueStepBasePrem = New Decimal(.NReissueRateSteps) {}.ToList()
                        .ReissueRateTable = New Decimal(.NReissueRateSteps) {}.ToList()

                        ' The mortgage-reissue lists are allocated every time, so they exist even
                        ' when only three columns are read.
                        .ReissMtgLiabilityTable = New Decimal(.NReissueRateSteps) {}.ToList()
                        .ReissMtgStepBasePrem = New Decimal(.NReissueRateSteps) {}.ToList()
                        .ReissMtgRateTable = New Decimal(.NReissueRateSteps) {}.ToList()

                        ' Flags 2 and 6 carry six columns per row: the owners reissue triple, then
                        ' the mortgage reissue triple read by CalcReissOnMtgReissTable. Any other
                        ' flag carries three columns.
                        If (.ReissueRateStepsFlag = 2 Or .ReissueRateStepsFlag = 6) = False Then

                            For kStep = 0 To .NReissueRateSteps
                                arrStr = premiumRateStreamReader.ReadLine().Split(",")
                                .ReissueLiabilityTable(kStep) = arrStr(0)
                                .ReissueStepBasePrem(kStep) = arrStr(1)
                                .ReissueRateTable(kStep) = arrStr(2)
                            Next kStep

                        Else

                            For kStep = 0 To .NReissueRateSteps
                                arrStr = premiumRateStreamReader.ReadLine().Split(",")
                                .ReissueLiabilityTable(kStep) = arrStr(0)
                                .ReissueStepBasePrem(kStep) = arrStr(1)
                                .ReissueRateTable(kStep) = arrStr(2)
                                .ReissMtgLiabilityTable(kStep) = arrStr(3)
                                .ReissMtgStepBasePrem(kStep) = arrStr(4)
                                .ReissMtgRateTable(kStep) = arrStr(5)
                            Next kStep

                        End If
                        ' A fixed run of single-value lines: the minimums, the simultaneous-loan
                        ' charge, the leasehold and second-owner rates, and then the extension
                        ' type flag.
                        .MinimumMtgPrem = premiumRateStreamReader.ReadLine
                        .MinimumTSMtgPrem = premiumRateStreamReader.ReadLine
                        .MinimumOwnPrem = premiumRateStreamReader.ReadLine
                        .MinimumTSOwnPrem = premiumRateStreamReader.ReadLine
                        .SimultaneousLoanPremium = premiumRateStreamReader.ReadLine
                        .LeaseHoldSimultaneousRate = premiumRateStreamReader.ReadLine
                        .SecondOwnersSimulRate = premiumRateStreamReader.ReadLine
                        .MtgExtensionTypeFlag = premiumRateStreamReader.ReadLine

                        ' The extension table block is read only when the flag is nonzero and
                        ' below 2, as with 1. Any other value goes straight to the next line.
                        If Not (.MtgExtensionTypeFlag = 0 OrElse .MtgExtensionTypeFlag >= 2) Then
                            'This is nonzero to n so 1 to infin

                            .NMtgExtensionRateSteps = premiumRateStreamReader.ReadLine
                            .MtgExtensionRatingRoundUp = premiumRateStreamReader.ReadLine

                            .MtgExtensionLiabilityTable = New Decimal(.NMtgExtensionRateSteps) {}.ToList()
                            .MtgExtensionStepBasePrem = New Decimal(.NMtgExtensionRateSteps) {}.ToList()
                            .MtgExtensionRateTable = New Decimal(.NMtgExtensionRateSteps) {}.ToList()

                            For kStep = 0 To .NMtgExtensionRateSteps
                                arrStr = premiumRateStreamReader.ReadLine.Split(",")
                                .MtgExtensionLiabilityTable(kStep) = arrStr(0)
                                .MtgExtensionStepBasePrem(kStep) = arrStr(1)
                                .MtgExtensionRateTable(kStep) = arrStr(2)
                            Next kStep
                            .MtgExtensionMinimumPrem = premiumRateStreamReader.ReadLine
                        End If

                        ' Owners and mortgage reissue settings. Each rate line is followed by a
                        ' "count years,max years" line.
                        .MaxExtensionDiscount = premiumRateStreamReader.ReadLine
                        .OwnersReissueRate = premiumRateStreamReader.ReadLine
                        arrStr = premiumRateStreamReader.ReadLine.Split(",")
                        .YearsCountOwnersReissue = arrStr(0)
                        .MaxYearsOwnersReissue = arrStr(1)
                        .mtgReIssueRate = premiumRateStreamReader.ReadLine

                        arrStr = premiumRateStreamReader.ReadLine.Split(",")
                        .YearsCountMtgReissue = arrStr(0)
                        .MaxYearsMtgReissue = arrStr(1)
                        ' The substitution flag decides the layout. 2 and 5 read a year table, 4
                        ' reads a step table and three single lines, and 1 reads four single
                        ' lines.
                        .MtgSubstitutionTypeFlag = premiumRateStreamReader.ReadLine

                        If (.MtgSubstitutionTypeFlag = 2 OrElse .MtgSubstitutionTypeFlag = 5) Then
                            .NMtgSubstitutionSteps = premiumRateStreamReader.ReadLine
                            .MtgSubstitutionYears = New Short(.NMtgSubstitutionSteps) {}.ToList()
                            .MtgSubstitutionYearDiscount = New Double(.NMtgSubstitutionSteps) {}.ToList()

                            For kStep = 0 To .NMtgSubstitutionSteps
                                arrStr = premiumRateStreamReader.ReadLine().Split(",")
                                .MtgSubstitutionYears(kStep) = arrStr(0)
                                .MtgSubstitutionYearDiscount(kStep) = arrStr(1)
                            Next kStep
                        ElseIf .MtgSubstitutionTypeFlag = 4 Then
                            .NMtgSubstitutionSteps = premiumRateStreamReader.ReadLine()
                            .MtgSubstitutionRoundUp = premiumRateStreamReader.ReadLine()

                            .MtgSubLiabilityTable = New Decimal(.NMtgSubstitutionSteps) {}.ToList()
                            .MtgSubStepBasePrem = New Decimal(.NMtgSubstitutionSteps) {}.ToList()
                            .MtgSubRateTable = New Decimal(.NMtgSubstitutionSteps) {}.ToList()

                            For kStep = 0 To .NMtgSubstitutionSteps
                                arrStr = premiumRateStreamReader.ReadLine().Split(",")
                                .MtgSubLiabilityTable(kStep) = arrStr(0)
                                .MtgSubStepBasePrem(kStep) = arrStr(1)
                                .MtgSubRateTable(kStep) = arrStr(2)
                            Next kStep

                            .MtgSubstitutionDiscount = premiumRateStreamReader.ReadLine()
                            .YearsCountMtgSubstitution = premiumRateStreamReader.ReadLine()
                            .MaxYearsMtgSubstitution = premiumRateStreamReader.ReadLine()
                        ElseIf .MtgSubstitutionTypeFlag = 1 Then
                            .MtgSubstitutionDiscount1 = premiumRateStreamReader.ReadLine()
                            .MtgSubstitutionBase1 = premiumRateStreamReader.ReadLine()
                            .MtgSubstitutionDiscount2 = premiumRateStreamReader.ReadLine()
                            .MtgSubstitutionMinPrem = premiumRateStreamReader.ReadLine()
                        End If

                        ' Runs after the branch above, so for flags 1, 2 and 5 these two lines
                        ' follow that branch's own lines. Flags 0 and 3 read only these.
                        If New Short() {0, 1, 2, 3, 5}.ToList.Contains(.MtgSubstitutionTypeFlag) Then
                            .MtgSubstitutionDiscount = premiumRateStreamReader.ReadLine()
                            arrStr = premiumRateStreamReader.ReadLine.Split(",")
                            .YearsCountMtgSubstitution = arrStr(0)
                            .MaxYearsMtgSubstitution = arrStr(1)
                            'When MtgSubstitutionFlag=0 (Discount), ita is True. This is done for every other value of MtgSubstitutionFlag except 5
                        End If
                        ' Flag 5 reads a further step table, discount and years line, which
                        ' replace the discount and year limits read just above.
                        If .MtgSubstitutionTypeFlag = 5 Then
                            'This is an additional line in WI only special processing 
                            arrStr = premiumRateStreamReader.ReadLine.Split(",")
                            .NMtgSubstitutionSteps = arrStr(0)
                            .MtgSubstitutionRoundUp = arrStr(1)
                            .MtgSubLiabilityTable = New Decimal(.NMtgSubstitutionSteps) {}.ToList()
                            .MtgSubStepBasePrem = New Decimal(.NMtgSubstitutionSteps) {}.ToList()
                            .MtgSubRateTable = New Decimal(.NMtgSubstitutionSteps) {}.ToList()

                            For kStep = 0 To .NMtgSubstitutionSteps
                                arrStr = premiumRateStreamReader.ReadLine().Split(",")
                                .MtgSubLiabilityTable(kStep) = arrStr(0)
                                .MtgSubStepBasePrem(kStep) = arrStr(1)
                                .MtgSubRateTable(kStep) = arrStr(2)
                            Next kStep
                            .MtgSubstitutionDiscount = premiumRateStreamReader.ReadLine()
                            arrStr = premiumRateStreamReader.ReadLine.Split(",")
                            .YearsCountMtgSubstitution = arrStr(0)
                            .MaxYearsMtgSubstitution = arrStr(1)
                        End If

                        ' A zero flag means no construction table follows. Otherwise a
                        ' "steps,roundup" line and its rows follow.
                        .ConstructLoanFlag = premiumRateStreamReader.ReadLine()
                        If .ConstructLoanFlag = 0 Then
                        Else
                            arrStr = premiumRateStreamReader.ReadLine.Split(",")
                            .NConstructRateSteps = arrStr(0)
                            .ConstructRatingRoundUp = arrStr(1)
                            .ConstructLiabilityTable = New Decimal(.NConstructRateSteps) {}.ToList()
                            .ConstructStepBasePrem = New Decimal(.NConstructRateSteps) {}.ToList()
                            .ConstructRateTable = New Decimal(.NConstructRateSteps) {}.ToList()

                            For kStep = 0 To .NConstructRateSteps
                                arrStr = premiumRateStreamReader.ReadLine().Split(",")
                                .ConstructLiabilityTable(kStep) = arrStr(0)
                                .ConstructStepBasePrem(kStep) = arrStr(1)
                                .ConstructRateTable(kStep) = arrStr(2)
                            Next kStep
                        End If

                        ' The second-mortgage table follows on the same terms as the construction
                        ' table.
                        .SecondMtgFlag = premiumRateStreamReader.ReadLine()
                        If .SecondMtgFlag = 0 Then
                        Else
                            arrStr = premiumRateStreamReader.ReadLine.Split(",")
                            .NSecondRateSteps = arrStr(0)
                            .SecondRatingRoundUp = arrStr(1)
                            .SecondLiabilityTable = New Decimal(.NSecondRateSteps) {}.ToList()
                            .SecondStepBasePrem = New Decimal(.NSecondRateSteps) {}.ToList()
                            .SecondRateTable = New Decimal(.NSecondRateSteps) {}.ToList()

                            For kStep = 0 To .NSecondRateSteps
                                arrStr = premiumRateStreamReader.ReadLine().Split(",")
                                .SecondLiabilityTable(kStep) = arrStr(0)
                                .SecondStepBasePrem(kStep) = arrStr(1)
                                .SecondRateTable(kStep) = arrStr(2)
                            Next kStep
                        End If

                        ' More single-value lines. PremRoundUpDown selects the whole-dollar
                        ' rounding mode used by ExitPremCalcSub.
                        .PremRoundUpDown = premiumRateStreamReader.ReadLine
                        .OwnLeaseMinPrem = premiumRateStreamReader.ReadLine
                        .TwoOwnerMinPrem = premiumRateStreamReader.ReadLine
                        .MtgReissueMinPrem = premiumRateStreamReader.ReadLine
                        .OwnReissueMinPrem = premiumRateStreamReader.ReadLine
                        .SubstLoanMinPrem = premiumRateStreamReader.ReadLine
                        .SecondMtgMinPrem = premiumRateStreamReader.ReadLine
                        .NonConventionalSI = premiumRateStreamReader.ReadLine
                        .SIMinimumFlag = premiumRateStreamReader.ReadLine
                        .NewHomeMinPrem = premiumRateStreamReader.ReadLine

                        ' SIMinimumFlag 2 adds "min liability,max liability,charge" rows. The
                        ' simultaneous-loan lookups read only the max and charge columns.
                        If .SIMinimumFlag = 2 Then
                            .NSIPremiumRateSteps = premiumRateStreamReader.ReadLine
                            .SIPremiumMinLiabilityTable = New Decimal(.NSIPremiumRateSteps) {}.ToList()
                            .SIPremiumMaxLiabilityTable = New Decimal(.NSIPremiumRateSteps) {}.ToList()
                            .SIPremiumChargeTable = New Decimal(.NSIPremiumRateSteps) {}.ToList()

                            For kStep = 0 To .NSIPremiumRateSteps
                                arrStr = premiumRateStreamReader.ReadLine().Split(",")
                                .SIPremiumMinLiabilityTable(kStep) = arrStr(0)
                                .SIPremiumMaxLiabilityTable(kStep) = arrStr(1)
                                .SIPremiumChargeTable(kStep) = arrStr(2)
                            Next kStep
                        End If

                        .simultMinLoanPrem = premiumRateStreamReader.ReadLine
                        ' The refinance percentages and minimum are present only when the flag is
                        ' 1, the only value Statement1200 prices.
                        .RefinanceLoanFlag = premiumRateStreamReader.ReadLine

                        If .RefinanceLoanFlag = 1 Then
                            .RefinanceLoanPctBaseRate = premiumRateStreamReader.ReadLine
                            .RefinanceLoanPctNonBaseRate = premiumRateStreamReader.ReadLine
                            .RefinanceLoanMinPrem = premiumRateStreamReader.ReadLine
                        End If
                    End With
                End Using

                If RateFile.Count <= 0 Then
                    premiumRateFileHeader = premiumRateFileName & " Not Found..."
                    GetPremiumRateFile = 53
                    Exit Function
                Else
                    ' The header is the raw first line until ParsePremiumRatesEffectiveDates
                    ' strips the date block from it.
                    premiumRateFileHeader = RateFile(0)
                    ParsePremiumRatesEffectiveDates()
                End If


            Catch ex As Exception
                premiumRateFileVersion = 0
                ' Err carries the caught exception's number and message here. This text is the
                ' only report of the failure.
                premiumRateFileHeader = "Error " & CStr(Err.Number) & " - " & Err.Description

            End Try
        End With
        GetPremiumRateFile = premiumRateFileVersion

    End Function
    ''' <summary>
    ''' Public entry point. Every argument is ByRef, so the routines below can change inputs as
    ''' well: the extension discount is clamped, a zero ageLoanPrevPolicy becomes 1, and
    ''' mortgagePrevPolicy may be replaced. PremCalcErrorCode is 0 on success and -2 for an estate
    ''' code outside 1 to 13. A routine-specific code marks bad input while the calculation still
    ''' runs and returns a figure. An exception is shown in a message box instead of being passed
    ''' on.
    ''' </summary>
    Public Sub PremiumCalculator(ByRef ownersPrem As Decimal, ByRef mortgagePrem As Decimal, ByRef ownersPolicy As Decimal, ByRef mortgagePolicy As Decimal, ByRef typeEstateCode As Short, ByRef NewHomeDiscPrem As Decimal, ByRef ownReIssueRate As Decimal, ByRef ownReIssuePrem As Decimal, ByRef OwnersPrevPolicy As Decimal, ByRef ageOwnersPrevPolicy As Short, ByRef mtgReIssueRate As Decimal, ByRef mtgReIssuePrem As Decimal, ByRef mortgagePrevPolicy As Decimal, ByRef ageLoanPrevPolicy As Short, ByRef extensionPriorBalance As Decimal, ByRef extensionDiscount As Short, ByRef mortgageExcessPolicyPremium As Decimal, ByRef PremCalcErrorCode As Short)
        ' Outputs are cleared first, so an early exit returns zeros and a branch that never sets
        ' an output leaves it at zero.
        ownersPrem = 0
        mortgagePrem = 0
        ownReIssuePrem = 0
        mtgReIssuePrem = 0
        ownReIssueRate = 0
        mtgReIssueRate = 0

        If errorcode = -1 Then
            PremCalcErrorCode = errorcode
            Exit Sub
        End If

        ' Only codes 1 to 13 have a routine. Any other code returns -2 with every premium at zero.
        If typeEstateCode <= 0 Or typeEstateCode > 13 Then
            PremCalcErrorCode = -2
            Exit Sub
        End If

        Try
            With FileInfo.Instance.premCalc
                ' The clamp is written back to the caller's variable. CShort rounds any fraction
                ' in the maximum.
                If extensionDiscount > .MaxExtensionDiscount Then extensionDiscount = CShort(.MaxExtensionDiscount)
                PremCalcErrorCode = 0

                ' Each code from 1 to 13 maps to one Statement routine. They all take the same
                ' argument list, so they can hand a case on to one another.
                Select Case typeEstateCode
                    Case Is < 0
                        Throw New Exception("unknown typeestateCode")
                    Case 1
                        Statement100(ownersPrem, mortgagePrem, ownersPolicy, mortgagePolicy, typeEstateCode, NewHomeDiscPrem, ownReIssueRate, ownReIssuePrem, OwnersPrevPolicy, ageOwnersPrevPolicy, mtgReIssueRate, mtgReIssuePrem, mortgagePrevPolicy, ageLoanPrevPolicy, extensionPriorBalance, extensionDiscount, mortgageExcessPolicyPremium, PremCalcErrorCode)
                    Case 2
                        Statement200(ownersPrem, mortgagePrem, ownersPolicy, mortgagePolicy, typeEstateCode, NewHomeDiscPrem, ownReIssueRate, ownReIssuePrem, OwnersPrevPolicy, ageOwnersPrevPolicy, mtgReIssueRate, mtgReIssuePrem, mortgagePrevPolicy, ageLoanPrevPolicy, extensionPriorBalance, extensionDiscount, mortgageExcessPolicyPremium, PremCalcErrorCode)
                    Case 3
                        Statement300(ownersPrem, mortgagePrem, ownersPolicy, mortgagePolicy, typeEstateCode, NewHomeDiscPrem, ownReIssueRate, ownReIssuePrem, OwnersPrevPolicy, ageOwnersPrevPolicy, mtgReIssueRate, mtgReIssuePrem, mortgagePrevPolicy, ageLoanPrevPolicy, extensionPriorBalance, extensionDiscount, mortgageExcessPolicyPremium, PremCalcErrorCode)
                    Case 4
                        Statement400(ownersPrem, mortgagePrem, ownersPolicy, mortgagePolicy, typeEstateCode, NewHomeDiscPrem, ownReIssueRate, ownReIssuePrem, OwnersPrevPolicy, ageOwnersPrevPolicy, mtgReIssueRate, mtgReIssuePrem, mortgagePrevPolicy, ageLoanPrevPolicy, extensionPriorBalance, extensionDiscount, mortgageExcessPolicyPremium, PremCalcErrorCode)
                    Case 5
                        Statement500(ownersPrem, mortgagePrem, ownersPolicy, mortgagePolicy, typeEstateCode, NewHomeDiscPrem, ownReIssueRate, ownReIssuePrem, OwnersPrevPolicy, ageOwnersPrevPolicy, mtgReIssueRate, mtgReIssuePrem, mortgagePrevPolicy, ageLoanPrevPolicy, extensionPriorBalance, extensionDiscount, mortgageExcessPolicyPremium, PremCalcErrorCode)
                    Case 6
                        Statement600(ownersPrem, mortgagePrem, ownersPolicy, mortgagePolicy, typeEstateCode, NewHomeDiscPrem, ownReIssueRate, ownReIssuePrem, OwnersPrevPolicy, ageOwnersPrevPolicy, mtgReIssueRate, mtgReIssuePrem, mortgagePrevPolicy, ageLoanPrevPolicy, extensionPriorBalance, extensionDiscount, mortgageExcessPolicyPremium, PremCalcErrorCode)
                    Case 7
                        Statement700(ownersPrem, mortgagePrem, ownersPolicy, mortgagePolicy, typeEstateCode, NewHomeDiscPrem, ownReIssueRate, ownReIssuePrem, OwnersPrevPolicy, ageOwnersPrevPolicy, mtgReIssueRate, mtgReIssuePrem, mortgagePrevPolicy, ageLoanPrevPolicy, extensionPriorBalance, extensionDiscount, mortgageExcessPolicyPremium, PremCalcErrorCode)
                    Case 8
                        Statement800(ownersPrem, mortgagePrem, ownersPolicy, mortgagePolicy, typeEstateCode, NewHomeDiscPrem, ownReIssueRate, ownReIssuePrem, OwnersPrevPolicy, ageOwnersPrevPolicy, mtgReIssueRate, mtgReIssuePrem, mortgagePrevPolicy, ageLoanPrevPolicy, extensionPriorBalance, extensionDiscount, mortgageExcessPolicyPremium, PremCalcErrorCode)
                    Case 9
                        Statement900(ownersPrem, mortgagePrem, ownersPolicy, mortgagePolicy, typeEstateCode, NewHomeDiscPrem, ownReIssueRate, ownReIssuePrem, OwnersPrevPolicy, ageOwnersPrevPolicy, mtgReIssueRate, mtgReIssuePrem, mortgagePrevPolicy, ageLoanPrevPolicy, extensionPriorBalance, extensionDiscount, mortgageExcessPolicyPremium, PremCalcErrorCode)
                    Case 10
                        Statement1000(ownersPrem, mortgagePrem, ownersPolicy, mortgagePolicy, typeEstateCode, NewHomeDiscPrem, ownReIssueRate, ownReIssuePrem, OwnersPrevPolicy, ageOwnersPrevPolicy, mtgReIssueRate, mtgReIssuePrem, mortgagePrevPolicy, ageLoanPrevPolicy, extensionPriorBalance, extensionDiscount, mortgageExcessPolicyPremium, PremCalcErrorCode)
                    Case 11
                        Statement1100(ownersPrem, mortgagePrem, ownersPolicy, mortgagePolicy, typeEstateCode, NewHomeDiscPrem, ownReIssueRate, ownReIssuePrem, OwnersPrevPolicy, ageOwnersPrevPolicy, mtgReIssueRate, mtgReIssuePrem, mortgagePrevPolicy, ageLoanPrevPolicy, extensionPriorBalance, extensionDiscount, mortgageExcessPolicyPremium, PremCalcErrorCode)
                    Case 12
                        Statement1200(ownersPrem, mortgagePrem, ownersPolicy, mortgagePolicy, typeEstateCode, NewHomeDiscPrem, ownReIssueRate, ownReIssuePrem, OwnersPrevPolicy, ageOwnersPrevPolicy, mtgReIssueRate, mtgReIssuePrem, mortgagePrevPolicy, ageLoanPrevPolicy, extensionPriorBalance, extensionDiscount, mortgageExcessPolicyPremium, PremCalcErrorCode)
                    Case 13
                        Statement1300(ownersPrem, mortgagePrem, ownersPolicy, mortgagePolicy, typeEstateCode, NewHomeDiscPrem, ownReIssueRate, ownReIssuePrem, OwnersPrevPolicy, ageOwnersPrevPolicy, mtgReIssueRate, mtgReIssuePrem, mortgagePrevPolicy, ageLoanPrevPolicy, extensionPriorBalance, extensionDiscount, mortgageExcessPolicyPremium, PremCalcErrorCode)
                End Select
            End With
        Catch ex As Exception
            ' The message shows the exception text and stack trace. The outputs keep whatever was
            ' set before the failure.
            MsgBox(ex.Message & ex.StackTrace.ToString())
        End Try
    End Sub
    ''' <summary>
    ''' Splits an "[Effective A thru B]" tag off the header and stores A and B as dates. Quotes are
    ''' dropped from the whole header first, then everything from "[Effective" to the end is
    ''' removed. A single date sets only the from-date. A date that cannot be converted ends the
    ''' parse silently; by then the header is already stripped and any date stored earlier stays.
    ''' </summary>
    Private Sub ParsePremiumRatesEffectiveDates()
        Try
            If premiumRateFileHeader.Contains("[Effective") AndAlso (premiumRateFileHeader.Contains("]")) Then
                premiumRateFileHeader = premiumRateFileHeader.Replace("""", "")
                Dim sEffectiveDates As String = premiumRateFileHeader.Substring(premiumRateFileHeader.IndexOf("[Effective"))
                premiumRateFileHeader = premiumRateFileHeader.Replace(sEffectiveDates, "")
                ' "[Effective A thru B]" becomes "A , B" and splits into two parts; without "thru"
                ' there is one part. Three or more parts set no date.
                Dim dates As String() = sEffectiveDates.Replace("[Effective ", "").Replace("]", "").Replace("thru", ",").Split(",")
                With FileInfo.Instance.premCalc
                    If dates.Count = 1 Then
                        .EffectiveFromDate = Convert.ToDateTime(dates(0).Trim)
                    ElseIf dates.Count = 2 Then
                        .EffectiveFromDate = Convert.ToDateTime(dates(0).Trim)
                        .EffectiveThruDate = Convert.ToDateTime(dates(1).Trim)
                    End If
                End With

            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Estate code 1, mortgage pricing. With no previous mortgage, it charges the full
    ''' mortgage-table premium, adjusts it for an extension of a prior balance, and then credits a
    ''' previous owners policy as a reissue. With a previous mortgage, the whole case goes to
    ''' Statement800 as a substitution.
    ''' </summary>
    Private Sub Statement100(ByRef ownersPrem As Decimal, ByRef mortgagePrem As Decimal, ByRef ownersPolicy As Decimal, ByRef mortgagePolicy As Decimal, ByRef typeEstateCode As Short, ByRef NewHomeDiscPrem As Decimal, ByRef ownReIssueRate As Decimal, ByRef ownReIssuePrem As Decimal, ByRef OwnersPrevPolicy As Decimal, ByRef ageOwnersPrevPolicy As Short, ByRef mtgReIssueRate As Decimal, ByRef mtgReIssuePrem As Decimal, ByRef mortgagePrevPolicy As Decimal, ByRef ageLoanPrevPolicy As Short, ByRef extensionPriorBalance As Decimal, ByRef extensionDiscount As Short, ByRef mortgageExcessPolicyPremium As Decimal, ByRef PremCalcErrorCode As Short)
        '                    Code Section added here for mortgage only
        '                    This is a section entitled "MortgageReissues"
        '2400         Statement 100
        '               Third policy (mortgage reissue) with estate code of 1. PrevPolicy < Policy
        '     This is for the Kentucky validation section
        With FileInfo.Instance.premCalc
            ' The error code is recorded, but pricing carries on with the amount given.
            If mortgagePolicy <= False Then
                'This code will not process misformatted numbers
                'Give ERROR message  Formatted number
                PremCalcErrorCode = 100
            End If

            ' With substitution flag 5 and an aged prior loan, the prior amount is set to the new
            ' amount, which sends the call to Statement800 below. The caller sees the change.
            If ageLoanPrevPolicy > 0 AndAlso .MtgSubstitutionTypeFlag = 5 Then mortgagePrevPolicy = mortgagePolicy
            If mortgagePrevPolicy = 0 Then
                Policy = mortgagePolicy
                ' mortgagePolicy becomes policy in the mortgage premium subroutines
                MinimumPrem = .MinimumMtgPrem
                ' minimummortgage premiums
                CalcMtgPremium()
                ' This is the mortgage premium
                mortgagePrem = Prem
                'determine if the Mortgage extension
                'polcy or discount flag is a 0
                If extensionPriorBalance <> 0 Then
                    If extensionPriorBalance > mortgagePolicy Then PremCalcErrorCode = 110
                    'This code will not process misformatted numbers
                    'Give ERROR message Extension prior balance too high
                    If Not (FileInfo.Instance.premCalc.MtgExtensionTypeFlag = 0) Then
                        'Do first extension premium calc for policy on prev policy
                        Policy = extensionPriorBalance
                        ' Extension pricing: the full premium on the prior balance is taken out of
                        ' the new premium, so only the increase is charged at the full rate.
                        MinimumPrem = .MinimumMtgPrem
                        CalcMtgPremium()
                        'Calulate the diff in the premium
                        mortgagePrem = mortgagePrem - Prem

                        ' Type 3 stops after the subtraction. Other types add the extension-table
                        ' premium, and Policy still holds the prior balance, so that table prices
                        ' the prior balance. Example: full 800, prior balance full 500 and
                        ' extension table 200 give 800 - 500 + 200 = 500.
                        If Not (.MtgExtensionTypeFlag = 3) Then
                            'Do second extension premium calc for mortgage policy
                            MinimumPrem = .MtgExtensionMinimumPrem
                            CalcMtgExtensionPremium()
                            'Add in the diff in premium
                            mortgagePrem = mortgagePrem + Prem
                            rounding(mortgagePrem)
                        End If
                    ElseIf extensionDiscount Then
                        If extensionDiscount > .MaxExtensionDiscount Then extensionDiscount = .MaxExtensionDiscount
                        'This code will not process extension discount >max flag
                        Policy = extensionPriorBalance
                        MinimumPrem = .MinimumMtgPrem
                        CalcMtgPremium()
                        Discount = extensionDiscount * 0.01
                        mortgagePrem = mortgagePrem - Prem
                        Prem = Prem * Discount
                        mortgagePrem = mortgagePrem + Prem
                        rounding(mortgagePrem)
                    End If
                End If

                'Second policy calculations
                If OwnersPrevPolicy = 0 Then
                    ExitPremCalcSub(ownersPrem, mortgagePrem, typeEstateCode, NewHomeDiscPrem)
                    Exit Sub
                End If
                ' The owners amounts are saved, then capped at the mortgage amount so the reissue
                ' credit never covers more than this mortgage. A zero owners amount takes the
                ' previous policy's amount. The caller's values are restored before the routine
                ' leaves.
                SaveOwnersPolicy = ownersPolicy
                SaveOwnersPrevPolicy = OwnersPrevPolicy
                If ownersPolicy <= False Then ownersPolicy = OwnersPrevPolicy
                If ownersPolicy > mortgagePolicy Then ownersPolicy = mortgagePolicy
                If OwnersPrevPolicy > mortgagePolicy Then OwnersPrevPolicy = mortgagePolicy
                ' Reissue table layouts other than 2 and 6 go through CalcOwnersReissue with the
                ' mortgage reissue minimum.
                If .ReissueRateStepsFlag <> 2 AndAlso .ReissueRateStepsFlag <> 6 Then
                    MinimumPrem = .MtgReissueMinPrem
                    CalcOwnersReissue(ownersPolicy, mortgagePolicy, typeEstateCode, ownReIssueRate, ownReIssuePrem, OwnersPrevPolicy, ageOwnersPrevPolicy)
                    ownersPolicy = SaveOwnersPolicy
                    OwnersPrevPolicy = SaveOwnersPrevPolicy
                    ' The full premium on the reissued part is replaced by the reissue charge.
                    ' Example: 800 full, 300 full on the prior amount and a reissue charge of 180
                    ' give 680.
                    mortgagePrem = ownReIssueRate + (mortgagePrem - ownReIssuePrem)
                    If mortgagePrem < .MinimumMtgPrem Then mortgagePrem = .MinimumMtgPrem
                    rounding(mortgagePrem)
                    ExitPremCalcSub(ownersPrem, mortgagePrem, typeEstateCode, NewHomeDiscPrem)
                    Exit Sub
                Else
                    ' Six-column tables price the prior amount from the mortgage reissue columns.
                    ' A file rate above 1 acts as a dollar floor for that charge. A rate between 0
                    ' and 1 turns the charge into a credit of that fraction and zeroes the
                    ' full-premium part. Example: a charge of 200 with rate 0.3 gives -60, so the
                    ' premium drops by 60.
                    MinimumPrem = .MtgReissueMinPrem
                    CalcReissOnMtgReissTable(mtgReIssueRate, mtgReIssuePrem, mortgagePolicy, OwnersPrevPolicy)
                    If mtgReIssueRate < .mtgReIssueRate And .mtgReIssueRate > 1 Then
                        mtgReIssueRate = .mtgReIssueRate
                    ElseIf .mtgReIssueRate > 0 And .mtgReIssueRate < 1 Then
                        mtgReIssueRate = mtgReIssueRate * .mtgReIssueRate * -1
                        rounding(mtgReIssueRate)
                        mtgReIssuePrem = 0
                    End If
                    mortgagePrem = (mortgagePrem - mtgReIssuePrem) + mtgReIssueRate
                    ownersPolicy = SaveOwnersPolicy
                    OwnersPrevPolicy = SaveOwnersPrevPolicy
                    If mortgagePrem <= .MinimumMtgPrem Then mortgagePrem = .MinimumMtgPrem
                    ExitPremCalcSub(ownersPrem, mortgagePrem, typeEstateCode, NewHomeDiscPrem)
                    Exit Sub
                End If
            Else
                ' A previous mortgage makes this a substitution, priced entirely by Statement800.
                Statement800(ownersPrem, mortgagePrem, ownersPolicy, mortgagePolicy, typeEstateCode, NewHomeDiscPrem, ownReIssueRate, ownReIssuePrem, OwnersPrevPolicy, ageOwnersPrevPolicy, mtgReIssueRate, mtgReIssuePrem, mortgagePrevPolicy, ageLoanPrevPolicy, extensionPriorBalance, extensionDiscount, mortgageExcessPolicyPremium, PremCalcErrorCode)
            End If
        End With
    End Sub
    ''' <summary>
    ''' Estate code 2: the full mortgage premium with the TS mortgage minimum, then a reissue credit
    ''' for a previous owners policy. The credit is capped at this mortgage like estate code 1, but
    ''' it always goes through CalcOwnersReissue with the owners reissue minimum.
    ''' </summary>
    Private Sub Statement200(ByRef ownersPrem As Decimal, ByRef mortgagePrem As Decimal, ByRef ownersPolicy As Decimal, ByRef mortgagePolicy As Decimal, ByRef typeEstateCode As Short, ByRef NewHomeDiscPrem As Decimal, ByRef ownReIssueRate As Decimal, ByRef ownReIssuePrem As Decimal, ByRef OwnersPrevPolicy As Decimal, ByRef ageOwnersPrevPolicy As Short, ByRef mtgReIssueRate As Decimal, ByRef mtgReIssuePrem As Decimal, ByRef mortgagePrevPolicy As Decimal, ByRef ageLoanPrevPolicy As Short, ByRef extensionPriorBalance As Decimal, ByRef extensionDiscount As Short, ByRef mortgageExcessPolicyPremium As Decimal, ByRef PremCalcErrorCode As Short)
        '                           Third policy (mortgage reissue) with estate code of 2,4,6,7.  PrevPolicy must be=ThisPolicy
        '                           This is for the Kentucky validation section
        With FileInfo.Instance.premCalc
            If mortgagePolicy <= 0 Then
                'Give ERROR message  Formatted number
                PremCalcErrorCode = 200
            End If

            Policy = mortgagePolicy
            MinimumPrem = .MinimumTSMtgPrem
            CalcMtgPremium()
            mortgagePrem = Prem
            If OwnersPrevPolicy = 0 Then
                ExitPremCalcSub(ownersPrem, mortgagePrem, typeEstateCode, NewHomeDiscPrem)
                Exit Sub
            End If

            SaveOwnersPolicy = ownersPolicy
            SaveOwnersPrevPolicy = OwnersPrevPolicy
            If ownersPolicy <= False Then ownersPolicy = OwnersPrevPolicy
            If ownersPolicy > mortgagePolicy Then ownersPolicy = mortgagePolicy
            If OwnersPrevPolicy > mortgagePolicy Then OwnersPrevPolicy = mortgagePolicy
            MinimumPrem = .OwnReissueMinPrem
            CalcOwnersReissue(ownersPolicy, mortgagePolicy, typeEstateCode, ownReIssueRate, ownReIssuePrem, OwnersPrevPolicy, ageOwnersPrevPolicy)
            ownersPolicy = SaveOwnersPolicy
            OwnersPrevPolicy = SaveOwnersPrevPolicy
            ' The same swap as estate code 1: the reissue charge replaces the full premium on the
            ' reissued part, and then the TS minimum applies.
            mortgagePrem = ownReIssueRate + (mortgagePrem - ownReIssuePrem)
            If mortgagePrem < .MinimumTSMtgPrem Then mortgagePrem = .MinimumTSMtgPrem
            rounding(mortgagePrem)
            ExitPremCalcSub(ownersPrem, mortgagePrem, typeEstateCode, NewHomeDiscPrem)
        End With
    End Sub
    ''' <summary>
    ''' Estate code 3: the owners premium, an optional extension discount on a prior balance, then a
    ''' reissue credit for a previous owners policy. Only the discount percentage is used for
    ''' extensions here; the extension table is not consulted.
    ''' </summary>
    Private Sub Statement300(ByRef ownersPrem As Decimal, ByRef mortgagePrem As Decimal, ByRef ownersPolicy As Decimal, ByRef mortgagePolicy As Decimal, ByRef typeEstateCode As Short, ByRef NewHomeDiscPrem As Decimal, ByRef ownReIssueRate As Decimal, ByRef ownReIssuePrem As Decimal, ByRef OwnersPrevPolicy As Decimal, ByRef ageOwnersPrevPolicy As Short, ByRef mtgReIssueRate As Decimal, ByRef mtgReIssuePrem As Decimal, ByRef mortgagePrevPolicy As Decimal, ByRef ageLoanPrevPolicy As Short, ByRef extensionPriorBalance As Decimal, ByRef extensionDiscount As Short, ByRef mortgageExcessPolicyPremium As Decimal, ByRef PremCalcErrorCode As Short)
        '                           Code Section added here This is a section entitled "MortgageReissues"
        With FileInfo.Instance.premCalc
            If ownersPolicy <= 0 Then
                'Give ERROR message  Formatted number
                PremCalcErrorCode = 300
            End If

            Policy = ownersPolicy
            MinimumPrem = .MinimumOwnPrem
            CalcOwnersPremium(ownersPolicy, mortgagePolicy)
            ownersPrem = Prem
            ' Example: full 1000, prior balance full 600 and discount 25 give 1000 - 600 + 150 =
            ' 550.
            If Not extensionPriorBalance = 0 Then
                If extensionPriorBalance > ownersPolicy Then PremCalcErrorCode = 310
                'This code will not process misformatted numbers
                'Give ERROR message Extension prior balance too high
                If extensionDiscount Then
                    If extensionDiscount > .MaxExtensionDiscount Then extensionDiscount = .MaxExtensionDiscount
                    'This code will not process extension discount >100
                    Policy = extensionPriorBalance
                    MinimumPrem = .MinimumOwnPrem
                    CalcOwnersPremium(ownersPolicy, mortgagePolicy)
                    Discount = extensionDiscount * 0.01
                    ownersPrem = ownersPrem - Prem
                    Prem = Prem * Discount
                    ownersPrem = ownersPrem + Prem
                    rounding(ownersPrem)
                End If
            End If
            If OwnersPrevPolicy = 0 Then
                ExitPremCalcSub(ownersPrem, mortgagePrem, typeEstateCode, NewHomeDiscPrem)
                Exit Sub
            End If

            ' The prior amount is capped at the new owners amount during the reissue call and
            ' restored afterwards.
            SaveOwnersPrevPolicy = OwnersPrevPolicy
            If OwnersPrevPolicy > ownersPolicy Then OwnersPrevPolicy = ownersPolicy
            MinimumPrem = .OwnReissueMinPrem
            CalcOwnersReissue(ownersPolicy, mortgagePolicy, typeEstateCode, ownReIssueRate, ownReIssuePrem, OwnersPrevPolicy, ageOwnersPrevPolicy)
            OwnersPrevPolicy = SaveOwnersPrevPolicy
            ' With table layout 2, an OwnersReissueRate above 1 is a dollar floor on the reissue
            ' charge. A value between 0 and 1 makes the charge a credit of that fraction with
            ' nothing else subtracted, as in estate code 1's six-column branch.
            If .ReissueRateStepsFlag = 2 Then
                If ownReIssueRate < .OwnersReissueRate AndAlso .OwnersReissueRate > 1 Then
                    ownReIssueRate = .OwnersReissueRate
                ElseIf .OwnersReissueRate > 0 AndAlso .OwnersReissueRate < 1 Then
                    ownReIssueRate = ownReIssueRate * .OwnersReissueRate * -1
                    ownReIssuePrem = 0
                End If
                rounding(ownReIssueRate)
            End If

            ' A result below the owners minimum also overwrites both reissue outputs with the
            ' minimum, so they no longer show the credit computed above.
            ownersPrem = ownersPrem - ownReIssuePrem + ownReIssueRate
            If ownersPrem < .MinimumOwnPrem Then
                ownersPrem = .MinimumOwnPrem
                ownReIssuePrem = .MinimumOwnPrem
                ownReIssueRate = .MinimumOwnPrem
            End If
            rounding(ownersPrem)
            ExitPremCalcSub(ownersPrem, mortgagePrem, typeEstateCode, NewHomeDiscPrem)
        End With
    End Sub
    ''' <summary>
    ''' Estate code 4: the owners premium with the TS owners minimum, less a reissue credit for a
    ''' previous owners policy capped at the new amount. The TS minimum is applied again as the
    ''' floor after the credit.
    ''' </summary>
    Private Sub Statement400(ByRef ownersPrem As Decimal, ByRef mortgagePrem As Decimal, ByRef ownersPolicy As Decimal, ByRef mortgagePolicy As Decimal, ByRef typeEstateCode As Short, ByRef NewHomeDiscPrem As Decimal, ByRef ownReIssueRate As Decimal, ByRef ownReIssuePrem As Decimal, ByRef OwnersPrevPolicy As Decimal, ByRef ageOwnersPrevPolicy As Short, ByRef mtgReIssueRate As Decimal, ByRef mtgReIssuePrem As Decimal, ByRef mortgagePrevPolicy As Decimal, ByRef ageLoanPrevPolicy As Short, ByRef extensionPriorBalance As Decimal, ByRef extensionDiscount As Short, ByRef mortgageExcessPolicyPremium As Decimal, ByRef PremCalcErrorCode As Short)
        '                Third policy (mortgagePrevPolicy) with estate code of 3,5,7 = ThisPolicy
        With FileInfo.Instance.premCalc
            If ownersPolicy <= 0 Then
                PremCalcErrorCode = 400
            End If

            Policy = ownersPolicy
            MinimumPrem = .MinimumTSOwnPrem

            CalcOwnersPremium(ownersPolicy, mortgagePolicy)
            ownersPrem = Prem

            If OwnersPrevPolicy = 0 Then
                ExitPremCalcSub(ownersPrem, mortgagePrem, typeEstateCode, NewHomeDiscPrem)
                Exit Sub
            End If

            SaveOwnersPrevPolicy = OwnersPrevPolicy
            If OwnersPrevPolicy > ownersPolicy Then OwnersPrevPolicy = ownersPolicy
            MinimumPrem = .OwnReissueMinPrem

            CalcOwnersReissue(ownersPolicy, mortgagePolicy, typeEstateCode, ownReIssueRate, ownReIssuePrem, OwnersPrevPolicy, ageOwnersPrevPolicy)
            OwnersPrevPolicy = SaveOwnersPrevPolicy

            ownersPrem = ownReIssueRate + (ownersPrem - ownReIssuePrem)
            If ownersPrem < .MinimumTSOwnPrem Then
                ownersPrem = .MinimumTSOwnPrem
            End If

            rounding(ownersPrem)
            ExitPremCalcSub(ownersPrem, mortgagePrem, typeEstateCode, NewHomeDiscPrem)
        End With
    End Sub
    ''' <summary>
    ''' Estate code 5: the owners premium with any reissue credit, then a leasehold mortgage charged
    ''' as a share of that owners premium. A zero leasehold rate hands the mortgage to
    ''' Statement720's simultaneous-loan pricing instead.
    ''' </summary>
    Private Sub Statement500(ByRef ownersPrem As Decimal, ByRef mortgagePrem As Decimal, ByRef ownersPolicy As Decimal, ByRef mortgagePolicy As Decimal, ByRef typeEstateCode As Short, ByRef NewHomeDiscPrem As Decimal, ByRef ownReIssueRate As Decimal, ByRef ownReIssuePrem As Decimal, ByRef OwnersPrevPolicy As Decimal, ByRef ageOwnersPrevPolicy As Short, ByRef mtgReIssueRate As Decimal, ByRef mtgReIssuePrem As Decimal, ByRef mortgagePrevPolicy As Decimal, ByRef ageLoanPrevPolicy As Short, ByRef extensionPriorBalance As Decimal, ByRef extensionDiscount As Short, ByRef mortgageExcessPolicyPremium As Decimal, ByRef PremCalcErrorCode As Short)
        '             Third policy (owner) with any estate code = ThisPolicy prevPolicy =0 process 2 for and 2 for one
        With FileInfo.Instance.premCalc
            If ownersPolicy <= False Then
                'Give ERROR message  Formatted number
                errorcode = 500
            End If

            Policy = ownersPolicy
            MinimumPrem = .MinimumOwnPrem
            CalcOwnersPremium(ownersPolicy, mortgagePolicy)
            ownersPrem = Prem
            ' Kept before the reissue credit, so the excess-coverage difference below is measured
            ' against the full owners premium.
            NoReIssueOwnersPrem = Prem
            If OwnersPrevPolicy <> False Then
                SaveOwnersPrevPolicy = OwnersPrevPolicy
                If OwnersPrevPolicy > ownersPolicy Then OwnersPrevPolicy = ownersPolicy
                MinimumPrem = .OwnReissueMinPrem
                CalcOwnersReissue(ownersPolicy, mortgagePolicy, typeEstateCode, ownReIssueRate, ownReIssuePrem, OwnersPrevPolicy, ageOwnersPrevPolicy)
                OwnersPrevPolicy = SaveOwnersPrevPolicy
                ownersPrem = ownReIssueRate + (ownersPrem - ownReIssuePrem)
                If ownersPrem < .MinimumOwnPrem And ReisuueRateStepsFlag <> 2 Then ownersPrem = .MinimumOwnPrem
                rounding(ownersPrem)
            End If

            If .LeaseHoldSimultaneousRate = 0 Then
                Statement720(ownersPrem, mortgagePrem, ownersPolicy, mortgagePolicy, typeEstateCode, NewHomeDiscPrem, ownReIssueRate, ownReIssuePrem, OwnersPrevPolicy, ageOwnersPrevPolicy, mtgReIssueRate, mtgReIssuePrem, mortgagePrevPolicy, ageLoanPrevPolicy, extensionPriorBalance, extensionDiscount, mortgageExcessPolicyPremium, PremCalcErrorCode)

                Exit Sub
            End If

            ' Leasehold mortgage = owners premium after reissue × rate, for example 1000 × 0.3 =
            ' 300.
            mortgagePrem = ownersPrem * .LeaseHoldSimultaneousRate
            rounding(mortgagePrem)
            If mortgagePolicy <= False Then
                'Give ERROR message  Formatted number
                PremCalcErrorCode = 520
            End If

            ' Mortgage cover above the owners amount adds the owners-table premium difference.
            ' Example: 1200 on the mortgage amount less 1000 adds 200.
            If mortgagePolicy > ownersPolicy Then
                Policy = mortgagePolicy
                MinimumPrem = .MinimumOwnPrem
                CalcOwnersPremium(ownersPolicy, mortgagePolicy)
                mortgagePrem = mortgagePrem + (Prem - NoReIssueOwnersPrem)
                rounding(mortgagePrem)
            End If

            ' A positive OwnLeaseMinPrem is the floor; otherwise the ordinary mortgage minimum is.
            If .OwnLeaseMinPrem > 0 Then
                If mortgagePrem < .OwnLeaseMinPrem Then mortgagePrem = .OwnLeaseMinPrem
                ExitPremCalcSub(ownersPrem, mortgagePrem, typeEstateCode, NewHomeDiscPrem)
            Else
                If mortgagePrem < .MinimumMtgPrem Then mortgagePrem = .MinimumMtgPrem
                ExitPremCalcSub(ownersPrem, mortgagePrem, typeEstateCode, NewHomeDiscPrem)
            End If
        End With
    End Sub
    ''' <summary>
    ''' Estate code 6: the owners premium on the larger of the owners and mortgage amounts, less any
    ''' reissue credit, plus a second owner's premium. Only ownersPrem is produced; mortgagePrem
    ''' keeps the zero set by PremiumCalculator.
    ''' </summary>
    Private Sub Statement600(ByRef ownersPrem As Decimal, ByRef mortgagePrem As Decimal, ByRef ownersPolicy As Decimal, ByRef mortgagePolicy As Decimal, ByRef typeEstateCode As Short, ByRef NewHomeDiscPrem As Decimal, ByRef ownReIssueRate As Decimal, ByRef ownReIssuePrem As Decimal, ByRef OwnersPrevPolicy As Decimal, ByRef ageOwnersPrevPolicy As Short, ByRef mtgReIssueRate As Decimal, ByRef mtgReIssuePrem As Decimal, ByRef mortgagePrevPolicy As Decimal, ByRef ageLoanPrevPolicy As Short, ByRef extensionPriorBalance As Decimal, ByRef extensionDiscount As Short, ByRef mortgageExcessPolicyPremium As Decimal, ByRef PremCalcErrorCode As Short)
        '                           Third policy with (owner) any estate code = ThisPolicy prevPolicy =0 process
        '                               for and 2 for one SECOND OWNER -- lease hold only
        With FileInfo.Instance.premCalc
            If ownersPolicy <= 0 Then
                'Give ERROR message  Formatted number
                PremCalcErrorCode = 600
            End If

            If mortgagePolicy <= 0 Then
                'Give ERROR message  Formatted number
                PremCalcErrorCode = 610
            End If

            ' Calc Premium on ownersPolicy or Policy on Policy
            Policy = ownersPolicy
            If mortgagePolicy > Policy Then Policy = mortgagePolicy
            MinimumPrem = .MinimumOwnPrem
            ' minimummortgage premiums
            CalcOwnersPremium(ownersPolicy, mortgagePolicy)
            ownersPrem = Prem
            NoReIssueOwnersPrem = Prem
            If OwnersPrevPolicy <> 0 Then
                SaveOwnersPrevPolicy = OwnersPrevPolicy
                If OwnersPrevPolicy > ownersPolicy Then OwnersPrevPolicy = ownersPolicy
                MinimumPrem = .OwnReissueMinPrem
                CalcOwnersReissue(ownersPolicy, mortgagePolicy, typeEstateCode, ownReIssueRate, ownReIssuePrem, OwnersPrevPolicy, ageOwnersPrevPolicy)
                OwnersPrevPolicy = SaveOwnersPrevPolicy
                ownersPrem = ownReIssueRate + (ownersPrem - ownReIssuePrem)
            End If

            rounding(ownersPrem)
            ' The second owner's premium is taken on the premium before the reissue credit.
            ' Example: 1000 × 0.4 = 400. A result under the minimum is raised to it, and
            ' TwoOwnerMinPrem is used as that minimum only when it is positive.
            SecondOwnersPrem = NoReIssueOwnersPrem * .SecondOwnersSimulRate
            If .TwoOwnerMinPrem <= 0 Then
                If SecondOwnersPrem < .MinimumOwnPrem Then SecondOwnersPrem = .MinimumOwnPrem
            Else
                If SecondOwnersPrem < .TwoOwnerMinPrem Then SecondOwnersPrem = .TwoOwnerMinPrem
            End If

            ownersPrem = ownersPrem + SecondOwnersPrem
            rounding(ownersPrem)
            ExitPremCalcSub(ownersPrem, mortgagePrem, typeEstateCode, NewHomeDiscPrem)
        End With
    End Sub
    ''' <summary>
    ''' Estate code 7: the owners premium with any reissue credit, then the mortgage through
    ''' Statement720. Table layout 6 prices the reissue from the mortgage reissue columns and copies
    ''' the result into the owners reissue outputs; the mortgage reissue outputs are filled as well.
    ''' </summary>
    Private Sub Statement700(ByRef ownersPrem As Decimal, ByRef mortgagePrem As Decimal, ByRef ownersPolicy As Decimal, ByRef mortgagePolicy As Decimal, ByRef typeEstateCode As Short, ByRef NewHomeDiscPrem As Decimal, ByRef ownReIssueRate As Decimal, ByRef ownReIssuePrem As Decimal, ByRef OwnersPrevPolicy As Decimal, ByRef ageOwnersPrevPolicy As Short, ByRef mtgReIssueRate As Decimal, ByRef mtgReIssuePrem As Decimal, ByRef mortgagePrevPolicy As Decimal, ByRef ageLoanPrevPolicy As Short, ByRef extensionPriorBalance As Decimal, ByRef extensionDiscount As Short, ByRef mortgageExcessPolicyPremium As Decimal, ByRef PremCalcErrorCode As Short)
        '                      Third policy (owner) with any estate code = ThisPolicy prevPolicy =0 process 2 for and 2 for one
        With FileInfo.Instance.premCalc
            If ownersPolicy <= 0 Then
                'Give ERROR message  Formatted number
                PremCalcErrorCode = 700
            End If

            Policy = ownersPolicy
            MinimumPrem = .MinimumOwnPrem
            CalcOwnersPremium(ownersPolicy, mortgagePolicy)
            ownersPrem = Prem
            If Not (OwnersPrevPolicy = 0) Then
                'This code will not process misformatted numbers
                SaveOwnersPrevPolicy = OwnersPrevPolicy
                If OwnersPrevPolicy > ownersPolicy Then OwnersPrevPolicy = ownersPolicy
                If .ReissueRateStepsFlag = 6 Then
                    MinimumPrem = .MtgReissueMinPrem
                    CalcReissOnMtgReissTable(mtgReIssueRate, mtgReIssuePrem, mortgagePolicy, OwnersPrevPolicy)
                    ownReIssueRate = mtgReIssueRate
                    ownReIssuePrem = mtgReIssuePrem
                Else
                    MinimumPrem = .OwnReissueMinPrem
                    CalcOwnersReissue(ownersPolicy, mortgagePolicy, typeEstateCode, ownReIssueRate, ownReIssuePrem, OwnersPrevPolicy, ageOwnersPrevPolicy)
                End If

                OwnersPrevPolicy = SaveOwnersPrevPolicy
                ownersPrem = ownReIssueRate + (ownersPrem - ownReIssuePrem)
                ' Below the owners minimum, both reissue outputs are overwritten with the minimum,
                ' as in estate code 3.
                If ownersPrem < .MinimumOwnPrem Then
                    ownersPrem = .MinimumOwnPrem
                    ownReIssuePrem = .MinimumOwnPrem
                    ownReIssueRate = .MinimumOwnPrem
                End If
            End If

            Statement720(ownersPrem, mortgagePrem, ownersPolicy, mortgagePolicy, typeEstateCode, NewHomeDiscPrem, ownReIssueRate, ownReIssuePrem, OwnersPrevPolicy, ageOwnersPrevPolicy, mtgReIssueRate, mtgReIssuePrem, mortgagePrevPolicy, ageLoanPrevPolicy, extensionPriorBalance, extensionDiscount, mortgageExcessPolicyPremium, PremCalcErrorCode)
        End With
    End Sub
    ''' <summary>
    ''' Shared tail for estate codes 5 and 7. It prices the simultaneous mortgage, then adds the
    ''' premium for mortgage cover that exceeds the owners cover. ownersPrem is only rounded here.
    ''' </summary>
    Private Sub Statement720(ByRef ownersPrem As Decimal, ByRef mortgagePrem As Decimal, ByRef ownersPolicy As Decimal, ByRef mortgagePolicy As Decimal, ByRef typeEstateCode As Short, ByRef NewHomeDiscPrem As Decimal, ByRef ownReIssueRate As Decimal, ByRef ownReIssuePrem As Decimal, ByRef OwnersPrevPolicy As Decimal, ByRef ageOwnersPrevPolicy As Short, ByRef mtgReIssueRate As Decimal, ByRef mtgReIssuePrem As Decimal, ByRef mortgagePrevPolicy As Decimal, ByRef ageLoanPrevPolicy As Short, ByRef extensionPriorBalance As Decimal, ByRef extensionDiscount As Short, ByRef mortgageExcessPolicyPremium As Decimal, ByRef PremCalcErrorCode As Short)
        '          STATEMENT720  ENDS 300-700 NO SML CODE  This next section calculates main mortgage
        With FileInfo.Instance.premCalc
            rounding(ownersPrem)
            If mortgagePolicy <= 0 Then
                'Give ERROR message  Formatted number
                PremCalcErrorCode = 720
            End If


            'SIMinimumFlag
            '        1 New Logic
            '        2 Step logic
            '       3 Mimumum  min per slp table
            '      4
            '     5  Minimum dollar amount only
            If .SIMinimumFlag = 2 Then

                ' SIMinimumFlag 2 picks the charge from the first row whose max liability is at
                ' least the mortgage amount, or from the last row when none is. Example: with
                ' maxima 100000 and 250000, an amount of 180000 takes the second row's charge. The
                ' pick is written into the shared settings, so it stays as SimultaneousLoanPremium
                ' for later calculations.
                For kStep = 0 To .NSIPremiumRateSteps
                    If kStep = .NSIPremiumRateSteps Then
                        .SimultaneousLoanPremium = .SIPremiumChargeTable(kStep)
                    Else

                        If mortgagePolicy <= .SIPremiumMaxLiabilityTable(CInt(kStep)) Then
                            .SimultaneousLoanPremium = .SIPremiumChargeTable(kStep)
                            Exit For
                        End If

                    End If

                Next kStep
            End If

            ' A nonzero value under 0.099 is a multiplier on the mortgage premium for the smaller
            ' of the two amounts. Any other value, zero included, is the charge itself. Example:
            ' 0.05 × 900 = 45, which is then raised to the applicable minimum.
            If .SimultaneousLoanPremium <> 0 AndAlso .SimultaneousLoanPremium < 0.099 Then

                Policy = mortgagePolicy
                If mortgagePolicy > ownersPolicy Then Policy = ownersPolicy
                MinimumPrem = .MinimumMtgPrem
                'minimummortgage premiums
                CalcMtgPremium()

                SLPWork = .SimultaneousLoanPremium * Prem
                ' Flag 1 uses simultMinLoanPrem as the floor; every other flag uses the ordinary
                ' mortgage minimum.
                If .SIMinimumFlag = 1 Then
                    If SLPWork < .simultMinLoanPrem Then SLPWork = .simultMinLoanPrem
                Else
                    If SLPWork < .MinimumMtgPrem Then SLPWork = .MinimumMtgPrem

                End If
                rounding(SLPWork)
                mortgagePrem = SLPWork

            Else
                mortgagePrem = .SimultaneousLoanPremium

            End If

            ' No excess is added when the mortgage does not exceed the owners cover. None is added
            ' under flag 5 either, where CalcOwnersPremium has already priced the owners side at
            ' the larger amount.
            If mortgagePolicy <= ownersPolicy OrElse .SIMinimumFlag = 5 Then
                ExitPremCalcSub(ownersPrem, mortgagePrem, typeEstateCode, NewHomeDiscPrem)
                Exit Sub
            End If

            ' The minimum is zero, so both figures are raw table premiums and their difference is
            ' the excess cover alone. Example: 1100 at the mortgage amount and 900 at the owners
            ' amount add 200, which is also reported as mortgageExcessPolicyPremium.
            MinimumPrem = 0
            ' minimummortgage premiums
            Policy = ownersPolicy
            CalcMtgPremium()
            NoReIssueOwnersPrem = Prem

            Policy = mortgagePolicy
            CalcMtgPremium()
            mortgageExcessPolicyPremium = Prem - NoReIssueOwnersPrem
            mortgagePrem = mortgagePrem + mortgageExcessPolicyPremium
            rounding(mortgagePrem)

            ExitPremCalcSub(ownersPrem, mortgagePrem, typeEstateCode, NewHomeDiscPrem)
        End With
    End Sub
    ''' <summary>
    ''' Substitution of a new mortgage for a previous one; MtgSubstitutionTypeFlag picks the method.
    ''' 1 applies a two-tier discount split at MtgSubstitutionBase1, 2 and 5 a discount by loan age
    ''' from a year table, 3 the reissue table, 4 the substitution step table, and any other value a
    ''' flat discount. Apart from 3 and 4, the substituted part is priced on the smaller of the old
    ''' and new amounts, and any increase is charged as a full-premium difference.
    ''' </summary>
    Private Sub Statement800(ByRef ownersPrem As Decimal, ByRef mortgagePrem As Decimal, ByRef ownersPolicy As Decimal, ByRef mortgagePolicy As Decimal, ByRef typeEstateCode As Short, ByRef NewHomeDiscPrem As Decimal, ByRef ownReIssueRate As Decimal, ByRef ownReIssuePrem As Decimal, ByRef OwnersPrevPolicy As Decimal, ByRef ageOwnersPrevPolicy As Short, ByRef mtgReIssueRate As Decimal, ByRef mtgReIssuePrem As Decimal, ByRef mortgagePrevPolicy As Decimal, ByRef ageLoanPrevPolicy As Short, ByRef extensionPriorBalance As Decimal, ByRef extensionDiscount As Short, ByRef mortgageExcessPolicyPremium As Decimal, ByRef PremCalcErrorCode As Short)
        '           Third policy removes prev policy PREM
        With FileInfo.Instance.premCalc
            ' A zero age is treated as one year, and the change reaches the caller.
            If ageLoanPrevPolicy = 0 Then ageLoanPrevPolicy = 1

            ' Example: a premium of 400 up to the base at Discount1 0.5 gives 200. A premium of
            ' 600 on the old amount adds (600 - 400) × 0.6 = 120, and a premium of 700 on the new
            ' amount adds 100, for 420. A new amount below the old one is charged only the
            ' discounted part.
            If .MtgSubstitutionTypeFlag = 1 Then
                Policy = mortgagePrevPolicy
                If Policy > mortgagePolicy Then Policy = mortgagePolicy
                If Policy > .MtgSubstitutionBase1 Then Policy = .MtgSubstitutionBase1

                MinimumPrem = .MtgSubstitutionMinPrem
                CalcMtgPremium()
                MtgPrem = Prem
                MtgSubPrem = Prem * .MtgSubstitutionDiscount1
                rounding(MtgSubPrem)


                If mortgagePrevPolicy > .MtgSubstitutionBase1 Then

                    Policy = mortgagePrevPolicy
                    If Policy > mortgagePolicy Then Policy = mortgagePolicy

                    MinimumPrem = .MtgSubstitutionMinPrem
                    CalcMtgPremium()
                    MtgSubPrem = MtgSubPrem + (Prem - MtgPrem) * .MtgSubstitutionDiscount2
                    rounding(MtgSubPrem)
                    MtgPrem = Prem

                End If

                Policy = mortgagePolicy
                MinimumPrem = .MinimumMtgPrem
                CalcMtgPremium()
                mortgagePrem = MtgSubPrem + (Prem - MtgPrem)

                ' When the loan shrinks, only the discounted substituted part is charged; no
                ' difference is added.
                If mortgagePolicy < mortgagePrevPolicy Then
                    mortgagePrem = MtgSubPrem
                End If

                If mortgagePrem < .MinimumMtgPrem Then mortgagePrem = .MinimumMtgPrem
                rounding(mortgagePrem)
                ExitPremCalcSub(ownersPrem, mortgagePrem, typeEstateCode, NewHomeDiscPrem)
                Exit Sub

            End If

            ' The first year row whose limit is at least the loan age supplies the multiplier.
            ' Past MaxYearsMtgSubstitution, or at a negative age, the multiplier is 1, which is
            ' the full premium.
            If .MtgSubstitutionTypeFlag = 2 OrElse .MtgSubstitutionTypeFlag = 5 Then

                If ageLoanPrevPolicy > 0 Then
                    For kStep = 0 To .NMtgSubstitutionSteps
                        If ageLoanPrevPolicy <= .MtgSubstitutionYears(kStep) Then
                            DiscountPct = .MtgSubstitutionYearDiscount(kStep)
                            Exit For
                        End If
                    Next
                Else
                    DiscountPct = .MtgSubstitutionDiscount
                End If

                If ageLoanPrevPolicy > .MaxYearsMtgSubstitution Then DiscountPct = 1
                If ageLoanPrevPolicy < 0 Then DiscountPct = 1

                If mortgagePrevPolicy <= 0 Then
                    'Give ERROR message Formatted number
                    PremCalcErrorCode = 810
                End If
                ' The substituted part is the premium on the smaller of the old and new amounts,
                ' at the substitution minimum, times the multiplier. Example: 500 × 0.7 = 350, and
                ' a premium of 800 on the new amount gives 350 + 300 = 650.
                Policy = mortgagePrevPolicy
                If Policy > mortgagePolicy Then Policy = mortgagePolicy
                MinimumPrem = .SubstLoanMinPrem
                CalcMtgPremium()
                MtgPrem = Prem
                MtgSubPrem = Prem * DiscountPct
                rounding(MtgSubPrem)
                Policy = mortgagePolicy
                MinimumPrem = .MinimumMtgPrem
                CalcMtgPremium()
                mortgagePrem = MtgSubPrem + (Prem - MtgPrem)
                If mortgagePolicy < mortgagePrevPolicy Then
                    mortgagePrem = MtgSubPrem
                End If
                ' A positive SubstLoanMinPrem replaces the mortgage minimum as the floor.
                If .SubstLoanMinPrem > 0 Then
                    If mortgagePrem < .SubstLoanMinPrem Then mortgagePrem = .SubstLoanMinPrem
                Else

                    If mortgagePrem < .MinimumMtgPrem Then mortgagePrem = .MinimumMtgPrem

                End If
                rounding(mortgagePrem)
                ExitPremCalcSub(ownersPrem, mortgagePrem, typeEstateCode, NewHomeDiscPrem)
                Exit Sub

            End If

            ' Flag 3 charges the reissue-table premium on the whole new amount. It is scaled by
            ' MtgSubstitutionDiscount while the old loan is within the year limit. The caller gets
            ' zero in mtgReIssuePrem. If either amount is zero or below, the premium stays at
            ' zero.
            If .MtgSubstitutionTypeFlag = 3 Then
                '            subtract old prem from new policy
                If mortgagePolicy <= 0 OrElse mortgagePrevPolicy <= 0 Then
                    ExitPremCalcSub(ownersPrem, mortgagePrem, typeEstateCode, NewHomeDiscPrem)
                    Exit Sub
                End If
                Policy = mortgagePolicy
                CalcMtgReissue(mtgReIssueRate, mtgReIssuePrem)

                If ageLoanPrevPolicy <= .MaxYearsMtgSubstitution Then
                    mtgReIssuePrem = mtgReIssuePrem * .MtgSubstitutionDiscount
                    rounding(mtgReIssuePrem)
                End If

                mortgagePrem = mtgReIssuePrem
                If mortgagePrem < .MinimumMtgPrem Then mortgagePrem = .MinimumMtgPrem
                mtgReIssuePrem = 0
                ExitPremCalcSub(ownersPrem, mortgagePrem, typeEstateCode, NewHomeDiscPrem)
                Exit Sub

            End If

            ' Flag 4 starts from the full premium on the new amount. That figure stands alone when
            ' the old loan is too old or has no amount.
            If .MtgSubstitutionTypeFlag = 4 Then
                Policy = mortgagePolicy        ' *** NEW LOGIC FOR source 2/13/92 ***
                CalcMtgPremium()
                mortgagePrem = Prem

                If ageLoanPrevPolicy > .MaxYearsMtgSubstitution Then
                    ExitPremCalcSub(ownersPrem, mortgagePrem, typeEstateCode, NewHomeDiscPrem)
                    Exit Sub

                End If
                If mortgagePrevPolicy <= 0 Then
                    ExitPremCalcSub(ownersPrem, mortgagePrem, typeEstateCode, NewHomeDiscPrem)
                    Exit Sub
                End If
                ' Mortgage-table premium on the substituted part. It is later swapped for the
                ' substitution-table premium on the old amount.
                Policy = mortgagePrevPolicy
                If Policy > mortgagePolicy Then Policy = mortgagePolicy

                MinimumPrem = .SubstLoanMinPrem
                CalcMtgPremium()
                MtgSubPrem = Prem
                Policy = mortgagePrevPolicy
                If Policy <= 0 Then
                    'Give ERROR message Formatted number
                    PremCalcErrorCode = 810

                    ExitPremCalcSub(ownersPrem, mortgagePrem, typeEstateCode, NewHomeDiscPrem)
                    Exit Sub
                End If


                'Compute how many hundred dollar units are in liability
                Hundreds = Policy / .MtgSubstitutionRoundUp
                NxtHundred = 0
                'Compute if there is any truncated hundreds amount over
                'one hundred multiple say 607.38
                If Hundreds * .MtgSubstitutionRoundUp < Policy Then NxtHundred = .MtgSubstitutionRoundUp
                'Sum up the truncated hundreds amt (607 will be 700 or
                'outstanding balance of 1007.38 will be 1100)
                Hundreds = Hundreds * .MtgSubstitutionRoundUp + NxtHundred

                ' The same band lookup as CalcMtgPremium, on the substitution table. If the
                ' rounded amount is not above the first row, Prem still holds the mortgage-table
                ' figure from above, so the swap changes nothing.
                kStep = 0
                If Hundreds > .MtgSubLiabilityTable(0) Then
                    'Have to loop up higher
                    Dim IF_FOUND As Integer = 0
                    For kStep = 1 To CInt(.NMtgSubstitutionSteps)
                        'This if statement s.b. like the other 2
                        If Hundreds > .MtgSubLiabilityTable(kStep - 1) And Hundreds <= .MtgSubLiabilityTable(kStep) Then
                            IF_FOUND = 1
                            Exit For
                        End If
                    Next kStep
                    If IF_FOUND = 0 Then kStep = CInt(.NMtgSubstitutionSteps) + 1
                    'Compute step rate which is a factor * the step rate
                    StepPrem = ((Hundreds - .MtgSubLiabilityTable(kStep - 1)) * .MtgSubRateTable(kStep - 1)) / .MtgSubstitutionRoundUp
                    Prem = .MtgSubStepBasePrem(kStep - 1) + StepPrem
                End If

                ' Example: a full 900 on the new amount, 500 from the mortgage table on the
                ' substituted part and 350 from the substitution table give 750.
                mortgagePrem = mortgagePrem - MtgSubPrem + Prem
                If mortgagePrem < .MinimumMtgPrem Then mortgagePrem = .MinimumMtgPrem
                rounding(mortgagePrem)
                ExitPremCalcSub(ownersPrem, mortgagePrem, typeEstateCode, NewHomeDiscPrem)
                Exit Sub

            End If
            'Begin setup of default code for mtg substitution-- this will change in later versions
            DiscountPct = .MtgSubstitutionDiscount

            ' Any other flag uses the flat MtgSubstitutionDiscount multiplier. The age limits lift
            ' it to 1 only when YearsCountMtgSubstitution is nonzero.
            If .YearsCountMtgSubstitution Then
                If ageLoanPrevPolicy > .MaxYearsMtgSubstitution Then DiscountPct = 1
                If ageLoanPrevPolicy < 0 Then DiscountPct = 1
            End If


            If mortgagePrevPolicy <= 0 Then
                'Give ERROR message Formatted number
                PremCalcErrorCode = 810
            End If

            ' From here the formula is the same as for flags 2 and 5.
            Policy = mortgagePrevPolicy
            If Policy > mortgagePolicy Then Policy = mortgagePolicy
            MinimumPrem = .SubstLoanMinPrem
            'minimummortgage premiums
            CalcMtgPremium()
            MtgPrem = Prem
            MtgSubPrem = Prem * DiscountPct
            rounding(MtgSubPrem)

            Policy = mortgagePolicy
            MinimumPrem = .MinimumMtgPrem
            'minimummortgage premiums
            CalcMtgPremium()
            mortgagePrem = MtgSubPrem + (Prem - MtgPrem)

            If mortgagePolicy < mortgagePrevPolicy Then
                mortgagePrem = MtgSubPrem
            End If

            If .SubstLoanMinPrem > 0 Then
                If mortgagePrem < .SubstLoanMinPrem Then mortgagePrem = .SubstLoanMinPrem
            Else

                If mortgagePrem < .MinimumMtgPrem Then mortgagePrem = .MinimumMtgPrem

            End If
            rounding(mortgagePrem)
            ExitPremCalcSub(ownersPrem, mortgagePrem, typeEstateCode, NewHomeDiscPrem)
        End With
    End Sub
    ''' <summary>
    ''' Construction loans, priced from the construction table. A flag of zero or below prices
    ''' nothing and reports 900. Flag 2 prices the owners amount into ownersPrem, and any other
    ''' positive flag prices the mortgage amount into mortgagePrem.
    ''' </summary>
    Private Sub Statement900(ByRef ownersPrem As Decimal, ByRef mortgagePrem As Decimal, ByRef ownersPolicy As Decimal, ByRef mortgagePolicy As Decimal, ByRef typeEstateCode As Short, ByRef NewHomeDiscPrem As Decimal, ByRef ownReIssueRate As Decimal, ByRef ownReIssuePrem As Decimal, ByRef OwnersPrevPolicy As Decimal, ByRef ageOwnersPrevPolicy As Short, ByRef mtgReIssueRate As Decimal, ByRef mtgReIssuePrem As Decimal, ByRef mortgagePrevPolicy As Decimal, ByRef ageLoanPrevPolicy As Short, ByRef extensionPriorBalance As Decimal, ByRef extensionDiscount As Short, ByRef mortgageExcessPolicyPremium As Decimal, ByRef PremCalcErrorCode As Short)
        '                           Third policy (construction) with any estate code = ThisPolicy prevPolicy =0
        With FileInfo.Instance.premCalc
            If .ConstructLoanFlag > 0 Then

                If Not (.ConstructLoanFlag = 2) Then

                    If mortgagePolicy <= 0 Then
                        PremCalcErrorCode = 920
                    End If
                    Policy = mortgagePolicy
                    ' mortgagePolicy becomes policy in the mortgage premium
                    '				subroutines
                    CalcConstructPremium()
                    mortgagePrem = Prem                'This is the mortgage premium
                    rounding(mortgagePrem)
                    ExitPremCalcSub(ownersPrem, mortgagePrem, typeEstateCode, NewHomeDiscPrem)
                    Exit Sub

                End If

            Else
                PremCalcErrorCode = 900
                ExitPremCalcSub(ownersPrem, mortgagePrem, typeEstateCode, NewHomeDiscPrem)
                Exit Sub
            End If
            'THIS IS A OWNER CONSTRUCTION LOAN
            If ownersPolicy <= False Then
                'give ERROR message "detected error on policy 10"
                PremCalcErrorCode = 930
            End If
            '  ownersPolicy becomes policy in the owner premium subroutines
            ' This is the owners policy on which the reissue is calculated
            Policy = ownersPolicy
            CalcConstructPremium()
            ownersPrem = Prem                    'This is the owner premium
            rounding(ownersPrem)
            ExitPremCalcSub(ownersPrem, mortgagePrem, typeEstateCode, NewHomeDiscPrem)
        End With
    End Sub
    ''' <summary>
    ''' Estate code 10: both premiums come from the owners table. With an owners amount, the
    ''' mortgage becomes a simultaneous charge: a SimultaneousLoanPremium above 0.99 multiplies the
    ''' mortgage premium, and otherwise it is the charge itself. A previous owners policy then
    ''' credits the mortgage as in estate code 1, with no minimum on the reissue pieces.
    ''' </summary>
    Private Sub Statement1000(ByRef ownersPrem As Decimal, ByRef mortgagePrem As Decimal, ByRef ownersPolicy As Decimal, ByRef mortgagePolicy As Decimal, ByRef typeEstateCode As Short, ByRef NewHomeDiscPrem As Decimal, ByRef ownReIssueRate As Decimal, ByRef ownReIssuePrem As Decimal, ByRef OwnersPrevPolicy As Decimal, ByRef ageOwnersPrevPolicy As Short, ByRef mtgReIssueRate As Decimal, ByRef mtgReIssuePrem As Decimal, ByRef mortgagePrevPolicy As Decimal, ByRef ageLoanPrevPolicy As Short, ByRef extensionPriorBalance As Decimal, ByRef extensionDiscount As Short, ByRef mortgageExcessPolicyPremium As Decimal, ByRef PremCalcErrorCode As Short)
        '1500     Four Owner Liability

        With FileInfo.Instance.premCalc
            If mortgagePolicy <= 0 Then
                PremCalcErrorCode = 1000
            End If

            Policy = mortgagePolicy
            CalcOwnersPremium(ownersPolicy, mortgagePolicy)
            mortgagePrem = Prem 'This is the mortgage premium
            rounding(mortgagePrem)

            If ownersPolicy <> 0 Then
                Policy = ownersPolicy
                CalcOwnersPremium(ownersPolicy, mortgagePolicy)
                ownersPrem = Prem    'This is the owner premium
                rounding(ownersPrem)
                ' Example: 1.5 × 400 gives a mortgage charge of 600.
                If .SimultaneousLoanPremium > 0.99 Then
                    SLPWork = .SimultaneousLoanPremium * mortgagePrem
                    Rounding(SLPWork)
                    mortgagePrem = SLPWork

                Else
                    mortgagePrem = .SimultaneousLoanPremium

                End If

            End If

            If OwnersPrevPolicy = 0 Then
                ExitPremCalcSub(ownersPrem, mortgagePrem, typeEstateCode, NewHomeDiscPrem)
                Exit Sub
            End If

            ' The owners amounts are capped at the mortgage amount for the reissue call and
            ' restored afterwards, as in estate code 1.
            SaveOwnersPolicy = ownersPolicy
            SaveOwnersPrevPolicy = OwnersPrevPolicy
            If ownersPolicy <= 0 Then ownersPolicy = OwnersPrevPolicy
            If ownersPolicy > mortgagePolicy Then ownersPolicy = mortgagePolicy
            If OwnersPrevPolicy > mortgagePolicy Then OwnersPrevPolicy = mortgagePolicy
            MinimumPrem = 0
            CalcOwnersReissue(ownersPolicy, mortgagePolicy, typeEstateCode, ownReIssueRate, ownReIssuePrem, OwnersPrevPolicy, ageOwnersPrevPolicy)
            ownersPolicy = SaveOwnersPolicy
            OwnersPrevPolicy = SaveOwnersPrevPolicy
            mortgagePrem = ownReIssueRate + (mortgagePrem - ownReIssuePrem)
            If mortgagePrem < .MinimumMtgPrem Then mortgagePrem = .MinimumMtgPrem
            Rounding(mortgagePrem)

            ExitPremCalcSub(ownersPrem, mortgagePrem, typeEstateCode, NewHomeDiscPrem)
        End With
    End Sub
    ''' <summary>
    ''' Second mortgage: prices the mortgage amount from the second-mortgage table with
    ''' SecondMtgMinPrem. When the file has no such table, shown by a flag of zero or below, it
    ''' reports 1100 and charges nothing.
    ''' </summary>
    Private Sub Statement1100(ByRef ownersPrem As Decimal, ByRef mortgagePrem As Decimal, ByRef ownersPolicy As Decimal, ByRef mortgagePolicy As Decimal, ByRef typeEstateCode As Short, ByRef NewHomeDiscPrem As Decimal, ByRef ownReIssueRate As Decimal, ByRef ownReIssuePrem As Decimal, ByRef OwnersPrevPolicy As Decimal, ByRef ageOwnersPrevPolicy As Short, ByRef mtgReIssueRate As Decimal, ByRef mtgReIssuePrem As Decimal, ByRef mortgagePrevPolicy As Decimal, ByRef ageLoanPrevPolicy As Short, ByRef extensionPriorBalance As Decimal, ByRef extensionDiscount As Short, ByRef mortgageExcessPolicyPremium As Decimal, ByRef PremCalcErrorCode As Short)
        '                           Second Mortgage
        With FileInfo.Instance.premCalc
            If .SecondMtgFlag <= 0 Then
                PremCalcErrorCode = 1100
                ExitPremCalcSub(ownersPrem, mortgagePrem, typeEstateCode, NewHomeDiscPrem)
                Exit Sub

            Else
                If mortgagePolicy <= 0 Then
                    PremCalcErrorCode = 1120

                End If
                Policy = mortgagePolicy
                MinimumPrem = .SecondMtgMinPrem
                ' minimumsecond premiums
                Calc2ndMtgPremium()
                mortgagePrem = Prem
                ' This is the mortgage premium
                rounding(mortgagePrem)
                ExitPremCalcSub(ownersPrem, mortgagePrem, typeEstateCode, NewHomeDiscPrem)
            End If
        End With
        ExitPremCalcSub(ownersPrem, mortgagePrem, typeEstateCode, NewHomeDiscPrem)
    End Sub
    ''' <summary>
    ''' Refinance: only RefinanceLoanFlag 1 is priced, and any other value reports 1290 with no
    ''' premium. The part of the new loan covered by the old one is charged at
    ''' RefinanceLoanPctBaseRate of its full premium, and any increase at the full-premium
    ''' difference.
    ''' </summary>
    Private Sub Statement1200(ByRef ownersPrem As Decimal, ByRef mortgagePrem As Decimal, ByRef ownersPolicy As Decimal, ByRef mortgagePolicy As Decimal, ByRef typeEstateCode As Short, ByRef NewHomeDiscPrem As Decimal, ByRef ownReIssueRate As Decimal, ByRef ownReIssuePrem As Decimal, ByRef OwnersPrevPolicy As Decimal, ByRef ageOwnersPrevPolicy As Short, ByRef mtgReIssueRate As Decimal, ByRef mtgReIssuePrem As Decimal, ByRef mortgagePrevPolicy As Decimal, ByRef ageLoanPrevPolicy As Short, ByRef extensionPriorBalance As Decimal, ByRef extensionDiscount As Short, ByRef mortgageExcessPolicyPremium As Decimal, ByRef PremCalcErrorCode As Short)
        '                           In 1991  ginnie mae only
        ' * * * THIS CODE SECTION HAS BEEN ADDED TO AWARD IN FISCAL YEAR 1991 TO PROVIDE FOR REFINANCE LOANS * * *
        'Refinance Loans (Enabled 05/09/91)

        With FileInfo.Instance.premCalc
            If mortgagePolicy <= 0 Then
                'Give ERROR message  Formatted number
                PremCalcErrorCode = 1200

            End If

            Select Case .RefinanceLoanFlag

                Case 1

                    If mortgagePrevPolicy <= 0 Then PremCalcErrorCode = 1210
                    'Figure prem on mortgagePrevPolicy
                    If mortgagePrevPolicy <= mortgagePolicy Then


                        ' Example: a full 500 on the old amount, 700 on the new one and a rate of
                        ' 0.6 give 200 + 300 = 500.
                        Policy = mortgagePrevPolicy
                        MinimumPrem = .RefinanceLoanMinPrem
                        'minimummortgage premiums
                        CalcMtgPremium()

                        mortgagePrevPrem = Prem
                        'Note - use cheaper loan now exceeded
                        Policy = mortgagePolicy
                        ' mortgagePolicy becomes policy the mortgage premium subroutines
                        MinimumPrem = .RefinanceLoanMinPrem
                        'minimummortgage premiums
                        CalcMtgPremium()

                        mortgagePrem = (Prem - mortgagePrevPrem) + (mortgagePrevPrem) * (.RefinanceLoanPctBaseRate)

                        If mortgagePrem < .RefinanceLoanMinPrem Then mortgagePrem = .RefinanceLoanMinPrem
                        rounding(mortgagePrem)

                    Else
                        'Calc full prem on mortgagePolicy
                        Policy = mortgagePolicy
                        ' When the new loan is not larger than the old one, the whole premium is
                        ' charged at the base rate, for example 700 × 0.6 = 420.
                        MinimumPrem = .RefinanceLoanMinPrem
                        'minimummortgage premiums
                        CalcMtgPremium()

                        mortgagePrem = (Prem) * (.RefinanceLoanPctBaseRate)

                        If mortgagePrem < .RefinanceLoanMinPrem Then mortgagePrem = .RefinanceLoanMinPrem
                        rounding(mortgagePrem)

                    End If

                Case Else
                    PremCalcErrorCode = 1290
                    mortgagePrem = 0

            End Select


            ExitPremCalcSub(ownersPrem, mortgagePrem, typeEstateCode, NewHomeDiscPrem)
        End With
    End Sub
    ''' <summary>
    ''' Estate code 13: the owners premium with any reissue credit, then the simultaneous mortgage
    ''' and excess premium as in Statement720. Here the multiplier test is below 0.99, and the
    ''' flag-5 exit is checked on its own.
    ''' </summary>
    Private Sub Statement1300(ByRef ownersPrem As Decimal, ByRef mortgagePrem As Decimal, ByRef ownersPolicy As Decimal, ByRef mortgagePolicy As Decimal, ByRef typeEstateCode As Short, ByRef NewHomeDiscPrem As Decimal, ByRef ownReIssueRate As Decimal, ByRef ownReIssuePrem As Decimal, ByRef OwnersPrevPolicy As Decimal, ByRef ageOwnersPrevPolicy As Short, ByRef mtgReIssueRate As Decimal, ByRef mtgReIssuePrem As Decimal, ByRef mortgagePrevPolicy As Decimal, ByRef ageLoanPrevPolicy As Short, ByRef extensionPriorBalance As Decimal, ByRef extensionDiscount As Short, ByRef mortgageExcessPolicyPremium As Decimal, ByRef PremCalcErrorCode As Short)
        '                           First/Only Owner premium, inc. MtgExcessPolicyPrem if Mort > Owner
        ' Owners policies cannot involve substitution or construction loans
        ' process any estate code
        '    2 and 3   In the commercial section the premium can differ but i can't identify anything
        '    other than the estate code
        With FileInfo.Instance.premCalc
            If ownersPolicy <= 0 Then
                'Give ERROR message  Formatted number
                PremCalcErrorCode = 1300

            End If
            Policy = ownersPolicy
            MinimumPrem = .MinimumOwnPrem
            CalcOwnersPremium(ownersPolicy, mortgagePolicy)
            ownersPrem = Prem
            If OwnersPrevPolicy <> 0 Then
                SaveOwnersPrevPolicy = OwnersPrevPolicy
                If OwnersPrevPolicy > ownersPolicy Then OwnersPrevPolicy = ownersPolicy
                MinimumPrem = .OwnReissueMinPrem
                CalcOwnersReissue(ownersPolicy, mortgagePolicy, typeEstateCode, ownReIssueRate, ownReIssuePrem, OwnersPrevPolicy, ageOwnersPrevPolicy)
                OwnersPrevPolicy = SaveOwnersPrevPolicy
                ownersPrem = ownReIssueRate + (ownersPrem - ownReIssuePrem)
                If ownersPrem < .MinimumOwnPrem Then
                    ownersPrem = .MinimumOwnPrem
                    ownReIssuePrem = .MinimumOwnPrem
                    ownReIssueRate = .MinimumOwnPrem

                End If
            End If
            rounding(ownersPrem)

            If mortgagePolicy <= 0 Then
                'Give ERROR message  Formatted number
                PremCalcErrorCode = 1320

            End If
            'this code is duplicated from 720

            If .SIMinimumFlag = 2 Then

                ' The same SI table pick as Statement720, also written into the shared settings.
                For kStep = 0 To .NSIPremiumRateSteps
                    If kStep = .NSIPremiumRateSteps Then
                        .SimultaneousLoanPremium = .SIPremiumChargeTable(kStep)
                    Else

                        If mortgagePolicy <= .SIPremiumMaxLiabilityTable(CInt(kStep)) Then
                            .SimultaneousLoanPremium = .SIPremiumChargeTable(kStep)
                            Exit For
                        End If

                    End If
                Next kStep
            End If

            ' Nonzero values under 0.99 are multipliers on the mortgage premium for the smaller
            ' amount; other values are flat charges.
            If .SimultaneousLoanPremium < .99 AndAlso .SimultaneousLoanPremium <> 0 Then

                Policy = mortgagePolicy
                If mortgagePolicy > ownersPolicy Then Policy = ownersPolicy
                MinimumPrem = .MinimumMtgPrem
                'minimummortgage premiums
                CalcMtgPremium()
                ' This is the mortgage premium
                SLPWork = .SimultaneousLoanPremium * Prem

                If .SIMinimumFlag = 1 Then
                    If SLPWork < .simultMinLoanPrem Then SLPWork = .simultMinLoanPrem
                Else

                    If SLPWork < .MinimumMtgPrem Then SLPWork = .MinimumMtgPrem

                End If

                rounding(SLPWork)
                mortgagePrem = SLPWork
            Else
                mortgagePrem = .SimultaneousLoanPremium
            End If
            If mortgagePolicy <= ownersPolicy Then
                ExitPremCalcSub(ownersPrem, mortgagePrem, typeEstateCode, NewHomeDiscPrem)
                Exit Sub
            End If

            If .SIMinimumFlag = 5 Then
                ExitPremCalcSub(ownersPrem, mortgagePrem, typeEstateCode, NewHomeDiscPrem)
                Exit Sub
            End If
            ' Raw premiums with a zero minimum, so the difference is only the excess cover.
            MinimumPrem = 0
            Policy = ownersPolicy
            CalcMtgPremium()
            NoReIssueOwnersPrem = Prem

            Policy = mortgagePolicy
            CalcMtgPremium()
            mortgageExcessPolicyPremium = Prem - NoReIssueOwnersPrem
            mortgagePrem = mortgagePrem + mortgageExcessPolicyPremium
            rounding(mortgagePrem)
            ExitPremCalcSub(ownersPrem, mortgagePrem, typeEstateCode, NewHomeDiscPrem)

        End With
    End Sub
    ''' <summary>
    ''' Extension-table premium on Policy into Prem, floored at MinimumPrem and rounded to cents. An
    ''' amount at or below the first row's liability gets only the minimum.
    ''' </summary>
    Private Sub CalcMtgExtensionPremium()
        With FileInfo.Instance.premCalc
            Prem = 0
            If Policy <= 0 Then Exit Sub


            ' Rounds Policy up to a whole number of roundup units. The Integer conversion may
            ' round either way, and the test adds one unit whenever it fell short. Example with a
            ' unit of 100: 607.38 gives 6, 600 is short, so 700; 660 gives 7, 700 is not short, so
            ' 700.
            Hundreds = Policy / .MtgExtensionRatingRoundUp

            NxtHundred = 0

            If Hundreds * .MtgExtensionRatingRoundUp < Policy Then NxtHundred = .MtgExtensionRatingRoundUp

            Hundreds = Hundreds * .MtgExtensionRatingRoundUp + NxtHundred

            kStep = 0
            ' Band lookup: find k with row k-1 < amount ≤ row k, and price from row k-1 as its
            ' base premium plus its per-unit rate for the amount above its liability; past the
            ' last row, the last row is used. Example: rows (10000, 100, 2) and (50000, 180, 1.5)
            ' with a unit of 100 price 25000 as 100 + 15000 × 2 / 100 = 400.
            If (Hundreds > .MtgExtensionLiabilityTable(0)) Then

                Dim IF_FOUND As Short = 0
                For kStep = 1 To CShort(.NMtgExtensionRateSteps)
                    If Hundreds > .MtgExtensionLiabilityTable(kStep - 1) And Hundreds <= .MtgExtensionLiabilityTable(kStep) Then
                        IF_FOUND = 1
                        Exit For
                    End If
                Next kStep

                If IF_FOUND = 0 Then kStep = CShort(.NMtgExtensionRateSteps) + 1

                StepPrem = ((Hundreds - .MtgExtensionLiabilityTable(kStep - 1)) * .MtgExtensionRateTable(kStep - 1)) / .MtgExtensionRatingRoundUp
                Prem = .MtgExtensionStepBasePrem(kStep - 1) + StepPrem

            End If

            ' The floor comes after the lookup, so an amount below the first band is charged
            ' MinimumPrem.
            If Prem < MinimumPrem Then Prem = MinimumPrem
            rounding(Prem)
        End With
    End Sub
    ''' <summary>
    ''' Construction-table premium on Policy into Prem, with the same rounding, lookup and minimum
    ''' as the extension table. Under MtgExtensionTypeFlag 7 the unit is 1000 above 100000, and the
    ''' routine sets it to 100 when it ends, whatever the file held.
    ''' </summary>
    Private Sub CalcConstructPremium()
        With FileInfo.Instance.premCalc
            Prem = 0
            ' Even an amount of zero or below resets the flag-7 unit to 100 before returning a
            ' zero premium.
            If Policy <= 0 Then
                If .MtgExtensionTypeFlag = 7 Then .ConstructRatingRoundUp = 100
                Exit Sub
            End If

            'Employee changes cannot reduce the RoundUp i.e. enforces that it
            'can only jump up $1000 increments
            If Policy > 100000 And .MtgExtensionTypeFlag = 7 Then .ConstructRatingRoundUp = 1000
            Hundreds = Policy / .ConstructRatingRoundUp

            NxtHundred = 0

            If (Hundreds * .ConstructRatingRoundUp) < Policy Then NxtHundred = .ConstructRatingRoundUp

            Hundreds = (Hundreds * .ConstructRatingRoundUp) + NxtHundred

            kStep = 0

            If Hundreds > .ConstructLiabilityTable(0) Then
                Dim IF_FOUND As Integer = 0
                For kStep = 1 To CInt(.NConstructRateSteps)
                    If Hundreds > .ConstructLiabilityTable(kStep - 1) And Hundreds <= .ConstructLiabilityTable(kStep) Then
                        IF_FOUND = 1
                        Exit For
                    End If
                Next kStep
                If IF_FOUND = 0 Then kStep = CInt(.NConstructRateSteps) + 1
                StepPrem = ((Hundreds - .ConstructLiabilityTable(kStep - 1)) * .ConstructRateTable(kStep - 1)) / .ConstructRatingRoundUp
                Prem = .ConstructStepBasePrem(kStep - 1) + StepPrem
            End If

            If Prem < MinimumPrem Then Prem = MinimumPrem
            rounding(Prem)

            If .MtgExtensionTypeFlag = 7 Then .ConstructRatingRoundUp = 100
        End With
    End Sub
    ''' <summary>
    ''' Second-mortgage table premium on Policy into Prem, following the same pattern and flag-7
    ''' unit switch as CalcConstructPremium.
    ''' </summary>
    Private Sub Calc2ndMtgPremium()
        With FileInfo.Instance.premCalc
            Prem = 0
            If Policy <= 0 Then
                If .MtgExtensionTypeFlag = 7 Then .SecondRatingRoundUp = 100
                Exit Sub
            End If

            'Employee changes cannot reduce the RoundUp i.e. enforces that it
            'can only jump up $1000 increments
            If Policy > 100000 And .MtgExtensionTypeFlag = 7 Then .SecondRatingRoundUp = 1000
            ' A roundup of zero or below divides by 100 instead when counting units.
            If .SecondRatingRoundUp > 0 Then
                Hundreds = Policy / .SecondRatingRoundUp
            Else
                Hundreds = Policy / 100
            End If
            NxtHundred = 0
            If Hundreds * .SecondRatingRoundUp < Policy Then NxtHundred = .SecondRatingRoundUp
            Hundreds = Hundreds * .SecondRatingRoundUp + NxtHundred

            kStep = 0
            If (Hundreds > .SecondLiabilityTable(0)) Then
                Dim IF_FOUND As Integer = 0
                For kStep = 1 To CInt(.NSecondRateSteps)
                    'This if statement s.b. like the other 2
                    If Hundreds > .SecondLiabilityTable(kStep - 1) And Hundreds <= .SecondLiabilityTable(kStep) Then
                        IF_FOUND = 1
                        Exit For
                    End If
                Next kStep

                If IF_FOUND = 0 Then kStep = CInt(.NSecondRateSteps) + 1
                'Compute step rate which is a factor * the step rate
                StepPrem = ((Hundreds - .SecondLiabilityTable(kStep - 1)) * .SecondRateTable(kStep - 1)) / .SecondRatingRoundUp
                Prem = .SecondStepBasePrem(kStep - 1) + StepPrem
            End If

            If Prem < MinimumPrem Then Prem = MinimumPrem
            rounding(Prem)

            If .MtgExtensionTypeFlag = 7 Then .SecondRatingRoundUp = 100
        End With
    End Sub
    ''' <summary>
    ''' Prices the previous amount from the mortgage-reissue columns of the six-column table into
    ''' mtgReIssueRate. It also puts the full mortgage premium on that same amount into
    ''' mtgReIssuePrem, so a caller can swap one for the other. With ReissueRateCalcFlag 1, the
    ''' previous amount is raised to the mortgage amount, and the caller receives that change
    ''' through the ByRef argument. Policy is left holding the previous amount.
    ''' </summary>
    Private Sub CalcReissOnMtgReissTable(ByRef mtgReIssueRate As Decimal, ByRef mtgReIssuePrem As Decimal, ByRef mortgagePolicy As Decimal, ByRef OwnersPrevPolicy As Decimal)
        '             Reiss on mortgage reissue table 10/10/93 - change mtgReIssueRate from rate to dollar amount
        With FileInfo.Instance.premCalc
            If .ReissueRateCalcFlag = 1 AndAlso mortgagePolicy > OwnersPrevPolicy Then
                OwnersPrevPolicy = mortgagePolicy
            End If

            If Policy > 100000 And .MtgExtensionTypeFlag = 7 Then .ReissueRatingRoundup = 1000

            Policy = OwnersPrevPolicy
            mtgReIssueRate = 0
            mtgReIssuePrem = 0
            Hundreds = Policy / .ReissueRatingRoundup
            NxtHundred = 0
            If Hundreds * .ReissueRatingRoundup < Policy Then NxtHundred = .ReissueRatingRoundup
            Hundreds = Hundreds * .ReissueRatingRoundup + NxtHundred

            kStep = 0
            ' At or below the first row, both outputs stay zero and no credit is given.
            If Hundreds <= .ReissMtgLiabilityTable(0) Then


                If .MtgExtensionTypeFlag = 7 Then .ReissueRatingRoundup = 100
                Exit Sub
            End If

            'Have to loop up higher
            Dim IF_FOUND As Short = 0
            For kStep = 1 To CShort(.NReissueRateSteps)
                'This if statement s.b. like the other 2
                If Hundreds > .ReissMtgLiabilityTable(kStep - 1) And Hundreds <= .ReissMtgLiabilityTable(kStep) Then
                    IF_FOUND = 1
                    Exit For
                End If
            Next kStep

            If IF_FOUND = 0 Then kStep = CShort(.NReissueRateSteps) + 1
            'Compute step rate which is a factor * the step rate
            StepPrem = ((Hundreds - .ReissMtgLiabilityTable(kStep - 1)) * .ReissMtgRateTable(kStep - 1)) / .ReissueRatingRoundup
            mtgReIssueRate = .ReissMtgStepBasePrem(kStep - 1) + StepPrem
            rounding(mtgReIssueRate)
            ' Uses the caller's MinimumPrem and the same Policy, so the full premium is taken on
            ' the previous amount.
            CalcMtgPremium()
            mtgReIssuePrem = Prem

            If .MtgExtensionTypeFlag = 7 Then .ReissueRatingRoundup = 100
        End With
    End Sub
    ''' <summary>
    ''' Computes the reissue pair for a previous policy: ownReIssuePrem is the full premium on the
    ''' reissued amount and ownReIssueRate is the reduced charge. Callers subtract the first and add
    ''' the second. The amounts are passed by value, so adjusting the previous amount here does not
    ''' reach the caller. Table layout 0 uses a flat percentage, 5 a percentage by age, and any
    ''' other layout the reissue step table.
    ''' </summary>
    Private Sub CalcOwnersReissue(ownersPolicy As Decimal, mortgagePolicy As Decimal, typeEstateCode As Short, ByRef ownReIssueRate As Decimal, ByRef ownReIssuePrem As Decimal, OwnersPrevPolicy As Decimal, ageOwnersPrevPolicy As Short)
        'This is the owners reissue and the mortgage reissue of a policy
        With FileInfo.Instance.premCalc
            ' With the combined calculation on, the reissued amount is at least the larger of the
            ' current owners and mortgage amounts.
            If .ReissueRateCalcFlag = 1 Then
                If ownersPolicy > OwnersPrevPolicy Then OwnersPrevPolicy = ownersPolicy
                If mortgagePolicy > OwnersPrevPolicy Then OwnersPrevPolicy = mortgagePolicy
            End If

            If OwnersPrevPolicy > 100000 And .MtgExtensionTypeFlag = 7 Then .ReissueRatingRoundup = 1000

            Policy = OwnersPrevPolicy
            ownReIssueRate = 0
            ownReIssuePrem = 0
            'Looking for the principal amount of the liability this is the base
            'for determining if liability right next to a base is counted
            If (.ReissueRateStepsFlag = 0) Then

                ' Example: a full premium of 600 on the reissued amount with OwnersReissueRate 0.6
                ' gives a charge of 360, a credit of 240. Past MaxYearsOwnersReissue the rate is
                ' 1, so there is no credit.
                RateAppliedPct = .OwnersReissueRate
                If .YearsCountOwnersReissue <> 0 Then
                    If ageOwnersPrevPolicy > .MaxYearsOwnersReissue Then RateAppliedPct = 1
                    If ageOwnersPrevPolicy < 0 Then RateAppliedPct = 1
                End If
                ' Estate code 1 caps at the mortgage amount and prices from the mortgage table;
                ' other codes cap at the owners amount and use the owners table.
                If typeEstateCode = 1 Then
                    If Policy > mortgagePolicy Then Policy = mortgagePolicy
                Else
                    If Policy > ownersPolicy Then Policy = ownersPolicy
                End If
                If typeEstateCode = 1 Then
                    CalcMtgPremium()
                Else
                    CalcOwnersPremium(ownersPolicy, mortgagePolicy)
                End If

                ownReIssuePrem = Prem                'Compute reissue
                ownReIssueRate = Prem * RateAppliedPct
                rounding(ownReIssueRate)
                If .MtgExtensionTypeFlag = 7 Then .ReissueRatingRoundup = 100


            ElseIf .ReissueRateStepsFlag = 5 Then


                ' An age past the last year limit takes the last row's multiplier; otherwise the
                ' first row whose limit covers the age is used. Example: with limits 3, 5 and 10,
                ' an age of 4 picks the second row.
                If ageOwnersPrevPolicy > .ReissueYears(.NReissueRateSteps) Then RateAppliedPct = .ReissueYearDiscount(.NReissueRateSteps)
                For kStep = 0 To CShort(.NReissueRateSteps)
                    If ageOwnersPrevPolicy <= .ReissueYears(kStep) Then
                        RateAppliedPct = .ReissueYearDiscount(kStep)
                        Exit For
                    End If
                Next kStep
                ' Codes 1 and 10 cap at the mortgage amount, and code 10 still prices from the
                ' owners table.
                If typeEstateCode = 1 OrElse typeEstateCode = 10 Then
                    If Policy > mortgagePolicy Then Policy = mortgagePolicy
                    If typeEstateCode = 10 Then
                        CalcOwnersPremium(ownersPolicy, mortgagePolicy)
                    Else
                        CalcMtgPremium()
                    End If
                Else
                    If Policy > ownersPolicy Then Policy = ownersPolicy
                    CalcOwnersPremium(ownersPolicy, mortgagePolicy)
                End If
                ownReIssuePrem = Prem                ' Compute reissue premium = premium * 1-rate
                ownReIssueRate = Prem * RateAppliedPct
                rounding(ownReIssueRate)
                If .MtgExtensionTypeFlag = 7 Then .ReissueRatingRoundup = 100

            ElseIf (.ReissueRateStepsFlag = 0 OrElse .ReissueRateStepsFlag = 5)
                '                       SKIP stepsflag=0 Reisseu5
            Else


                ' Step-table method: ownReIssueRate is the reissue table's own premium on the
                ' previous amount, not a percentage of another premium.
                If Policy <= 0 Then
                    If .MtgExtensionTypeFlag = 7 Then .ReissueRatingRoundup = 100
                Else

                    Hundreds = Policy / .ReissueRatingRoundup
                    NxtHundred = 0
                    If Hundreds * .ReissueRatingRoundup < Policy Then NxtHundred = .ReissueRatingRoundup
                    Hundreds = Hundreds * .ReissueRatingRoundup + NxtHundred
                    kStep = 0
                    ' At or below the first row the routine returns with both outputs zero, so no
                    ' credit is given.
                    If Hundreds <= .ReissueLiabilityTable(0) Then
                        If .MtgExtensionTypeFlag = 7 Then .ReissueRatingRoundup = 100
                        Exit Sub

                    End If
                    Dim IF_FOUND As String = String.Empty
                    For kStep = 1 To CShort(.NReissueRateSteps)
                        If Hundreds > .ReissueLiabilityTable(kStep - 1) And Hundreds <= .ReissueLiabilityTable(kStep) Then
                            IF_FOUND = "CalcReisseuPremiumStep1"
                            Exit For
                        End If
                    Next kStep
                    If IF_FOUND = String.Empty Then kStep = CShort(.NReissueRateSteps) + 1
                    'Compute step rate which is a factor * the step rate
                    StepPrem = ((Hundreds - .ReissueLiabilityTable(kStep - 1)) * .ReissueRateTable(kStep - 1)) / .ReissueRatingRoundup
                    ownReIssueRate = .ReissueStepBasePrem(kStep - 1) + StepPrem
                    rounding(ownReIssueRate)
                    ' The full premium that the charge replaces is taken on the previous amount
                    ' capped at the owners amount. For estate code 1 under the combined
                    ' calculation it is taken on the mortgage amount.
                    If Policy > ownersPolicy Then
                        Policy = ownersPolicy
                    End If
                    If .ReissueRateCalcFlag = 1 And typeEstateCode = 1 Then
                        Policy = mortgagePolicy
                    End If
                    CalcOwnersPremium(ownersPolicy, mortgagePolicy)      'Compute reissue
                    ownReIssuePrem = Prem

                    If .MtgExtensionTypeFlag = 7 Then .ReissueRatingRoundup = 100

                End If
            End If
        End With
    End Sub
    ''' <summary>
    ''' Owners-table premium on Policy into Prem, floored at MinimumPrem and rounded to cents. It
    ''' uses the unit rounding and band lookup described in CalcMtgExtensionPremium, with the flag-7
    ''' unit switch.
    ''' </summary>
    Private Sub CalcOwnersPremium(ownersPolicy As Decimal, mortgagePolicy As Decimal)
        With FileInfo.Instance.premCalc
            Prem = 0
            If Policy <= 0 Then
                If .MtgExtensionTypeFlag = 7 Then .OwnRatingRoundUp = 100
                Exit Sub

            End If

            ' Under SIMinimumFlag 5 a larger mortgage amount replaces Policy, so the owners
            ' premium covers the mortgage amount. Policy keeps that larger amount afterwards.
            If (.SIMinimumFlag = 5 And mortgagePolicy > ownersPolicy) Then Policy = mortgagePolicy
            'WI ONLY

            'Employee changes cannot reduce the RoundUp i.e. enforces that it
            'can only jump up $1000 increments
            If Policy > 100000 And .MtgExtensionTypeFlag = 7 Then .OwnRatingRoundUp = 1000
            Hundreds = Policy / .OwnRatingRoundUp
            NxtHundred = 0
            If Hundreds * .OwnRatingRoundUp < Policy Then NxtHundred = .OwnRatingRoundUp
            Hundreds = Hundreds * .OwnRatingRoundUp + NxtHundred

            kStep = 0
            If Hundreds > .OwnLiabilityTable(0) Then
                Dim IF_FOUND As String = String.Empty
                For kStep = 1 To CShort(.NOwnRateSteps)
                    If Hundreds > .OwnLiabilityTable(kStep - 1) And Hundreds <= .OwnLiabilityTable(kStep) Then
                        IF_FOUND = "CalcOwnersPrem1"
                        Exit For
                    End If
                Next kStep
                If IF_FOUND = String.Empty Then kStep = CShort(.NOwnRateSteps) + 1

                'Compute step rate which is a factor * the step rate
                StepPrem = ((Hundreds - .OwnLiabilityTable(kStep - 1)) * .OwnRateTable(kStep - 1)) / .OwnRatingRoundUp
                Prem = .OwnStepBasePrem(kStep - 1) + StepPrem
            End If

            If Prem < MinimumPrem Then Prem = MinimumPrem
            rounding(Prem)

            If .MtgExtensionTypeFlag = 7 Then .OwnRatingRoundUp = 100
        End With
    End Sub
    ''' <summary>
    ''' Final step of the pricing routines: it subtracts a new-home discount and applies
    ''' whole-dollar rounding when the settings ask for it.
    ''' </summary>
    Private Sub ExitPremCalcSub(ByRef ownersPrem As Decimal, ByRef mortgagePrem As Decimal, ByRef typeEstateCode As Short, ByRef NewHomeDiscPrem As Decimal)
        With FileInfo.Instance.premCalc
            ' The discount comes off mortgagePrem for estate code 1 and off ownersPrem for codes
            ' 3, 7 and 13, floored at NewHomeMinPrem. Other codes ignore it.
            If NewHomeDiscPrem > 0 Then
                If typeEstateCode = 1 Then
                    mortgagePrem = mortgagePrem - NewHomeDiscPrem
                    If mortgagePrem < .NewHomeMinPrem Then
                        mortgagePrem = .NewHomeMinPrem
                    End If
                    rounding(mortgagePrem)
                End If

                If typeEstateCode = 3 Or typeEstateCode = 7 Or typeEstateCode = 13 Then
                    ownersPrem = ownersPrem - NewHomeDiscPrem
                    If ownersPrem < .NewHomeMinPrem Then
                        ownersPrem = .NewHomeMinPrem
                    End If
                    rounding(ownersPrem)
                End If

            End If

            ' MtgExtensionTypeFlag 8 or 9 forces rounding mode 1 or 2 and stores it in the shared
            ' settings, so the mode persists for later calls.
            If .MtgExtensionTypeFlag = 8 Then .PremRoundUpDown = 1
            If .MtgExtensionTypeFlag = 9 Then .PremRoundUpDown = 2
            ' Any nonzero mode rounds both premiums. Under modes 1 and 2 a zero premium stays
            ' zero.
            If .PremRoundUpDown Then
                ROUNDOL(ownersPrem, .PremRoundUpDown)
                ROUNDOL(mortgagePrem, .PremRoundUpDown)
            End If
        End With
    End Sub
    ''' <summary>
    ''' Rounds a premium to whole dollars. Mode 1 adds 0.99 and truncates, so 123.45 becomes 124,
    ''' 123.01 becomes 124 and 123.00 stays 123. Mode 2 rounds to the nearest dollar with halves
    ''' going up. Any other mode shows a critical message box and leaves the amount as it was.
    ''' </summary>
    Sub ROUNDOL(ByRef Amount As Decimal, ByVal PremRoundUpDown As Short)
        Try
            If PremRoundUpDown = 1 Then

                Amount = Fix(Amount + 0.99)

            ElseIf PremRoundUpDown = 2 Then

                ' CInt rounds a half to the even dollar, which can go down. When that leaves
                ' exactly 0.5 behind, a cent is added so the final conversion rounds up. Example:
                ' 122.50 becomes 122.51 and then 123, while 123.50 already converts to 124.
                Dim TmpWrkNbr As Integer = CInt(Amount)

                If Amount - TmpWrkNbr = 0.5 Then
                    Amount = Amount + 0.01
                End If

                TmpWrkNbr = Val(CStr(Amount))
                Amount = TmpWrkNbr

            Else
                MsgBox(Err.Description + " @ " + "ROUNDOL", MsgBoxStyle.Critical, Windows.Forms.Form.ActiveForm.Text)
            End If

        Catch ex As Exception
            MsgBox("Invalid type of rounding (" & CStr(PremRoundUpDown) & ")" & " @ " & "ROUNDOL", MsgBoxStyle.Critical, Windows.Forms.Form.ActiveForm.Text)
        End Try
    End Sub
    ''' <summary>
    ''' Mortgage-table premium on Policy into Prem, floored at MinimumPrem and rounded to cents. It
    ''' uses the same unit rounding and band formula as CalcMtgExtensionPremium, with the flag-7
    ''' switch to a 1000 unit above 100000 that is reset to 100 afterwards. Many routines call it
    ''' twice to take the difference between two amounts.
    ''' </summary>
    Private Sub CalcMtgPremium()
        With FileInfo.Instance.premCalc
            Prem = 0

            If Policy <= 0 Then
                If .MtgExtensionTypeFlag = 7 Then .MtgRatingRoundUp = 100
                Exit Sub
            End If

            If Policy > 100000 And .MtgExtensionTypeFlag = 7 Then
                .MtgRatingRoundUp = 1000
            End If

            Hundreds = Policy / .MtgRatingRoundUp


            NxtHundred = 0

            If Hundreds * .MtgRatingRoundUp < Policy Then NxtHundred = .MtgRatingRoundUp
            Hundreds = Hundreds * .MtgRatingRoundUp + NxtHundred

            kStep = 0
            If Hundreds > .MtgLiabilityTable(0) Then
            End If
            Dim IF_FOUND As String = String.Empty
            For kStep = 1 To CShort(.NMtgRateSteps)

                If Hundreds > .MtgLiabilityTable(kStep - 1) And Hundreds <= .MtgLiabilityTable(kStep) Then
                    IF_FOUND = "CalcMtgPremium1"
                    Exit For
                End If
            Next kStep
            ' When no band matches, kStep becomes N+1 and the last row prices the amount.
            If IF_FOUND = String.Empty Then kStep = CShort(.NMtgRateSteps) + 1
            StepPrem = ((Hundreds - .MtgLiabilityTable(kStep - 1)) * .MtgRateTable(kStep - 1)) / .MtgRatingRoundUp
            Prem = .MtgStepBasePrem(kStep - 1) + StepPrem

            If Prem < MinimumPrem Then
                Prem = MinimumPrem
            End If

            rounding(Prem)

            If .MtgExtensionTypeFlag = 7 Then .MtgRatingRoundUp = 100
        End With
    End Sub
    ''' <summary>
    ''' Reissue-table premium on Policy into mtgReIssuePrem, using the three owners-reissue columns;
    ''' mtgReIssueRate is only cleared. An amount at or below the first row gives zero.
    ''' </summary>
    Private Sub CalcMtgReissue(ByRef mtgReIssueRate As Decimal, ByRef mtgReIssuePrem As Decimal)
        With FileInfo.Instance.premCalc
            mtgReIssueRate = 0
            mtgReIssuePrem = 0
            '           Calculate on polcy
            If Policy <= 0 Then
                If .MtgExtensionTypeFlag = 7 Then .ReissueRatingRoundup = 100
                Exit Sub
            End If

            If Policy > 100000 And .MtgExtensionTypeFlag = 7 Then .ReissueRatingRoundup = 1000


            Hundreds = Policy / .ReissueRatingRoundup

            NxtHundred = 0

            If Hundreds * .ReissueRatingRoundup < Policy Then NxtHundred = .ReissueRatingRoundup
            Hundreds = Hundreds * .ReissueRatingRoundup + NxtHundred

            kStep = 0

            If Hundreds <= .ReissueLiabilityTable(0) Then
                If .MtgExtensionTypeFlag = 7 Then .ReissueRatingRoundup = 100
                Exit Sub
            End If
            Dim IF_FOUND As Integer = 0
            For kStep = 1 To CInt(.NReissueRateSteps)
                If Hundreds > .ReissueLiabilityTable(kStep - 1) And Hundreds <= .ReissueLiabilityTable(kStep) Then
                    IF_FOUND = 1
                    Exit For
                End If
            Next kStep
            If IF_FOUND = 0 Then kStep = CInt(.NReissueRateSteps) + 1
            ' The same band formula as the premium tables: the row below the band gives the base
            ' premium, and its rate applies per unit above its liability.
            StepPrem = ((Hundreds - .ReissueLiabilityTable(kStep - 1)) * .ReissueRateTable(kStep - 1)) / .ReissueRatingRoundup
            mtgReIssuePrem = .ReissueStepBasePrem(kStep - 1) + StepPrem
            rounding(mtgReIssuePrem)
            If .MtgExtensionTypeFlag = 7 Then .ReissueRatingRoundup = 100
        End With
    End Sub
    ''' <summary>
    ''' Rounds to cents with halves away from zero: 12.345 becomes 12.35 and -12.345 becomes -12.35.
    ''' The extra 0.000005 in the factor also lifts values just under a half cent, so 12.34499995
    ''' becomes 12.35. The value passes through Double on the way, and errors are suppressed so
    ''' execution continues with the next line.
    ''' </summary>
    Sub rounding(ByRef currencyVar As Decimal)
        On Error Resume Next

        Dim wrkdae As Decimal = currencyVar
        Dim roundfactor As Double = 0.500005

        If wrkdae < 0 Then
            'this rounds negative numbers
            roundfactor = -0.500005
        End If

        Dim wrkPremI As Double = Fix((wrkdae * 100.0R) + roundfactor)
        currencyVar = wrkPremI * 0.01R

    End Sub

End Module
