/*
 * Data holder pairing an int key with an ORDERTYPE1 string and an optional ClientID.
 */
namespace CALMENO.DAL.EDMX
{
    using System;
    
    public partial class ORDERTYPE
    {
        public int OrderTypeID { get; set; }
        public string ORDERTYPE1 { get; set; }
        public Nullable<int> ClientID { get; set; }
    }
}
