/*
 * Maps remittance amounts and calculation options for a UWCODESID, with optional state-area and
 * client IDs.
 */
namespace CALMENO.DAL.EDMX
{
    using System;
    
    public partial class UWREMITTANCE
    {
        public long UWCODESID { get; set; }
        public Nullable<decimal> LOANPLCYREMIT { get; set; }
        public Nullable<decimal> OWNERPLCYREMIT { get; set; }
        public Nullable<decimal> ENDORSEREMIT { get; set; }
        /// <summary>
        /// ENDORSEMENT1 to ENDORSEMENT3 are separate nullable columns, so a null one turns any sum
        /// that includes it into null; use GetValueOrDefault where zero is meant.
        /// </summary>
        public Nullable<decimal> ENDORSEMENT1 { get; set; }
        public Nullable<decimal> ENDORSEMENT2 { get; set; }
        public Nullable<decimal> ENDORSEMENT3 { get; set; }
        public string ENFORSEBATCHID { get; set; }
        public string CALCOPTION { get; set; }
        public Nullable<decimal> ISSUECHARGE { get; set; }
        public string SPLITRATE { get; set; }
        public Nullable<long> STATE_AREA_ID { get; set; }
        public Nullable<int> ClientID { get; set; }
    }
}
