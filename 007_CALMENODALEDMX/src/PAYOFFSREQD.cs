/*
 * Data holder with an int key, two description strings and an optional ClientID.
 */
namespace CALMENO.DAL.EDMX
{
    using System;
    
    public partial class PAYOFFSREQD
    {
        public int PayoffReqdID { get; set; }
        public string POREQDITEM { get; set; }
        public string POREQDDOC { get; set; }
        public Nullable<int> ClientID { get; set; }
    }
}
