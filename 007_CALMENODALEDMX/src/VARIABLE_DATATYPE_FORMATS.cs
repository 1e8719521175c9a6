/*
 * Maps a DATATYPE string to a FORMAT string; this type has no ClientID.
 */
namespace CALMENO.DAL.EDMX
{
    public partial class VARIABLE_DATATYPE_FORMATS
    {
        public long DATATYPEID { get; set; }
        public string DATATYPE { get; set; }
        public string FORMAT { get; set; }
    }
}
