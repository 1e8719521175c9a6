''' <summary>
''' Holds the rate and remittance settings for several kinds of policy as plain properties, mostly
''' in matching sets of a step count, a rounding amount, a liability table, a step base list and a
''' rate table, plus flags, percentages and minimum amounts. Its one shared method, Initalize, puts
''' an instance into a known empty state. Because the argument is ByRef, a caller passing Nothing
''' gets a new instance back in its own variable, while an existing instance is reset in place.
''' Every numeric property becomes zero and every list becomes a new empty list. A plain New leaves
''' the list properties as Nothing, so Initalize should run before the tables are filled.
''' </summary>
Public Class RemittanceCalc
    ''' <summary>
    ''' The step count is stored apart from the lengths of the three lists in its group, and the
    ''' code here keeps no link between them, so whatever loads a group must keep the count and the
    ''' lists consistent.
    ''' </summary>
    Property NMtgRateSteps As Short
    Property MtgRatingRoundUp As Integer
    Property MtgLiabilityTable As List(Of Decimal)
    Property MtgStepBasePrem As List(Of Decimal)
    Property MtgRateTable As List(Of Decimal)
    Property mtgReIssueRate As Decimal

    Property NOwnRateSteps As Short
    Property OwnRatingRoundUp As Integer
    Property OwnLiabilityTable As List(Of Decimal)
    Property OwnStepBasePrem As List(Of Decimal)
    Property OwnRateTable As List(Of Decimal)
    'DATAFILE==DIDTL
    Property ReissueRateCalcFlag As Short
    Property ReissueRateStepsFlag As Short
    Property ReissueRatingRoundup As Integer
    Property ReissueLiabilityTable As List(Of Decimal)
    Property ReissueStepBasePrem As List(Of Decimal)
    Property ReissueRateTable As List(Of Decimal)

    'DATAFILE==DIDTL==NRATE
    Property NReissueRateSteps As Short
    Property OwnersReissueRate As Decimal
    Property YearsCountOwnersReissue As Short
    Property MaxYearsOwnersReissue As Short

    'DATAFILE==DIDTL==NRATE
    Property YearsCountMtgReissue As Short
    Property MaxYearsMtgReissue As Short
    'DATAFILE==DIDTL==NRATE
    Property MtgSubstitutionTypeFlag As Short
    ''' <summary>
    ''' The two discounts are Double while the base and minimum are Decimal; in VB, mixing them
    ''' gives a Double, which needs an explicit conversion back to Decimal under Option Strict On.
    ''' </summary>
    Property MtgSubstitutionDiscount1 As Double
    Property MtgSubstitutionBase1 As Decimal
    Property MtgSubstitutionDiscount2 As Double
    Property MtgSubstitutionMinPrem As Decimal
    'DATAFILE==DIDTL==NRATE==NPRATE OTHER DATABASE NSUBDISC
    Property NMtgSubstitutionSteps As Short
    'OTHER DATABASE NSUBDISC
    Property MtgSubstitutionYears As List(Of Short)
    Property MtgSubstitutionYearDiscount As List(Of Double)
    Property MtgSubstitutionDiscount As Decimal
    Property YearsCountMtgSubstitution As Short
    Property MaxYearsMtgSubstitution As Short

    Property MtgSubstitutionRoundUp As Integer
    Property MtgSubLiabilityTable As List(Of Decimal)
    Property MtgSubStepBasePrem As List(Of Decimal)
    Property MtgSubRateTable As List(Of Decimal)

    'DATAFILE==DICNST

    Property ConstructLoanFlag As Short
    Property NConstructRateSteps As Short
    ''' <summary>
    ''' Unlike the other rounding amounts, which are Integer, this one is Decimal, so it can hold a
    ''' fractional value.
    ''' </summary>
    Property ConstructRatingRoundUp As Decimal
    Property ConstructLiabilityTable As List(Of Decimal)
    Property ConstructStepBasePrem As List(Of Decimal)
    Property ConstructRateTable As List(Of Decimal)

    'DATAFILE==DI2ND
    Property SecondMtgFlag As Short
    Property NSecondRateSteps As Short
    Property SecondRatingRoundUp As Integer
    Property SecondLiabilityTable As List(Of Decimal)
    Property SecondStepBasePrem As List(Of Decimal)
    Property SecondRateTable As List(Of Decimal)

    Property PremRoundUpDown As Short

    '//Linotronic Caclulation-------------------------------------

    Property OwnLeaseMinPrem As Decimal
    Property TwoOwnerMinPrem As Decimal
    Property MtgReissueMinPrem As Decimal
    Property OwnReissueMinPrem As Decimal
    Property SubstLoanMinPrem As Decimal
    Property SecondMtgMinPrem As Decimal

    Property NonConventionalSI As Decimal
    Property SIMinimumFlag As Short

    'DATAFILE==DIREM
    Property RemitRateRoundUp As Integer
    Property MtgPercent As Double
    Property OwnPercent As Double
    Property MinimumRemit As Decimal
    Property MinimumMtgRemit As Decimal
    Property SimultanIssue As Decimal
    Property minimumOwnRemit As Decimal
    Property FlaStdRemitPct As Double
    ''' <summary>
    ''' This percentage is Single, unlike the Double percentages above, so it keeps only about seven
    ''' significant digits.
    ''' </summary>
    Property FlaRemitPctBeforeFirstOccupantDiscount As Single
    Property RemLiabilityTable As List(Of Decimal)
    Property RemStepBaseAmt As List(Of Decimal)
    Property RemRateTable As List(Of Decimal)
    Property RemitFlag As Short
    Property nRemitRateSteps As Short


    ''' <summary>
    ''' The argument is ByRef so that a new instance created below reaches the caller's variable;
    ''' with ByVal, a caller passing Nothing would still hold Nothing afterwards.
    ''' </summary>
    Public Shared Sub Initalize(ByRef remCalc As RemittanceCalc)
        REM //mtgrate
        If remCalc Is Nothing Then
            remCalc = New RemittanceCalc
        End If
        With remCalc
            .NMtgRateSteps = 0
            .MtgRatingRoundUp = 0
            ' Each list is replaced by a new empty List rather than cleared. Any other code still
            ' holding the old list keeps its contents, and the lists are never Nothing once this
            ' method returns.
            .MtgLiabilityTable = New List(Of Decimal)
            .MtgStepBasePrem = New List(Of Decimal)
            .MtgRateTable = New List(Of Decimal)
            .mtgReIssueRate = 0D
            REM //Ownernrate
            .NOwnRateSteps = 0
            .OwnRatingRoundUp = 0
            .OwnLiabilityTable = New List(Of Decimal)
            .OwnStepBasePrem = New List(Of Decimal)
            .OwnRateTable = New List(Of Decimal)
            'ReissueRate
            .ReissueRateCalcFlag = 0
            .ReissueRateStepsFlag = 0
            .ReissueRatingRoundup = 0
            .ReissueLiabilityTable = New List(Of Decimal)
            .ReissueStepBasePrem = New List(Of Decimal)
            .ReissueRateTable = New List(Of Decimal)
            .NReissueRateSteps = 0
            .OwnersReissueRate = 0D
            .YearsCountOwnersReissue = 0
            .MaxYearsOwnersReissue = 0
            .YearsCountMtgReissue = 0
            .MaxYearsMtgReissue = 0
            'MtgSubstitution---------------------------------
            .MtgSubstitutionTypeFlag = 0
            ' The R, D and ! suffixes make the zero literals Double, Decimal and Single, matching
            ' each property's type.
            .MtgSubstitutionDiscount1 = 0R
            .MtgSubstitutionBase1 = 0D
            .MtgSubstitutionDiscount2 = 0R
            .MtgSubstitutionMinPrem = 0D
            .NMtgSubstitutionSteps = 0
            .MtgSubstitutionYears = New List(Of Short)
            .MtgSubstitutionYearDiscount = New List(Of Double)
            .MtgSubstitutionDiscount = 0D
            .YearsCountMtgSubstitution = 0
            .MaxYearsMtgSubstitution = 0

            .MtgSubstitutionRoundUp = 0
            .MtgSubLiabilityTable = New List(Of Decimal)
            .MtgSubStepBasePrem = New List(Of Decimal)
            .MtgSubRateTable = New List(Of Decimal)
            'DATAFILE==DICNST
            .ConstructLoanFlag = 0
            .NConstructRateSteps = 0
            ' This is assigned 0D because the property is Decimal, unlike the Integer rounding
            ' amounts in the other groups.
            .ConstructRatingRoundUp = 0D
            .ConstructLiabilityTable = New List(Of Decimal)
            .ConstructStepBasePrem = New List(Of Decimal)
            .ConstructRateTable = New List(Of Decimal)
            'DATAFILE==DI2ND
            .SecondMtgFlag = 0
            .NSecondRateSteps = 0
            .SecondRatingRoundUp = 0
            .SecondLiabilityTable = New List(Of Decimal)
            .SecondStepBasePrem = New List(Of Decimal)
            .SecondRateTable = New List(Of Decimal)
            .PremRoundUpDown = 0
            .OwnLeaseMinPrem = 0D
            .TwoOwnerMinPrem = 0D
            .MtgReissueMinPrem = 0D
            .OwnReissueMinPrem = 0D
            .SubstLoanMinPrem = 0D
            .SecondMtgMinPrem = 0D
            .NonConventionalSI = 0D
            .SIMinimumFlag = 0

            ' The remittance group is reset just like the rate groups, with a zero step count and
            ' empty liability, base amount and rate lists.
            .RemitRateRoundUp = 0
            .MtgPercent = 0R
            .OwnPercent = 0R
            .MinimumRemit = 0D
            .MinimumMtgRemit = 0D
            .SimultanIssue = 0D
            .minimumOwnRemit = 0D
            .FlaStdRemitPct = 0R
            .FlaRemitPctBeforeFirstOccupantDiscount = 0!
            .RemLiabilityTable = New List(Of Decimal)
            .RemStepBaseAmt = New List(Of Decimal)
            .RemRateTable = New List(Of Decimal)
            .RemitFlag = 0
            ' Every property declared in the class is reset in this block, so a property added
            ' later stays at its old value on reuse unless it is added here too.
            .nRemitRateSteps = 0
        End With
    End Sub


End Class
