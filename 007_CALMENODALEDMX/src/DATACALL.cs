/*
 * Stores one row of numeric codes, amounts and flags under a non-nullable DataCallID and
 * CCMasterID, both 0 until set. Every other property is nullable, so null marks a value never
 * entered, distinct from 0 or false. The class only carries values; nothing here derives one field
 * from another.
 */
namespace CALMENO.DAL.EDMX
{
    using System;
    
    public partial class DATACALL
    {
        public long DataCallID { get; set; }
        public long CCMasterID { get; set; }
        public Nullable<int> CLOSETYPE { get; set; }
        public Nullable<int> PROPTYPE { get; set; }
        public Nullable<decimal> CANCELFEE { get; set; }
        public Nullable<decimal> TITLEPREM { get; set; }
        public Nullable<decimal> REMITTANCE { get; set; }
        public Nullable<decimal> ENDINCOME { get; set; }
        public Nullable<int> POLICYTYPE { get; set; }
        public Nullable<int> REISSUETYP { get; set; }
        public Nullable<int> SUBTYPE { get; set; }
        public Nullable<int> SRCHBILL { get; set; }
        public Nullable<decimal> SRCHINCOME { get; set; }
        /// <summary>
        /// SRCHWITH, SRCHWOUT, SRCHTHIRD, SRCHEMP and SRCHNONTTL are separate nullable flags, so
        /// any number of them, including none, can be true at once; nothing here makes them
        /// exclusive.
        /// </summary>
        public Nullable<bool> SRCHWITH { get; set; }
        public Nullable<bool> SRCHWOUT { get; set; }
        public Nullable<bool> SRCHTHIRD { get; set; }
        public Nullable<bool> SRCHEMP { get; set; }
        public Nullable<bool> SRCHNONTTL { get; set; }
        public Nullable<decimal> SRCHNONINC { get; set; }
        public Nullable<decimal> REBATEAMT { get; set; }
        public Nullable<bool> LOSSINCUR { get; set; }
        /// <summary>
        /// LOSSTITL, LOSSCLOS, LOSSCPL and LOSSABST each pair a decimal amount with two dates
        /// suffixed OP and PD; the three values of a group are set independently, so a date can
        /// exist beside a null amount.
        /// </summary>
        public Nullable<decimal> LOSSTITL { get; set; }
        public Nullable<System.DateTime> LOSSTITLOP { get; set; }
        public Nullable<System.DateTime> LOSSTITLPD { get; set; }
        public Nullable<decimal> LOSSCLOS { get; set; }
        public Nullable<System.DateTime> LOSSCLOSOP { get; set; }
        public Nullable<System.DateTime> LOSSCLOSPD { get; set; }
        public Nullable<decimal> LOSSCPL { get; set; }
        public Nullable<System.DateTime> LOSSCPLOP { get; set; }
        public Nullable<System.DateTime> LOSSCPLPD { get; set; }
        public Nullable<decimal> LOSSABST { get; set; }
        public Nullable<System.DateTime> LOSSABSTOP { get; set; }
        public Nullable<System.DateTime> LOSSABSTPD { get; set; }
        public Nullable<bool> ESCSHORT { get; set; }
        public Nullable<decimal> NOTREMBAMT { get; set; }
        public Nullable<decimal> SEARCHFEE { get; set; }
        public Nullable<decimal> CLOSINGFEE { get; set; }
    }
}
