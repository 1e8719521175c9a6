/*
 * Data holder with no logic; CHECKNO is a string, so leading zeros are kept, and AMOUNT and
 * REMAINDER are nullable decimals.
 */
namespace CALMENO.DAL.EDMX
{
    using System;
    
    public partial class INVPAYMNT
    {
        public long InvPaymentsID { get; set; }
        public string PAYEE { get; set; }
        public string CHECKNO { get; set; }
        public Nullable<System.DateTime> DATE { get; set; }
        public Nullable<decimal> AMOUNT { get; set; }
        public Nullable<decimal> REMAINDER { get; set; }
        public Nullable<int> OPERATOR { get; set; }
        public Nullable<int> SEQUENCE { get; set; }
        public Nullable<long> ID { get; set; }
    }
}
