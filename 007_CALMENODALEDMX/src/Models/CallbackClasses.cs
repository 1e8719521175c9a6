/*
 * Two data carriers for premium calculation, with no logic of their own. PremCalc groups rate
 * parameters by premium kind: mortgage, owner, reissue, extension, substitution, construction,
 * second mortgage and refinance. Most groups have a step count, a round-up value, flags, and
 * liability, step base premium and rate lists. PremCalculatorData holds one file's identifiers and
 * policy amounts beside fields for premiums, remittances, contract splits and endorsement lines.
 * Each constructor only sets defaults, mainly so that lists start empty rather than null. Counts
 * such as NMtgRateSteps or nEndorsementItems are stored apart from the lists they describe, so
 * whatever fills an instance must keep each count in step with its lists.
 */
using System;
using System.Collections.Generic;

namespace CALMENO.DAL.EDMX.Models
{
    /// <summary>
    /// Rate parameters for one rate set, held as public mutable fields. Neighbouring fields that
    /// share a prefix (Mtg, Own, Reissue, MtgExtension, MtgSub, Construct, Second, SIPremium)
    /// belong to the same group.
    /// </summary>
    public class PremCalc
    {
        /// <summary>
        /// Puts the object in a known state: numeric fields and flags at zero, and both effective
        /// dates at DateTime.MinValue. Every list is a new empty list, so a loader can call Add
        /// without a null check. simultMinLoanPrem is not set here, but as a decimal field it still
        /// starts at zero.
        /// </summary>
        public PremCalc()
        {
            NMtgRateSteps = 0;
            MtgRatingRoundUp = 0;
            // The three mortgage lists are separate objects, and nothing here keeps their lengths
            // equal, so they have to be filled together.
            MtgLiabilityTable = new List<decimal>();
            MtgStepBasePrem = new List<decimal>();
            MtgRateTable = new List<decimal>();
            mtgReIssueRate = 0;

            NOwnRateSteps = 0;
            OwnRatingRoundUp = 0;
            OwnLiabilityTable = new List<decimal>();
            OwnStepBasePrem = new List<decimal>();
            OwnRateTable = new List<decimal>();

            ReissueRateCalcFlag = 0;
            ReissueRateStepsFlag = 0;
            ReissueRatingRoundup = 0;
            ReissueLiabilityTable = new List<decimal>();
            ReissueStepBasePrem = new List<decimal>();
            ReissueRateTable = new List<decimal>();

            ReissMtgLiabilityTable = new List<decimal>();
            ReissMtgStepBasePrem = new List<decimal>();
            ReissMtgRateTable = new List<decimal>();


            Reiss7FirstCoverageBase = 0;
            Reiss7FirstCoveragePct = 0;

            NReissueRateSteps = 0;
            ReissueYears = new List<short>();
            ReissueYearDiscount = new List<double>();

            MinimumMtgPrem = 0;
            MinimumTSMtgPrem = 0;
            MinimumOwnPrem = 0;
            MinimumTSOwnPrem = 0;
            SimultaneousLoanPremium = 0;
            LeaseHoldSimultaneousRate = 0;
            SecondOwnersSimulRate = 0;

            MtgExtensionTypeFlag = 0;
            NMtgExtensionRateSteps = 0;
            MtgExtensionRatingRoundUp = 0;
            MtgExtensionLiabilityTable = new List<decimal>();
            MtgExtensionStepBasePrem = new List<decimal>();
            MtgExtensionRateTable = new List<decimal>();
            MtgExtensionMinimumPrem = 0;
            MaxExtensionDiscount = 0;
            OwnersReissueRate = 0;
            YearsCountOwnersReissue = 0; 
            MaxYearsOwnersReissue = 0;
            YearsCountMtgReissue = 0;
            MaxYearsMtgReissue = 0;

            MtgSubstitutionTypeFlag = 0;
            MtgSubstitutionDiscount1 = 0;
            MtgSubstitutionBase1 = 0;
            MtgSubstitutionDiscount2 = 0;
            MtgSubstitutionMinPrem = 0;
            NMtgSubstitutionSteps = 0;
            MtgSubstitutionYears = new List<short>();
            MtgSubstitutionYearDiscount = new List<double>();
            MtgSubstitutionDiscount = 0;
            YearsCountMtgSubstitution = 0;
            MaxYearsMtgSubstitution = 0;
            MtgSubstitutionRoundUp = 0;
            MtgSubLiabilityTable = new List<decimal>();
            MtgSubStepBasePrem = new List<decimal>();
            MtgSubRateTable = new List<decimal>();
            ConstructLoanFlag = 0;
            NConstructRateSteps = 0;
            ConstructRatingRoundUp = 0;
            ConstructLiabilityTable = new List<decimal>();
            ConstructStepBasePrem = new List<decimal>();
            ConstructRateTable = new List<decimal>();
            SecondMtgFlag = 0;
            NSecondRateSteps = 0;
            SecondRatingRoundUp = 0;
            SecondLiabilityTable = new List<decimal>();
            SecondStepBasePrem = new List<decimal>();
            SecondRateTable = new List<decimal>();
            PremRoundUpDown = 0;
            OwnLeaseMinPrem = 0;
            TwoOwnerMinPrem = 0;
            MtgReissueMinPrem = 0;
            OwnReissueMinPrem = 0;
            SubstLoanMinPrem = 0;
            SecondMtgMinPrem = 0;
            NonConventionalSI = 0;
            SIMinimumFlag = 0;
            NSIPremiumRateSteps = 0;
            SIPremiumMinLiabilityTable = new List<decimal>();
            SIPremiumMaxLiabilityTable = new List<decimal>();
            SIPremiumChargeTable = new List<decimal>();
            NewHomeMinPrem = 0;
            // DateTime is a value type, so MinValue rather than null is the not-yet-loaded state.
            // A check for an unset effective window has to compare against DateTime.MinValue.
            EffectiveFromDate = DateTime.MinValue;
            EffectiveThruDate = DateTime.MinValue;
            RefinanceLoanFlag = 0;
            RefinanceLoanPctBaseRate = 0;
            RefinanceLoanPctNonBaseRate = 0;
            RefinanceLoanMinPrem = 0;
        }
        /// <summary>
        /// Step count for the mortgage lists below. It is a short and is not derived from their
        /// Count, so it must be set whenever they are filled.
        /// </summary>
        public short NMtgRateSteps;
        public int MtgRatingRoundUp;
        public List<decimal> MtgLiabilityTable;
        public List<decimal> MtgStepBasePrem;
        public List<decimal> MtgRateTable;
        public decimal mtgReIssueRate;

        public short NOwnRateSteps;
        public int OwnRatingRoundUp;
        public List<decimal> OwnLiabilityTable;
        public List<decimal> OwnStepBasePrem;
        public List<decimal> OwnRateTable;

        public short ReissueRateCalcFlag;       // 0 = Given Rate, 1 = Rate Steps, 2 = Base Rate, 3 = Step Range
        public short ReissueRateStepsFlag;      // 0 = Given Rate, 1 = Rate Steps Used from Owners Data for Reissue
        public int ReissueRatingRoundup;
        public List<decimal> ReissueLiabilityTable;
        public List<decimal> ReissueStepBasePrem;
        public List<decimal> ReissueRateTable;
       
       
        /// <summary>
        /// Mortgage reissue lists. Unlike most groups, they have no step count or round-up field of
        /// their own.
        /// </summary>
        public List<decimal> ReissMtgLiabilityTable;
        public List<decimal> ReissMtgStepBasePrem;
        public List<decimal> ReissMtgRateTable;

        /// <summary>
        /// A decimal base paired with a double percentage. C# will not mix decimal and double
        /// implicitly, so arithmetic combining them needs an explicit conversion.
        /// </summary>
        public decimal Reiss7FirstCoverageBase;
        public double Reiss7FirstCoveragePct;

        /// <summary>
        /// NReissueRateSteps is kept apart from ReissueYears (short) and ReissueYearDiscount
        /// (double). The two lists are filled independently, so the loader must keep the count and
        /// both lengths consistent.
        /// </summary>
        public short NReissueRateSteps;
        public List<short> ReissueYears;
        public List<double> ReissueYearDiscount;
        
        public decimal MinimumMtgPrem;
        public decimal MinimumTSMtgPrem;
        public decimal MinimumOwnPrem;
        public decimal MinimumTSOwnPrem;
        public decimal SimultaneousLoanPremium;
        public decimal LeaseHoldSimultaneousRate;
        public decimal SecondOwnersSimulRate;

        public short MtgExtensionTypeFlag;          // 0 = Given Rate, 1 = Rate Steps, 2 = Special Rate 24  (Standard Rate of other policies)
        public short NMtgExtensionRateSteps;
        public int MtgExtensionRatingRoundUp; 
        public List<decimal> MtgExtensionLiabilityTable;
        public List<decimal> MtgExtensionStepBasePrem;
        public List<decimal> MtgExtensionRateTable;
        public decimal MtgExtensionMinimumPrem;
        /// <summary>
        /// MaxExtensionDiscount is a double, while the extension minimum and tables are decimal.
        /// </summary>
        public double MaxExtensionDiscount;
        
        public decimal OwnersReissueRate;

        /// <summary>
        /// Years-count and max-years pairs for owner reissue, mortgage reissue and substitution are
        /// all short and all start at zero.
        /// </summary>
        public short YearsCountOwnersReissue;
        public short MaxYearsOwnersReissue;

        public short YearsCountMtgReissue;
        public short MaxYearsMtgReissue;

        public short MtgSubstitutionTypeFlag;   // 1 = Premium is 25%, 2 = Percent Discount On Initial Loan Rate around Subst Amount, 3 = Special 24 Table, 4 = Substitution 2% over max Loan Pol to amount needed,  5 = 2% over max loan pol to amount needed (amount stays 85% coverage)
        /// <summary>
        /// The two substitution discounts are double and the base is decimal.
        /// MtgSubstitutionDiscount further down is a separate decimal field, despite the similar
        /// name.
        /// </summary>
        public double MtgSubstitutionDiscount1;
        public decimal MtgSubstitutionBase1;
        public double MtgSubstitutionDiscount2;
        public decimal MtgSubstitutionMinPrem;
        /// <summary>
        /// NMtgSubstitutionSteps, like the other counts, is stored apart from the year and discount
        /// lists it goes with.
        /// </summary>
        public short NMtgSubstitutionSteps;
        public List<short> MtgSubstitutionYears;
        public List<double> MtgSubstitutionYearDiscount;
        public decimal MtgSubstitutionDiscount;

        public short YearsCountMtgSubstitution;
        public short MaxYearsMtgSubstitution;

        public int MtgSubstitutionRoundUp;
        public List<decimal> MtgSubLiabilityTable;
        public List<decimal> MtgSubStepBasePrem;
        public List<decimal> MtgSubRateTable;

        public short ConstructLoanFlag;    // 0 = Given Rate, 1 = Use Rate from Mortgage
        public short NConstructRateSteps;
        /// <summary>
        /// ConstructRatingRoundUp is decimal, unlike the int round-up fields of the other groups,
        /// so code treating round-ups alike has to convert it.
        /// </summary>
        public decimal ConstructRatingRoundUp;
       
        public List<decimal> ConstructLiabilityTable;
        public List<decimal> ConstructStepBasePrem;
        public List<decimal> ConstructRateTable;

        public short SecondMtgFlag;        // 0 = Standard Rate, 1 = Special Rate 24,  2 = PA Standard Rate        
        public short NSecondRateSteps;
        public int SecondRatingRoundUp;
         
        public List<decimal> SecondLiabilityTable;
        public List<decimal> SecondStepBasePrem;
        public List<decimal> SecondRateTable;

        public short PremRoundUpDown;   //0 = Roundup, 1 = RoundDown

        public decimal OwnLeaseMinPrem;
        public decimal TwoOwnerMinPrem;
        public decimal MtgReissueMinPrem;
        public decimal OwnReissueMinPrem;
        public decimal SubstLoanMinPrem;
        public decimal SecondMtgMinPrem;
        public decimal NonConventionalSI;

        public short SIMinimumFlag;     // 0 = Premium Flat Fee, 1 = Premium Calculated
        public short NSIPremiumRateSteps;
        /// <summary>
        /// SI charges use a min liability list, a max liability list and a charge list, instead of
        /// the liability, step base and rate trio used by the other groups. NSIPremiumRateSteps is
        /// their separate count.
        /// </summary>
        public List<decimal> SIPremiumMinLiabilityTable;
        public List<decimal> SIPremiumMaxLiabilityTable;
        public List<decimal> SIPremiumChargeTable;

        public decimal NewHomeMinPrem;
        
        public DateTime EffectiveFromDate;
        public DateTime EffectiveThruDate;

        public short RefinanceLoanFlag;     //0 = Given Rate, 1 = Percent Basic Mortgage Prem,  2 = Percent of Non Base Mortgage Prem
        public double RefinanceLoanPctBaseRate;
        public double RefinanceLoanPctNonBaseRate;
        public decimal RefinanceLoanMinPrem;

        public decimal simultMinLoanPrem;
    }

    /// <summary>
    /// Per-file working data for a premium run, all as auto-properties: identifying strings,
    /// underwriter and policy details, amounts, premiums, remittances, contract split factors and
    /// endorsement detail.
    /// </summary>
    public class PremCalculatorData
    {
        /// <summary>
        /// Creates the seven endorsement lists so they are empty, not null. Strings and
        /// cPremiumAndRemittanceTotals are left null until assigned.
        /// </summary>
        public PremCalculatorData()
        {
            this.sEndorsementNames = new List<string>();
            this.cEndorsementCharges = new List<decimal>();
            this.iEndorsementRemitTypes = new List<int>();
            this.rEndorsementPcts = new List<float>();
            this.cEndorsementPremium = new List<decimal>();
            this.cEndorsementRemit = new List<decimal>();
            this.sEndorsementType = new List<string>();

        }

        /// <summary>
        /// Three independent booleans, all false on construction; nothing in this class links them.
        /// </summary>
        public bool useSettings { get; set; }

        public bool Cancel { get; set; }

        public bool premiumsCalculated { get; set; }


        public string dataFileNumber { get; set; }
        public string dataFileTrackingName { get; set; }
        
        public string underwriterIDCode { get; set; }
        public string underwriterIDState { get; set; }
        public string underwriterIDArea { get; set; }
        public string rateFileHeader { get; set; }

        public int policyTypeEstateCode { get; set; }
        public string policyTypeDescription { get; set; }

        public string ownersPolicyNo { get; set; }
        public decimal ownersPolicyAmount { get; set; }

        public string mortgagePolicyNo { get; set; }
        public decimal mortgagePolicyAmount { get; set; }

        /// <summary>
        /// Policy ages are ints and the matching amounts are decimals. An unset age reads as zero,
        /// the same as an explicit zero.
        /// </summary>
        public int reIssuePolicyAge { get; set; }
        public decimal reIssuePolicyAmount { get; set; }
        
        public decimal newHomeDiscount { get; set; }
        public decimal newHomeDiscountCoverage { get; set; }

        public decimal secondOwnersAmount { get; set; }
        public decimal leaseholdAmount { get; set; }

        public int substitutionPolicyAge { get; set; }
        public decimal substitutionPolicyAmount { get; set; }

        public decimal extensionDiscount { get; set; }
        public decimal extensionIncrease { get; set; }

        /// <summary>
        /// Premium fields stay zero until something writes them. sumPolicyPremiumBeforeReissue is
        /// stored on its own and is not computed from the fields around it.
        /// </summary>
        public decimal ownersPolicyPremium { get; set; }
        public decimal mortgagePolicyPremium { get; set; }
        public decimal mortgageExcessPolicyPremium { get; set; }
        public decimal mortgagePolicyPremiumPromulgated { get; set; }
        public decimal endorsementsPremium { get; set; }
        public decimal sumPolicyPremiumBeforeReissue { get; set; }

        public decimal ownersRemittance { get; set; }
        public decimal loanRemittance { get; set; }
        public decimal policyRemittance { get; set; }

        public decimal endorsementRemittance { get; set; }

        /// <summary>
        /// Contract split factors and endorsement percentages are float, while amounts are decimal.
        /// Combining them needs an explicit cast, and float carries fewer significant digits than
        /// decimal.
        /// </summary>
        public float contractSplitPremium { get; set; }
        public float contractSplitOwnerPremium { get; set; }
        public float contractSplitEndorsement { get; set; }
        public bool bUseContractSplit { get; set; }

        /// <summary>
        /// Per-type endorsement counts are plain ints with no link to the endorsement lists below.
        /// </summary>
        public bool bEndorsementPremiumsFromSetlChrgs { get; set; }
        public int nEndorsementsType1 { get; set; }
        public int nEndorsementsType2 { get; set; }
        public int nEndorsementsType3 { get; set; }

        public float endorsementsType1Pct { get; set; }
        public decimal endorsementsType2Amount { get; set; }
        public decimal endorsementsType3Amount { get; set; }

        /// <summary>
        /// nEndorsementItems is not tied to the Count of the endorsement lists, so whoever fills
        /// the lists must also set it.
        /// </summary>
        public int nEndorsementItems { get; set; }
        public List<string> sEndorsementNames { get; set; }
        public List<decimal> cEndorsementCharges { get; set; }
        public List<int> iEndorsementRemitTypes { get; set; }
        public List<float> rEndorsementPcts { get; set; }

        /// <summary>
        /// Two-dimensional totals array. Its size is not fixed here and it stays null until
        /// assigned, so any reader has to check for null first.
        /// </summary>
        public decimal[,] cPremiumAndRemittanceTotals { get; set; }
        public bool bReturnPremiumAndRemittanceTotals { get; set; }
        
        /// <summary>
        /// Two more endorsement lists, created empty in the constructor alongside the four above.
        /// </summary>
        public List<decimal> cEndorsementPremium { get; set; }
        public List<decimal> cEndorsementRemit { get; set; }

        public List<string> sEndorsementType { get; set; }
        
        public string sCallingFormName { get; set; }

    }
}
