/*
 * Two-field data holder: a long key and the MANAGEGROUPNAME1 string.
 */
namespace CALMENO.DAL.EDMX
{
    public partial class MANAGEGROUPNAME
    {
        public long MANAGEID { get; set; }
        public string MANAGEGROUPNAME1 { get; set; }
    }
}
