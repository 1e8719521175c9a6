/*
 * Holds one report setting row as strings plus a nullable ORDERID; RPTID, declared last, is the
 * only non-nullable field.
 */
namespace CALMENO.DAL.EDMX
{
    using System;
    
    public partial class REPORTDEFAULT
    {
        public string REPORTNAME { get; set; }
        public string ONREPORT { get; set; }
        public Nullable<long> ORDERID { get; set; }
        public string FLAG { get; set; }
        public string QNAME { get; set; }
        public string ADDRESS { get; set; }
        public long RPTID { get; set; }
    }
}
