/*
 * Data holder for one bank row with no logic or validation of its own. EscrowBankID and ClientID
 * are the only non-nullable numbers, so they read 0 until set, while every other number, flag and
 * balance can be null. Several groups are split into separate nullable ints whose names end in MO,
 * DA or TDA, and YR.
 */
namespace CALMENO.DAL.EDMX
{
    using System;
    
    public partial class ESCROW_BANKS
    {
        public long EscrowBankID { get; set; }
        public int ClientID { get; set; }
        public string BankCode { get; set; }
        public string BankName { get; set; }
        public string Address1 { get; set; }
        public string Address2 { get; set; }
        public string CityState { get; set; }
        public string BankAccountNo { get; set; }
        public string Phone { get; set; }
        /// <summary>
        /// Each of these ints is independent and has no range check here, so a value such as 13 or
        /// -1 is stored as given; any combination must be checked where the values are read.
        /// </summary>
        public Nullable<int> BankAcctMO { get; set; }
        public Nullable<int> BankAcctTDA { get; set; }
        public Nullable<int> BankAcctYR { get; set; }
        public Nullable<int> BankRecoMO { get; set; }
        public Nullable<int> BankRecoDA { get; set; }
        public Nullable<int> BankRecoYR { get; set; }
        public Nullable<int> BankWipdMO { get; set; }
        public Nullable<int> BankWipdDA { get; set; }
        public Nullable<int> BankWipdYR { get; set; }
        public Nullable<int> BankPurgMO { get; set; }
        public Nullable<int> BankPurgDA { get; set; }
        public Nullable<int> BankPurgYR { get; set; }
        public Nullable<bool> BankAutoDT { get; set; }
        /// <summary>
        /// Balances and statement totals use decimal, which keeps amounts such as 0.10 exact,
        /// unlike the double fields in ENDORSEMNT.
        /// </summary>
        public Nullable<decimal> BankBegBal { get; set; }
        public Nullable<decimal> BankEndBal { get; set; }
        public Nullable<decimal> BankStmBal { get; set; }
        public Nullable<decimal> BankAdjTrn { get; set; }
        public Nullable<decimal> BankStmCrd { get; set; }
        public Nullable<decimal> BankStmChg { get; set; }
        public Nullable<int> BankVchrNO { get; set; }
        /// <summary>
        /// These BCI values are plain nullable ints; null and 0 are distinct states, so readers
        /// must handle both.
        /// </summary>
        public Nullable<int> BciAcctSTC { get; set; }
        public Nullable<int> BCIAcctENC { get; set; }
        public Nullable<int> BCICknoSTC { get; set; }
        public Nullable<int> BCICknoENC { get; set; }
        public Nullable<int> BCIDateSTC { get; set; }
        public Nullable<int> BCIDateENC { get; set; }
        public Nullable<int> BCIDateFMT { get; set; }
        public Nullable<int> BCIAmtSTC { get; set; }
        public Nullable<int> BCIAmtENC { get; set; }
        public Nullable<int> BankDteTYP { get; set; }
        /// <summary>
        /// BankCkSTK, BankCkpPOS and BankABANo are strings, so any leading zeros in them are kept
        /// as typed.
        /// </summary>
        public string BankCkSTK { get; set; }
        public string BankCkpPOS { get; set; }
        public Nullable<int> ChkCopies { get; set; }
        public Nullable<bool> ChkInvtory { get; set; }
        public Nullable<int> ChkLowNme { get; set; }
        public Nullable<int> ChkHinNmbr { get; set; }
        public Nullable<bool> PPUsePp { get; set; }
        public Nullable<bool> AuditTrail { get; set; }
        public Nullable<bool> MdyMoStmts { get; set; }
        public Nullable<int> BankCkPPR { get; set; }
        public string BankABANo { get; set; }
        public Nullable<bool> PRTSecLine { get; set; }
        public Nullable<int> SecLineX { get; set; }
        public Nullable<int> SecLineY { get; set; }
        public Nullable<int> SecLineAng { get; set; }
    }
}
