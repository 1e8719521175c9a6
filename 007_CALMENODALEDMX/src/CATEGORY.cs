/*
 * Holds a category as a long CATEGORYID with DESCRIPTION and TYPE text.
 */
namespace CALMENO.DAL.EDMX
{
    public partial class CATEGORY
    {
        public long CATEGORYID { get; set; }
        public string DESCRIPTION { get; set; }
        public string TYPE { get; set; }
    }
}
