/*
 * Two-field data holder: a long key and the JUDGETYPE1 string.
 */
namespace CALMENO.DAL.EDMX
{
    public partial class JUDGETYPE
    {
        public long JUDGETYPEID { get; set; }
        public string JUDGETYPE1 { get; set; }
    }
}
