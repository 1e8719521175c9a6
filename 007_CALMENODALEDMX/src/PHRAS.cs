/*
 * Two-field data holder: an int key and the PHRASES string.
 */
namespace CALMENO.DAL.EDMX
{
    public partial class PHRAS
    {
        public int PhrasesID { get; set; }
        public string PHRASES { get; set; }
    }
}
