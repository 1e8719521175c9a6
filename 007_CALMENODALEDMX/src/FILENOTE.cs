/*
 * Data holder whose text fields are all strings; FileNotesID and CCMasterID are non-nullable longs
 * that read 0 until set.
 */
namespace CALMENO.DAL.EDMX
{
    public partial class FILENOTE
    {
        public long FileNotesID { get; set; }
        public long CCMasterID { get; set; }
        public string NOTETYPE { get; set; }
        public string KEY { get; set; }
        public string NOTEDESC { get; set; }
        public string TEXT { get; set; }
        public string PDF { get; set; }
    }
}
