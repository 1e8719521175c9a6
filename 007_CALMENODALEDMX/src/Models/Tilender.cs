/*
 * Adds a public fileNo string field to the TILENDER entity.
 */
namespace CALMENO.DAL.EDMX.Models
{
    public class Tilender : TILENDER
    {
        public string fileNo;
    }
}
