/*
 * Adds a public fileNo string field to the TIOWNER entity.
 */
namespace CALMENO.DAL.EDMX.Models
{
    public class TIOwner : TIOWNER
    {
        public string fileNo;
    }
}
