/*
 * Holds one row with PAYEE code, name and address strings, an account number, several nullable
 * amounts and dates, and five fixed pairs of a fee label and a fee amount.
 */
namespace CALMENO.DAL.EDMX
{
    using System;
    
    public partial class DISCPAYOFF
    {
        public long DiscPayoffID { get; set; }
        public long CCMasterID { get; set; }
        public Nullable<int> LINENO { get; set; }
        public string TYPE { get; set; }
        public string TYPEKEY { get; set; }
        public Nullable<int> PAYEETYPE { get; set; }
        public string PAYEECODE { get; set; }
        public string PAYEENAME { get; set; }
        public string PAYEEADDRS { get; set; }
        public string ACCOUNTNO { get; set; }
        public Nullable<decimal> AMOUNT { get; set; }
        public Nullable<decimal> BALANCE { get; set; }
        public Nullable<decimal> PERDIEM { get; set; }
        public Nullable<System.DateTime> ASOFDATE { get; set; }
        public Nullable<System.DateTime> PAIDONDATE { get; set; }
        public Nullable<bool> ISMORTPAY { get; set; }
        /// <summary>
        /// The ADDFEE slots are numbered 1 to 5 with no collection, so a sixth fee needs a new
        /// string and decimal pair; a label can be set while its amount stays null.
        /// </summary>
        public string ADDFEE1 { get; set; }
        public Nullable<decimal> ADDFEE1AMT { get; set; }
        public string ADDFEE2 { get; set; }
        public Nullable<decimal> ADDFEE2AMT { get; set; }
        public string ADDFEE3 { get; set; }
        public Nullable<decimal> ADDFEE3AMT { get; set; }
        public string ADDFEE4 { get; set; }
        public Nullable<decimal> ADDFEE4AMT { get; set; }
        public string ADDFEE5 { get; set; }
        public Nullable<decimal> ADDFEE5AMT { get; set; }
        public Nullable<long> ID { get; set; }
        /// <summary>
        /// CALCULATED is a stored decimal; nothing here derives it from AMOUNT, BALANCE or PERDIEM.
        /// </summary>
        public Nullable<decimal> CALCULATED { get; set; }
    }
}
