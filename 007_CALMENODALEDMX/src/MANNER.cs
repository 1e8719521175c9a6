/*
 * Data holder pairing an int key with a MANNER1 string and an optional ClientID.
 */
namespace CALMENO.DAL.EDMX
{
    using System;
    
    public partial class MANNER
    {
        public int MannerID { get; set; }
        public string MANNER1 { get; set; }
        public Nullable<int> ClientID { get; set; }
    }
}
