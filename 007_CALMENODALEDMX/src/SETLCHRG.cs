/*
 * Holds one SITM charge line as settable properties tied to a non-nullable CCMasterID, like
 * PROPERTY and PROPTAX. The class computes nothing: SITMTOTAL, SITMBUYER and SITMSELLER are
 * independent decimal? values, so any rule that the parts add up to the total is kept by outside
 * code or not at all.
 */
namespace CALMENO.DAL.EDMX
{
    using System;
    
    public partial class SETLCHRG
    {
        public long SetlChargsID { get; set; }
        public long CCMasterID { get; set; }
        public Nullable<int> SITMNO { get; set; }
        public string SITMSUB { get; set; }
        public string SITMDESC { get; set; }
        public Nullable<int> SITMPAYCD { get; set; }
        public string SITMPAYEE { get; set; }
        public string SITMNAME { get; set; }
        public string SITMADDRX { get; set; }
        /// <summary>
        /// Flags such as SITMPOC and SITMREGZ are bool?, so each has three states and null must be
        /// handled apart from false.
        /// </summary>
        public Nullable<bool> SITMPOC { get; set; }
        public Nullable<decimal> SITMPERCNT { get; set; }
        public Nullable<bool> SITMREGZ { get; set; }
        public Nullable<int> SITMDOCS { get; set; }
        public Nullable<int> SITMPAGES { get; set; }
        public Nullable<decimal> SITMANNUAL { get; set; }
        public Nullable<int> SITMMONTHS { get; set; }
        public Nullable<decimal> SITMMOAMT { get; set; }
        public Nullable<int> SITMMODUE { get; set; }
        public string SITMPROCOD { get; set; }
        /// <summary>
        /// SITMFROM and SITMTHRU are independent dates; nothing here checks that one comes before
        /// the other.
        /// </summary>
        public Nullable<System.DateTime> SITMFROM { get; set; }
        public Nullable<System.DateTime> SITMTHRU { get; set; }
        public Nullable<decimal> SITMTOTAL { get; set; }
        public Nullable<decimal> SITMBUYER { get; set; }
        public Nullable<decimal> SITMSELLER { get; set; }
        public Nullable<int> SITMPOCSRC { get; set; }
        public Nullable<bool> SITMGFE { get; set; }
        public Nullable<decimal> SITMGFECRG { get; set; }
        public Nullable<bool> SITMFRSTIN { get; set; }
        public Nullable<bool> SITMTOTCNG { get; set; }
        public Nullable<bool> SITMAPPGFE { get; set; }
        public Nullable<bool> SITMSHOWTS { get; set; }
        public Nullable<decimal> SITMPOCAMT { get; set; }
        public Nullable<bool> SITMPOCPAR { get; set; }
        /// <summary>
        /// Free text, with no fixed set of values declared here.
        /// </summary>
        public string SITMACTION { get; set; }
    }
}
