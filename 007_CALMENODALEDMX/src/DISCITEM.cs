/*
 * Holds one row that opens with the same SECTION, LINENO, DESCNAME and DESCKEY fields as
 * DISCSUMMRY, followed by PAYEE strings, six PAID amounts and a PAIDTOTAL, date-range values and
 * flags. Each value is set on its own; no property is computed from another.
 */
namespace CALMENO.DAL.EDMX
{
    using System;
    
    public partial class DISCITEM
    {
        public long DiscItemsID { get; set; }
        public long CCMasterID { get; set; }
        public string SECTION { get; set; }
        public Nullable<int> LINENO { get; set; }
        public string DESCNAME { get; set; }
        public string DESCKEY { get; set; }
        public Nullable<int> PAYEETYPE { get; set; }
        public string PAYEECODE { get; set; }
        public string PAYEENAME { get; set; }
        public string PAYEEADDRS { get; set; }
        /// <summary>
        /// PAIDTOTAL is stored, not derived: nothing here adds PAIDATBUY through PAIDOTHER, and
        /// lifted decimal addition over these nullable values gives null if any one is null, e.g.
        /// 100 + null = null.
        /// </summary>
        public Nullable<decimal> PAIDATBUY { get; set; }
        public Nullable<decimal> PAIDPOCBUY { get; set; }
        public Nullable<decimal> PAIDATSEL { get; set; }
        public Nullable<decimal> PAIDPOCSEL { get; set; }
        public Nullable<decimal> PAIDLENDER { get; set; }
        public Nullable<decimal> PAIDOTHER { get; set; }
        public Nullable<decimal> PAIDTOTAL { get; set; }
        public Nullable<decimal> ANNUAL { get; set; }
        /// <summary>
        /// ANNUAL, MONTHS and PERMONTH are likewise separate; setting ANNUAL to 1200 and MONTHS to
        /// 12 leaves PERMONTH unchanged rather than making it 100.
        /// </summary>
        public Nullable<int> MONTHS { get; set; }
        public Nullable<decimal> PERMONTH { get; set; }
        public string PROCODE { get; set; }
        public Nullable<System.DateTime> FROMDATE { get; set; }
        public Nullable<System.DateTime> THRUDATE { get; set; }
        public Nullable<decimal> PROINITIAL { get; set; }
        public Nullable<bool> FINANCED { get; set; }
        public Nullable<bool> SELLERCRDT { get; set; }
        public string TYPECODE { get; set; }
        public string FIRSTTIME { get; set; }
        public Nullable<long> ID { get; set; }
        public string TITLEINCOM { get; set; }
        public Nullable<decimal> TITLEADJ { get; set; }
        public Nullable<int> WITHHOLD { get; set; }
        public Nullable<int> CHECK { get; set; }
    }
}
