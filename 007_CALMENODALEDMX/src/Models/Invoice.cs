/*
 * Adds a public FILENO string field to the INVOICE entity.
 */
namespace CALMENO.DAL.EDMX.Models
{
    public class Invoice : INVOICE
    {
        public string FILENO;

    }
}
