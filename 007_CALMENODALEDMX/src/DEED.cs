/*
 * Holds one row of text, dates and a decimal under a non-nullable DeedsID and CCMasterID; every
 * other value is nullable or a string and starts as null.
 */
namespace CALMENO.DAL.EDMX
{
    using System;
    
    public partial class DEED
    {
        public long DeedsID { get; set; }
        public long CCMasterID { get; set; }
        public Nullable<int> PROPID { get; set; }
        public Nullable<int> IDENTIFY { get; set; }
        public string GRANTEE { get; set; }
        public string GRANTOR { get; set; }
        public string TYPEOFDEED { get; set; }
        /// <summary>
        /// INSTRDATE and RECDATE are Nullable&lt;DateTime&gt;, so an unknown date stays null rather
        /// than becoming DateTime.MinValue; reading Value without checking HasValue throws when it
        /// is null.
        /// </summary>
        public Nullable<System.DateTime> INSTRDATE { get; set; }
        public string MANOFTITLE { get; set; }
        public Nullable<System.DateTime> RECDATE { get; set; }
        public string BOOKPAGE { get; set; }
        public string DOCNUMBER { get; set; }
        public Nullable<decimal> CONSIDER { get; set; }
        public string ADDRESS { get; set; }
        public string OTHERINFO { get; set; }
        public string PAGENO { get; set; }
    }
}
