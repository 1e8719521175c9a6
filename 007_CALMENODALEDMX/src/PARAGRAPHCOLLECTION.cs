/*
 * Data holder with a long COLLID key, four strings including TEXT, and an optional ClientID.
 */
namespace CALMENO.DAL.EDMX
{
    using System;
    
    public partial class PARAGRAPHCOLLECTION
    {
        public long COLLID { get; set; }
        public string NAME { get; set; }
        public string PREAMBLE { get; set; }
        public string TYPE { get; set; }
        public string TEXT { get; set; }
        public Nullable<int> ClientID { get; set; }
    }
}
