/*
 * A COM-visible bag of values for a premium calculation with no logic of its own: underwriter and
 * policy identifiers, policy and endorsement amounts, premium and remittance figures, split values
 * and flags. Money amounts are decimal properties marshaled as COM Currency, the contract split
 * and percentage values are float, and per-endorsement data lives in the StringArray,
 * DecimalArray, IntArray and SingleArray wrappers. The constructor sets nothing, so strings and
 * the array properties are null and numbers zero until a caller fills them.
 */
using System;
using System.Runtime.InteropServices;

namespace CALMENO.COM.Model
{
    [Guid("18888881-ABCD-458c-AB4C-B14AF7283A6B")]
    [ComVisible(true)]
    [ClassInterface(ClassInterfaceType.None)]

    public class PremCalculation
    {
        public PremCalculation()
        {

        }

        public bool useSettings { get; set; }

        public bool Cancel
        {
            get;
            set;
        }
        public bool premiumsCalculated { get; set; }
        public string dataFileNumber { get; set; }

        ///////////////////////////////////////////////
        // Public properties
        //
        public string dataFileTrackingName { get; set; }
        public string underwriterIDCode { get; set; }
        public string underwriterIDState { get; set; }
        public string underwriterIDArea { get; set; }
        public string rateFileHeader { get; set; }
        public int policyTypeEstateCode { get; set; }
        public string policyTypeDescription { get; set; }
        public string ownersPolicyNo { get; set; }
        /// <summary>
        /// COM Currency is a 64-bit integer scaled by 10,000, giving four decimal places and a
        /// range of about plus or minus 922 trillion; every decimal property here carries the same
        /// attributes on its getter and setter.
        /// </summary>
        public decimal ownersPolicyAmount { [return: MarshalAs(UnmanagedType.Currency)] get; [param: MarshalAs(UnmanagedType.Currency)] set; }
        public string mortgagePolicyNo { get; set; }
        public decimal mortgagePolicyAmount { [return: MarshalAs(UnmanagedType.Currency)] get; [param: MarshalAs(UnmanagedType.Currency)] set; }
        public int reIssuePolicyAge { get; set; }
        public decimal reIssuePolicyAmount { [return: MarshalAs(UnmanagedType.Currency)] get; [param: MarshalAs(UnmanagedType.Currency)] set; }
        public decimal newHomeDiscount { [return: MarshalAs(UnmanagedType.Currency)] get; [param: MarshalAs(UnmanagedType.Currency)] set; }
        public decimal newHomeDiscountCoverage { [return: MarshalAs(UnmanagedType.Currency)] get; [param: MarshalAs(UnmanagedType.Currency)] set; }
        public decimal secondOwnersAmount { [return: MarshalAs(UnmanagedType.Currency)] get; [param: MarshalAs(UnmanagedType.Currency)] set; }
        public decimal leaseholdAmount { [return: MarshalAs(UnmanagedType.Currency)] get; [param: MarshalAs(UnmanagedType.Currency)] set; }
        public int substitutionPolicyAge { get; set; }
        public decimal substitutionPolicyAmount { [return: MarshalAs(UnmanagedType.Currency)] get; [param: MarshalAs(UnmanagedType.Currency)] set; }
        public decimal extensionDiscount { [return: MarshalAs(UnmanagedType.Currency)] get; [param: MarshalAs(UnmanagedType.Currency)] set; }
        public decimal extensionIncrease { [return: MarshalAs(UnmanagedType.Currency)] get; [param: MarshalAs(UnmanagedType.Currency)] set; }
        public decimal ownersPolicyPremium { [return: MarshalAs(UnmanagedType.Currency)] get; [param: MarshalAs(UnmanagedType.Currency)] set; }
        public decimal mortgagePolicyPremium { [return: MarshalAs(UnmanagedType.Currency)] get; [param: MarshalAs(UnmanagedType.Currency)] set; }
        public decimal mortgageExcessPolicyPremium { [return: MarshalAs(UnmanagedType.Currency)] get; [param: MarshalAs(UnmanagedType.Currency)] set; }
        public decimal mortgagePolicyPremiumPromulgated { [return: MarshalAs(UnmanagedType.Currency)] get; [param: MarshalAs(UnmanagedType.Currency)] set; }
        public decimal endorsementsPremium { [return: MarshalAs(UnmanagedType.Currency)] get; [param: MarshalAs(UnmanagedType.Currency)] set; }
        public decimal sumPolicyPremiumBeforeReissue { [return: MarshalAs(UnmanagedType.Currency)] get; [param: MarshalAs(UnmanagedType.Currency)] set; }
        public decimal ownersRemittance { [return: MarshalAs(UnmanagedType.Currency)] get; [param: MarshalAs(UnmanagedType.Currency)] set; }
        public decimal loanRemittance { [return: MarshalAs(UnmanagedType.Currency)] get; [param: MarshalAs(UnmanagedType.Currency)] set; }
        public decimal policyRemittance { [return: MarshalAs(UnmanagedType.Currency)] get; [param: MarshalAs(UnmanagedType.Currency)] set; }
        public decimal endorsementRemittance { [return: MarshalAs(UnmanagedType.Currency)] get; [param: MarshalAs(UnmanagedType.Currency)] set; }
        /// <summary>
        /// These split values are float, not Currency, so they travel to COM as single-precision
        /// numbers.
        /// </summary>
        public float contractSplitPremium { get; set; }
        public float contractSplitOwnerPremium { get; set; }
        public float contractSplitEndorsement { get; set; }
        public bool bUseContractSplit { get; set; }
        public bool bEndorsementPremiumsFromSetlChrgs { get; set; }
        /// <summary>
        /// Plain counts; nothing in this class checks them against the lengths of the endorsement
        /// arrays.
        /// </summary>
        public int nEndorsementsType1 { get; set; }
        public int nEndorsementsType2 { get; set; }
        public int nEndorsementsType3 { get; set; }
        public float endorsementsType1Pct { get; set; }
        public decimal endorsementsType2Amount { [return: MarshalAs(UnmanagedType.Currency)] get; [param: MarshalAs(UnmanagedType.Currency)] set; }
        public decimal endorsementsType3Amount { [return: MarshalAs(UnmanagedType.Currency)] get; [param: MarshalAs(UnmanagedType.Currency)] set; }
        /// <summary>
        /// nEndorsementItems is likewise a separate count: the array wrappers below track their own
        /// lengths, and reading one past its end throws.
        /// </summary>
        public int nEndorsementItems { get; set; }
        /// <summary>
        /// These wrappers are not created by the constructor; a caller must assign each before
        /// indexing into it, and default-constructed wrappers grow as they are written.
        /// </summary>
        public StringArray sEndorsementNames { get; set; }
        public DecimalArray cEndorsementCharges { get; set; }
        public IntArray iEndorsementRemitTypes { get; set; }
        public SingleArray rEndorsementPcts { get; set; }
        /// <summary>
        /// Two-dimensional decimal array, null until assigned; the class sets no dimensions for it.
        /// </summary>
        public decimal[,] cPremiumAndRemittanceTotals { [return: MarshalAs(UnmanagedType.Currency)] get; [param: MarshalAs(UnmanagedType.Currency)] set; }

        /// <summary>
        /// Flag kept beside the totals array; this class neither reads it nor fills the array
        /// itself.
        /// </summary>
        public bool bReturnPremiumAndRemittanceTotals { get; set; }
        public DecimalArray cEndorsementPremium { get; set; }
        public DecimalArray cEndorsementRemit { get; set; }
        public StringArray sEndorsementType { get; set; }
        public string sCallingFormName { get; set; }
    }
}
