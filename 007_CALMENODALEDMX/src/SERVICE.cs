/*
 * Holds one service row keyed by ServicesID. GROUP is decimal?, so matching it with
 * SERVICEGRP.grpnumber, an int?, needs a conversion; ID is a separate nullable long.
 */
namespace CALMENO.DAL.EDMX
{
    using System;
    
    public partial class SERVICE
    {
        public int ServicesID { get; set; }
        public string STATE { get; set; }
        public string NAME { get; set; }
        public string TYPE { get; set; }
        public Nullable<decimal> AMOUNT { get; set; }
        public Nullable<bool> UPGRADE { get; set; }
        public Nullable<decimal> GROUP { get; set; }
        public Nullable<long> ID { get; set; }
    }
}
