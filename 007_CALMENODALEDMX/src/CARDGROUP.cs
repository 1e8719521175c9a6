/*
 * Holds a card group: an int CRDGRPID, a name and an optional ClientID.
 */
namespace CALMENO.DAL.EDMX
{
    public partial class CARDGROUP
    {
        public int CRDGRPID { get; set; }
        public string CRDGRPNAME { get; set; }
        public int? ClientID { get; set; }
    }
}
