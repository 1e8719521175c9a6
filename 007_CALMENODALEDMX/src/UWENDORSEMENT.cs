/*
 * Maps an entity row holding UWCODESID, ENDORSEID, descriptive strings, nullable decimal amounts
 * and optional STATE_AREA_ID and ClientID values.
 */
namespace CALMENO.DAL.EDMX
{
    using System;
    
    public partial class UWENDORSEMENT
    {
        public long UWCODESID { get; set; }
        public string DESCRIPTION { get; set; }
        public Nullable<decimal> POI { get; set; }
        public string OP { get; set; }
        /// <summary>
        /// POI, CHARGE and REMITON are nullable, so arithmetic on them yields null when any operand
        /// is null.
        /// </summary>
        public Nullable<decimal> CHARGE { get; set; }
        public Nullable<decimal> REMITON { get; set; }
        public string PREFIX { get; set; }
        public string DOC { get; set; }
        public long ENDORSEID { get; set; }
        public Nullable<long> STATE_AREA_ID { get; set; }
        public Nullable<int> ClientID { get; set; }
    }
}
