/*
 * Maps one row with a long uid, a code, a name, an optional effective date and an optional
 * ClientID.
 */
namespace CALMENO.DAL.EDMX
{
    using System;
    
    public partial class UWRITER
    {
        public long uid { get; set; }
        public string uwcode { get; set; }
        public string uwname { get; set; }
        public Nullable<System.DateTime> effective_dt { get; set; }
        public Nullable<int> ClientID { get; set; }
    }
}
