/*
 * Data holder pairing an int key with an ORDERCLASS1 string and an optional ClientID.
 */
namespace CALMENO.DAL.EDMX
{
    using System;
    
    public partial class ORDERCLASS
    {
        public int OrderClassID { get; set; }
        public string ORDERCLASS1 { get; set; }
        public Nullable<int> ClientID { get; set; }
    }
}
