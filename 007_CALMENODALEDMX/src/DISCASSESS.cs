/*
 * Holds one row of two strings, ASSESSNAME and ASSESSKEY, two nullable flags and a nullable long
 * ID kept separate from the non-nullable DiscCassesID and CCMasterID.
 */
namespace CALMENO.DAL.EDMX
{
    using System;
    
    public partial class DISCASSESS
    {
        public long DiscCassesID { get; set; }
        public long CCMasterID { get; set; }
        public string ASSESSNAME { get; set; }
        public string ASSESSKEY { get; set; }
        public Nullable<bool> ISESCROW { get; set; }
        public Nullable<bool> ISSOME { get; set; }
        public Nullable<long> ID { get; set; }
    }
}
