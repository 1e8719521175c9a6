/*
 * Holds one property record as settable properties with no logic. CCMasterID is a non-nullable
 * long, so every row carries a value for it and a new instance reads 0 until it is set; nothing
 * here declares it a key or a navigation link.
 */
namespace CALMENO.DAL.EDMX
{
    using System;
    
    public partial class PROPERTY
    {
        public long PropertyID { get; set; }
        public long CCMasterID { get; set; }
        public Nullable<int> PROPIDENT { get; set; }
        public string PROPSTREET { get; set; }
        public string PROPCITY { get; set; }
        public string PROPSTATE { get; set; }
        public string PROPZIP { get; set; }
        public string PROPCOUNTY { get; set; }
        public string PROPTWNSHP { get; set; }
        public string TAXCATNM { get; set; }
        public string LANDLOT { get; set; }
        public string DISTRICT { get; set; }
        public string SECTION { get; set; }
        public string BOOKNO { get; set; }
        public string PAGENO { get; set; }
        public string LOTNO { get; set; }
        public string BLOCKNO { get; set; }
        public string UNITNO { get; set; }
        public string WEEKNO { get; set; }
        public string SUBDCONDO { get; set; }
        public string SHORTLEGAL { get; set; }
        public string PROPTAXYR { get; set; }
        public string CTYTAXBASE { get; set; }
        public string PARCELID { get; set; }
        /// <summary>
        /// The four ASES amounts are separate decimal? values and ASESTOTAL is not computed from
        /// the other three, so callers must keep them consistent; ASESTAXES is text, not a number.
        /// </summary>
        public Nullable<decimal> ASESLAND { get; set; }
        public Nullable<decimal> ASESIMPROV { get; set; }
        public Nullable<decimal> ASESOTHER { get; set; }
        public Nullable<decimal> ASESTOTAL { get; set; }
        public string ASESTAXES { get; set; }
        public string ASESINFO { get; set; }
        public string PROPTYPE { get; set; }
    }
}
