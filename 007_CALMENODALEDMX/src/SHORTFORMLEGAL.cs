/*
 * Holds a SHORTFORMLEGALDESC string under a long ID with an optional client id.
 */
namespace CALMENO.DAL.EDMX
{
    using System;
    
    public partial class SHORTFORMLEGAL
    {
        public long ID { get; set; }
        public string SHORTFORMLEGALDESC { get; set; }
        public Nullable<int> ClientID { get; set; }
    }
}
