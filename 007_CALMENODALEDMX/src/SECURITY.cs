/*
 * Holds three strings under an int key; RESTRICT is text, not a flag.
 */
namespace CALMENO.DAL.EDMX
{
    public partial class SECURITY
    {
        public int SecurityID { get; set; }
        public string COMNAME { get; set; }
        public string LOGNAME { get; set; }
        public string RESTRICT { get; set; }
    }
}
