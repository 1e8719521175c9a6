''' <summary>
''' The premium rate tables of one rate file (FileInfo.Instance.premCalc), as PremiumCalc's
''' GetPremiumRateFile reads them line by line and its Calc routines use them; the premium
''' counterpart of RemittanceCalc. Each table is a list whose upper bound is its step count.
''' </summary>
Public Class PremCalcRates
    ''' <summary>
    ''' The mortgage group sets the shape the other step groups repeat: a Short step count, a
    ''' rounding value and three List(Of Decimal) tables named for liability, step base premium and
    ''' rate.
    ''' </summary>
    Property NMtgRateSteps As Short
    Property MtgRatingRoundUp As Integer
    ''' <summary>
    ''' No List property is created here, so each stays Nothing until it is assigned, and indexing a
    ''' table before then throws.
    ''' </summary>
    Property MtgLiabilityTable As List(Of Decimal)
    Property MtgStepBasePrem As List(Of Decimal)
    Property MtgRateTable As List(Of Decimal)
    Property mtgReIssueRate As Decimal
    Property NOwnRateSteps As Short
    Property OwnRatingRoundUp As Integer
    Property OwnLiabilityTable As List(Of Decimal)
    Property OwnStepBasePrem As List(Of Decimal)
    Property OwnRateTable As List(Of Decimal)
    ''' <summary>
    ''' Flag properties are Short and read 0 when nothing sets them.
    ''' </summary>
    Property ReissueRateCalcFlag As Short
    Property ReissueRateStepsFlag As Short
    Property ReissueRatingRoundup As Integer
    Property ReissueLiabilityTable As List(Of Decimal)
    Property ReissueStepBasePrem As List(Of Decimal)
    Property ReissueRateTable As List(Of Decimal)
    Property NReissueRateSteps As Short
    Property OwnersReissueRate As Decimal
    Property YearsCountOwnersReissue As Short
    Property MaxYearsOwnersReissue As Short
    Property YearsCountMtgReissue As Short
    Property MaxYearsMtgReissue As Short
    Property MtgSubstitutionTypeFlag As Short
    ''' <summary>
    ''' Discounts and percentages in this class are Double while premiums and bases are Decimal, so
    ''' a calculation that mixes them converts between the two types.
    ''' </summary>
    Property MtgSubstitutionDiscount1 As Double
    Property MtgSubstitutionBase1 As Decimal
    Property MtgSubstitutionDiscount2 As Double
    Property MtgSubstitutionMinPrem As Decimal
    Property NMtgSubstitutionSteps As Short
    ''' <summary>
    ''' The substitution years and their discounts are two separate lists, Short and Double, as are
    ''' ReissueYears and ReissueYearDiscount below, and nothing here ties the lengths of a pair
    ''' together.
    ''' </summary>
    Property MtgSubstitutionYears As List(Of Short)
    Property MtgSubstitutionYearDiscount As List(Of Double)
    Property MtgSubstitutionDiscount As Decimal
    Property YearsCountMtgSubstitution As Short
    Property MaxYearsMtgSubstitution As Short
    Property MtgSubstitutionRoundUp As Integer
    Property MtgSubLiabilityTable As List(Of Decimal)
    Property MtgSubStepBasePrem As List(Of Decimal)
    Property MtgSubRateTable As List(Of Decimal)
    Property ConstructLoanFlag As Short
    Property NConstructRateSteps As Short
    ''' <summary>
    ''' The other rating round-up values are Integer, but the construction one is Decimal.
    ''' </summary>
    Property ConstructRatingRoundUp As Decimal
    Property ConstructLiabilityTable As List(Of Decimal)
    Property ConstructStepBasePrem As List(Of Decimal)
    Property ConstructRateTable As List(Of Decimal)
    Property SecondMtgFlag As Short
    Property NSecondRateSteps As Short
    Property SecondRatingRoundUp As Integer
    Property SecondLiabilityTable As List(Of Decimal)
    Property SecondStepBasePrem As List(Of Decimal)
    Property SecondRateTable As List(Of Decimal)
    Property PremRoundUpDown As Short
    Property OwnLeaseMinPrem As Decimal
    Property TwoOwnerMinPrem As Decimal
    Property MtgReissueMinPrem As Decimal
    Property OwnReissueMinPrem As Decimal
    Property SubstLoanMinPrem As Decimal
    Property SecondMtgMinPrem As Decimal
    Property NonConventionalSI As Decimal
    Property SIMinimumFlag As Short
    ''' <summary>
    ''' An unset date holds Date.MinValue, the default for Date.
    ''' </summary>
    Property EffectiveFromDate As Date
    Property EffectiveThruDate As Date
    Property LeaseHoldSimultaneousRate As Double
    Property MaxExtensionDiscount As Double
    Property MinimumMtgPrem As Decimal
    Property MinimumOwnPrem As Decimal
    Property MinimumTSMtgPrem As Decimal
    Property MinimumTSOwnPrem As Decimal
    Property MtgExtensionLiabilityTable As List(Of Decimal)
    Property MtgExtensionMinimumPrem As Decimal
    Property MtgExtensionRateTable As List(Of Decimal)
    Property MtgExtensionRatingRoundUp As Integer
    Property MtgExtensionStepBasePrem As List(Of Decimal)
    Property MtgExtensionTypeFlag As Short
    Property NMtgExtensionRateSteps As Short
    ''' <summary>
    ''' The SI premium group has a step count, but it uses minimum and maximum liability lists with
    ''' a charge list instead of the rate and base-premium lists.
    ''' </summary>
    Property NSIPremiumRateSteps As Short
    Property NewHomeMinPrem As Decimal
    Property RefinanceLoanFlag As Short
    Property RefinanceLoanMinPrem As Decimal
    Property RefinanceLoanPctBaseRate As Double
    Property RefinanceLoanPctNonBaseRate As Double
    Property Reiss7FirstCoverageBase As Decimal
    Property Reiss7FirstCoveragePct As Double
    ''' <summary>
    ''' The Reiss mortgage tables form a further liability, rate and base-premium set, kept apart
    ''' from the Reissue tables above.
    ''' </summary>
    Property ReissMtgLiabilityTable As List(Of Decimal)
    Property ReissMtgRateTable As List(Of Decimal)
    Property ReissMtgStepBasePrem As List(Of Decimal)
    Property ReissueYearDiscount As List(Of Double)
    Property ReissueYears As List(Of Short)
    Property SIPremiumChargeTable As List(Of Decimal)
    Property SIPremiumMaxLiabilityTable As List(Of Decimal)
    Property SIPremiumMinLiabilityTable As List(Of Decimal)
    Property SecondOwnersSimulRate As Double
    Property SimultaneousLoanPremium As Decimal
    Property simultMinLoanPrem As Decimal
End Class
