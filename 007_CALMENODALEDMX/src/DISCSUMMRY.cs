/*
 * Holds one row of SECTION, LINENO, DESCNAME and DESCKEY, the same fields DISCITEM opens with,
 * plus an optional FROMDATE to TODATE range and TOTALAMT; nothing here checks that FROMDATE is not
 * after TODATE.
 */
namespace CALMENO.DAL.EDMX
{
    using System;
    
    public partial class DISCSUMMRY
    {
        public long DiscSummaryID { get; set; }
        public long CCMasterID { get; set; }
        public string SECTION { get; set; }
        public Nullable<int> LINENO { get; set; }
        public string DESCNAME { get; set; }
        public string DESCKEY { get; set; }
        public Nullable<System.DateTime> FROMDATE { get; set; }
        public Nullable<System.DateTime> TODATE { get; set; }
        public Nullable<decimal> TOTALAMT { get; set; }
        public Nullable<long> ID { get; set; }
    }
}
