/*
 * Two-field data holder: an int key and a description string.
 */
namespace CALMENO.DAL.EDMX
{
    public partial class EXISTMTGAT
    {
        public int ExistMtgAtID { get; set; }
        public string EMTGADESC { get; set; }
    }
}
