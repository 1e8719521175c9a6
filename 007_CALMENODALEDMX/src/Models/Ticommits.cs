/*
 * Adds a public fileNo string field to the TICOMMIT entity.
 */
namespace CALMENO.DAL.EDMX.Models
{
    public class Ticommits : TICOMMIT
    {
        public string fileNo;
    }
}
