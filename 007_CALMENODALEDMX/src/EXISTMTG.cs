/*
 * Data holder with no logic; the two long IDs are required values that read 0 until set, and every
 * other field is a string or a nullable value.
 */
namespace CALMENO.DAL.EDMX
{
    using System;
    
    public partial class EXISTMTG
    {
        public long ExistMtgID { get; set; }
        public long CCMasterID { get; set; }
        /// <summary>
        /// EMTGPROPID and EMTGIDENT are nullable decimals, so values held here can carry fractional
        /// parts unless callers restrict them.
        /// </summary>
        public Nullable<decimal> EMTGPROPID { get; set; }
        public Nullable<decimal> EMTGIDENT { get; set; }
        public string MTGENAME { get; set; }
        public string MTGESTREET { get; set; }
        public string MTGECITY { get; set; }
        public string MTGESTATE { get; set; }
        /// <summary>
        /// MTGEZIP and MTGRZIP are strings, so leading zeros are kept as given.
        /// </summary>
        public string MTGEZIP { get; set; }
        public string MTGRNAME { get; set; }
        public string MTGRSTREET { get; set; }
        public string MTGRCITY { get; set; }
        public string MTGRSTATE { get; set; }
        public string MTGRZIP { get; set; }
        public Nullable<System.DateTime> MTGDATE { get; set; }
        public Nullable<System.DateTime> MTGRECDATE { get; set; }
        public Nullable<decimal> MTGAMOUNT { get; set; }
        public string MTGBOOKNO { get; set; }
        public string MTGPAGENO { get; set; }
        public string MTGACCTNO { get; set; }
        /// <summary>
        /// MTGOPENEND is a nullable bool, so true, false and unset are three separate states.
        /// </summary>
        public Nullable<bool> MTGOPENEND { get; set; }
        public string MTGASSIGN { get; set; }
        public string MTGOTHER { get; set; }
        public string MTGSAT { get; set; }
        public Nullable<int> EMTGCRITN { get; set; }
        public string MTGECNT { get; set; }
        public string MTGEMAIL { get; set; }
        public string MTGESTLICID { get; set; }
        public string MTGECNTLICID { get; set; }
        public string MTGENMLSID { get; set; }
        public string MTGECNTNMLSID { get; set; }
        public string MTGEPHONE { get; set; }
    }
}
