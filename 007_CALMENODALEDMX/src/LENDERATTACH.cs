/*
 * Data holder pairing a long key with a LENDERATTACH1 string and an optional ClientID.
 */
namespace CALMENO.DAL.EDMX
{
    using System;
    
    public partial class LENDERATTACH
    {
        public long LENDERATTACHID { get; set; }
        public string LENDERATTACH1 { get; set; }
        public Nullable<int> ClientID { get; set; }
    }
}
