/*
 * Holds a batch entry as three properties; C# bars a member named BATCHID inside class BATCHID, so
 * the int is BATCHID1.
 */
namespace CALMENO.DAL.EDMX
{
    public partial class BATCHID
    {
        public int BATCHID1 { get; set; }
        public int ClientID { get; set; }
        public string BATCH { get; set; }
    }
}
