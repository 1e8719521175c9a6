/*
 * Pairs an int ID with a description; the parameterless constructor leaves the ID at zero and the
 * description null, for use with object initializers.
 */
namespace CALMENO.DAL.EDMX.Models
{
    public class OffcEvnt
    {
        public int EventID { get; set; }
        public string EventDesc { get; set; }
        public OffcEvnt(int eventID, string eventDesc)
        {
            this.EventID = eventID;
            this.EventDesc = eventDesc;
        }
        public OffcEvnt()
        {

        }
    }
}
