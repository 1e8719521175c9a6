/*
 * Data holder with an int key, a nullable JUDGAID, a description and an optional ClientID.
 */
namespace CALMENO.DAL.EDMX
{
    using System;
    
    public partial class JUDGATTACH
    {
        public int JudgAttachID { get; set; }
        public Nullable<int> JUDGAID { get; set; }
        public string JUDGADESC { get; set; }
        public Nullable<int> ClientID { get; set; }
    }
}
