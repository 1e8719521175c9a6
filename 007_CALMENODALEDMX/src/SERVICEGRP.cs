/*
 * Holds a group CODE, a nullable USEINCOMM flag and a nullable grpnumber under an int key.
 */
namespace CALMENO.DAL.EDMX
{
    using System;
    
    public partial class SERVICEGRP
    {
        public int ServiceGrpID { get; set; }
        public string CODE { get; set; }
        public Nullable<bool> USEINCOMM { get; set; }
        public Nullable<int> grpnumber { get; set; }
    }
}
