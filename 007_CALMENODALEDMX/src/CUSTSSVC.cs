/*
 * Holds one row of CSRV-prefixed values keyed by a non-nullable int, with text codes, an optional
 * flag, amount and group, and a nullable long CSRVID kept apart from the int key.
 */
namespace CALMENO.DAL.EDMX
{
    using System;
    
    public partial class CUSTSSVC
    {
        public int CustSvcsID { get; set; }
        public string CSRVCODE { get; set; }
        public string CSRVSTATE { get; set; }
        public string CSRVNAME { get; set; }
        public Nullable<bool> CSRVUPGRAD { get; set; }
        public string CSRVCHRGCD { get; set; }
        public Nullable<decimal> CSRVAMOUNT { get; set; }
        public Nullable<int> CSRVGROUP { get; set; }
        public Nullable<long> CSRVID { get; set; }
    }
}
