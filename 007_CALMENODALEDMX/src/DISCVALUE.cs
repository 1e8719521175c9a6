/*
 * Holds one USERVAR and USERVALUE string pair under two non-nullable long keys.
 */
namespace CALMENO.DAL.EDMX
{
    public partial class DISCVALUE
    {
        public long DiscValuesID { get; set; }
        public long CCMasterID { get; set; }
        public string USERVAR { get; set; }
        public string USERVALUE { get; set; }
    }
}
