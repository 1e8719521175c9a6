/*
 * Data holder pairing an int key with a PHONEVALUES string and an optional ClientID.
 */
namespace CALMENO.DAL.EDMX
{
    using System;
    
    public partial class PHONETYPE
    {
        public int PhoneTypesID { get; set; }
        public string PHONEVALUES { get; set; }
        public Nullable<int> ClientID { get; set; }
    }
}
