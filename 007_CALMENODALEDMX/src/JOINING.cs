/*
 * Data holder pairing an int key with a JOINING1 string and an optional ClientID.
 */
namespace CALMENO.DAL.EDMX
{
    using System;
    
    public partial class JOINING
    {
        public int JoiningID { get; set; }
        public string JOINING1 { get; set; }
        public Nullable<int> ClientID { get; set; }
    }
}
