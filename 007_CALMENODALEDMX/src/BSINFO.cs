/*
 * Holds one record of name, address, contact and flag properties with a long CCMasterID typed like
 * CCMASTER's; the declaration only stores values and derives nothing from them.
 */
namespace CALMENO.DAL.EDMX
{
    public partial class BSINFO
    {
        public long BSInfoID { get; set; }
        public long CCMasterID { get; set; }
        public string BSFLAG { get; set; }
        public int? BSORDER { get; set; }
        public string BSTYPE { get; set; }
        public string BSPREFIX { get; set; }
        public string BSNAME { get; set; }
        public string BSATTACH { get; set; }
        public string BSSSNTAXID { get; set; }
        public bool? BSVETERAN { get; set; }
        public string BSJOINING { get; set; }
        public string BSSTREET { get; set; }
        public string BSCITY { get; set; }
        public string BSSTATE { get; set; }
        public string BSZIP { get; set; }
        /// <summary>
        /// BSLASTNAME, BSFIRST, BSMIDDLE and BSSUFFIX sit beside BSNAME, but the class does not
        /// build one from the others, so a change to one is not reflected in the rest.
        /// </summary>
        public string BSLASTNAME { get; set; }
        public string BSSOUNDEX { get; set; }
        /// <summary>
        /// INFORMANT is a nullable bool here, while CARD declares a property of the same name as
        /// int?, so values cannot be copied across without a conversion.
        /// </summary>
        public bool? INFORMANT { get; set; }
        public string INFACCCODE { get; set; }
        public string INFPASSWRD { get; set; }
        public int? INFNOTICE { get; set; }
        public string BSFIRST { get; set; }
        public string BSMIDDLE { get; set; }
        public string BSSUFFIX { get; set; }
        /// <summary>
        /// There are three email slots and, below, three phone slots, each phone having EX and TY
        /// companions that share its digit.
        /// </summary>
        public string BSEMAIL1 { get; set; }
        public string BSEMAIL2 { get; set; }
        public string BSEMAIL3 { get; set; }
        public string BSPHONE1 { get; set; }
        public string BSPHONE2 { get; set; }
        public string BSPHONE3 { get; set; }
        public string BSPHONE1EX { get; set; }
        public string BSPHONE2EX { get; set; }
        public string BSPHONE3EX { get; set; }
        public string BSPHONE1TY { get; set; }
        public string BSPHONE2TY { get; set; }
        public string BSPHONE3TY { get; set; }
        public decimal? BSFOREIGN { get; set; }
        public string BSSIGNHUD { get; set; }
        public string BSGUID { get; set; }
        public string PROCESS1099 { get; set; }
        public string BSPRONOUN { get; set; }
        public string BSNAMESJOINED { get; set; }
        public string BSNOTES { get; set; }
        public string BSTITLEVESTED { get; set; }
        public string BSNAMESJOINEDSELECTED { get; set; }
    }
}
