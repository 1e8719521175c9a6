/*
 * Holds one row of 1099 processing data as settable properties with no logic. Every field except
 * PSID and ClientID is a string, including PS_GROSSPROCEEDS and PS_CLOSINGDATE, so amounts and
 * dates arrive as unparsed text and any parsing or format check falls to the code that reads them.
 */
namespace CALMENO.DAL.EDMX
{
    using System;
    
    public partial class PROCESS1099
    {
        /// <summary>
        /// PSID is a plain int that reads 0 until set; ClientID is int? and may be null.
        /// </summary>
        public int PSID { get; set; }
        public string PSYEAR { get; set; }
        public string PSFILENO { get; set; }
        public string PS_PAY_INDIVIDUAL { get; set; }
        public string PS_PAY_BUSINESS { get; set; }
        public string PS_FIN_406 { get; set; }
        public string PS_FIN_407 { get; set; }
        public string PS_FIN_408 { get; set; }
        public string PS_FIN_409 { get; set; }
        public string PS_MIS_SRC { get; set; }
        public string PS_MIS_PRS { get; set; }
        public string PS_MIS_MA { get; set; }
        public string PS_MIS_CR { get; set; }
        public string PS_DC_ACD { get; set; }
        public string PS_STATUS { get; set; }
        public string PS_NAMECTRL { get; set; }
        public string PS_TAXIDNO { get; set; }
        public string PS_NAME { get; set; }
        public string PS_ADDR { get; set; }
        public string PS_CITY { get; set; }
        public string PS_STATE { get; set; }
        public string PS_ZIPCODE { get; set; }
        public string PS_PAYEE { get; set; }
        public string PS_GROSSPROCEEDS { get; set; }
        public string PS_CLOSINGDATE { get; set; }
        public string PS_ESTATETAX { get; set; }
        public string PS_SELLERID { get; set; }
        public string PS_PROP_ADDR { get; set; }
        public Nullable<int> ClientID { get; set; }
    }
}
