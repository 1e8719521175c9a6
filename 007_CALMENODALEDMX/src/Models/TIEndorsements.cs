/*
 * Extends TIENDORSEMENT with one extra FILENO string property.
 */
namespace CALMENO.DAL.EDMX.Models
{
    public class TIEndorsements : TIENDORSEMENT
    {
        public string FILENO { get; set; }

    }
}
