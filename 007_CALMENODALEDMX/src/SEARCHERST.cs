/*
 * Holds SRCHSCODE, SRCHSSTATE and SRCHSCONTY text; ID is a nullable long kept apart from the int
 * SRCHSID.
 */
namespace CALMENO.DAL.EDMX
{
    using System;
    
    public partial class SEARCHERST
    {
        public int SRCHSID { get; set; }
        public string SRCHSCODE { get; set; }
        public string SRCHSSTATE { get; set; }
        public string SRCHSCONTY { get; set; }
        public Nullable<long> ID { get; set; }
    }
}
