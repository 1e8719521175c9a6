/*
 * Holds one corporate record with up to three signers, each a SIGN, TITLE and SUBNM triple
 * numbered 1 to 3, plus a long CCMasterID typed like CCMASTER.CCMasterID.
 */
namespace CALMENO.DAL.EDMX
{
    public partial class BSCORP
    {
        public long BSCorpID { get; set; }
        public long CCMasterID { get; set; }
        public string CORPFILENO { get; set; }
        public string CORPFLAG { get; set; }
        public int? CORPORDER { get; set; }
        public string CORPNAME { get; set; }
        public string CORPSTATE { get; set; }
        public string CORPSIGN1 { get; set; }
        public string CORPTITLE1 { get; set; }
        public string CORPSUBNM1 { get; set; }
        public string CORPSIGN2 { get; set; }
        public string CORPTITLE2 { get; set; }
        public string CORPSUBNM2 { get; set; }
        public string CORPSIGN3 { get; set; }
        public string CORPTITLE3 { get; set; }
        public string CORPSUBNM3 { get; set; }
        /// <summary>
        /// BSInfoID is a nullable long, the type of BSINFO.BSInfoID, so a BSCORP can hold no value
        /// here, whereas 0 would be a stored number.
        /// </summary>
        public long? BSInfoID { get; set; }
    }
}
