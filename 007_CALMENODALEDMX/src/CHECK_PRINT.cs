/*
 * Holds one check line to print; FILENO is text like CCMASTER.FILENO, AMOUNT is a decimal?, and
 * CHK_ORDER and SITMNO are nullable longs.
 */
namespace CALMENO.DAL.EDMX
{
    public partial class CHECK_PRINT
    {
        public long CHK_PRINT_ID { get; set; }
        public string PAY_TO { get; set; }
        public decimal? AMOUNT { get; set; }
        public string FILENO { get; set; }
        public long? CHK_ORDER { get; set; }
        public long? SITMNO { get; set; }
        public string DESC { get; set; }
        public string ACTION { get; set; }
        public int? ClientID { get; set; }
    }
}
