/*
 * Data holder with no logic; ISUPDATE is a string rather than a bool, and BALANCE is a nullable
 * decimal.
 */
namespace CALMENO.DAL.EDMX
{
    using System;
    
    public partial class INVOICE
    {
        public long INVOICESID { get; set; }
        public long CCMasterID { get; set; }
        public string INVNO { get; set; }
        public Nullable<System.DateTime> DATE { get; set; }
        public string PAYEE { get; set; }
        public Nullable<decimal> BALANCE { get; set; }
        public string REMITDESC { get; set; }
        public string ISUPDATE { get; set; }
    }
}
