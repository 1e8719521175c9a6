/*
 * Data holder with no logic; PROPID is a nullable int and TEXT is a free string.
 */
namespace CALMENO.DAL.EDMX
{
    using System;
    
    public partial class PARCEL
    {
        public long ParcelID { get; set; }
        public long CCMasterID { get; set; }
        public Nullable<int> PROPID { get; set; }
        public string TYPECODE { get; set; }
        public string TEXT { get; set; }
    }
}
