/*
 * Maps one row of policy and commit numbering values for a UWCODESID, all held as strings, with
 * optional state-area and client IDs.
 */
namespace CALMENO.DAL.EDMX
{
    using System;
    
    public partial class UWINVENTORY
    {
        public long UWCODESID { get; set; }
        public string AUTOCOMMITNUMBER { get; set; }
        public string NEXTCOMMITNUMBER { get; set; }
        public string LOANPLCYNOCHK { get; set; }
        /// <summary>
        /// Loan and owner numbers come as three fixed, numbered pairs of separate string columns,
        /// so code that covers all three must name each property, and any arithmetic on these
        /// values needs parsing first.
        /// </summary>
        public string LOANPLCYNO1 { get; set; }
        public string LOANTHRU1 { get; set; }
        public string LOANPLCYNO2 { get; set; }
        public string LOANTHRU2 { get; set; }
        public string LOANPLCYNO3 { get; set; }
        public string LOANTHRU3 { get; set; }
        public string OWNERPLCYNOCHK { get; set; }
        public string OWNERPLCYNO1 { get; set; }
        public string OWNERTHRU1 { get; set; }
        public string OWNERPLCYNO2 { get; set; }
        public string OWNERTHRU2 { get; set; }
        public string OWNERPLCYNO3 { get; set; }
        public string OWNERTHRU3 { get; set; }
        public Nullable<long> STATE_AREA_ID { get; set; }
        public Nullable<int> ClientID { get; set; }
    }
}
