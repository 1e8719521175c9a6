/*
 * Adds four string properties to the CARD entity; the context declares no set typed to Card.
 */
namespace CALMENO.DAL.EDMX.Models
{
    public class Card :CARD
    {
        public string NMLSSTLIC { get; set; }

        public string NMLSSTLICC { get; set; }
        public string STLIC { get; set; }

        public string STLICC { get; set; }
        
    }
}
