/*
 * Data holder with no logic; OutSalesID and CCMasterID read 0 until set, and the rest may be null.
 */
namespace CALMENO.DAL.EDMX
{
    using System;
    
    public partial class OUTSALE
    {
        public long OutSalesID { get; set; }
        public long CCMasterID { get; set; }
        public Nullable<int> TPROPID { get; set; }
        public Nullable<int> TIDENTIFY { get; set; }
        public string TGRANTEE { get; set; }
        public string TGRANTOR { get; set; }
        public Nullable<System.DateTime> TINSTRDATE { get; set; }
        public Nullable<System.DateTime> TRECDATE { get; set; }
        /// <summary>
        /// TBOOKPAGE and TPAGE are independent strings; nothing here keeps them consistent.
        /// </summary>
        public string TBOOKPAGE { get; set; }
        public string TOTHERINFO { get; set; }
        public string TPAGE { get; set; }
    }
}
