/*
 * Holds one row of name and key string pairs (DESCNAME/DESCKEY, SECNAME/SECKEY,
 * SUBSECNAME/SUBSECKEY) plus optional amounts and flags. Unlike DISCITEM it has no CCMasterID, but
 * it shares SECTION, DESCNAME, DESCKEY and PAYEETYPE with it.
 */
namespace CALMENO.DAL.EDMX
{
    using System;
    
    
    public partial class DISCDESC
    {
        public int ID { get; set; }
        public string SECTION { get; set; }
        public string DESCNAME { get; set; }
        public string DESCKEY { get; set; }
        public string SECNAME { get; set; }
        public string SECKEY { get; set; }
        public string SUBSECNAME { get; set; }
        public string SUBSECKEY { get; set; }
        /// <summary>
        /// Locked is a plain bool, the only non-nullable flag here, so a new instance starts false
        /// while DEFAULT and HIDDEN start null.
        /// </summary>
        public bool Locked { get; set; }
        public Nullable<int> DEFAULTPCT { get; set; }
        public Nullable<decimal> TOTALAMT { get; set; }
        public Nullable<bool> DEFAULT { get; set; }
        public Nullable<int> PAYEETYPE { get; set; }
        public Nullable<bool> HIDDEN { get; set; }
        public string ADJSECTION { get; set; }
        public string CARDCODE { get; set; }
    }
}
