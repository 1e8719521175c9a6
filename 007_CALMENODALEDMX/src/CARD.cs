/*
 * Holds one card record as settable properties with no logic, grouped by the CARD, CRD2, LEND, CPL
 * and AGNT prefixes plus audit fields; CardsID is a long, the type CCMASTER uses for its nullable
 * CARDSID properties.
 */
using System;

namespace CALMENO.DAL.EDMX
{
    public partial class CARD
    {
        public long CardsID { get; set; }
        public string MCARDCODE { get; set; }
        public string CARDNAME { get; set; }
        public string CARDSTRET1 { get; set; }
        public string CARDSTRET2 { get; set; }
        public string CARDCITY { get; set; }
        public string CARDSTATE { get; set; }
        public string CARDZIP { get; set; }
        public string CARDCOUNTY { get; set; }
        public string CARDPHONE1 { get; set; }
        public string CARDPHEXT1 { get; set; }
        public string CARDPHONE2 { get; set; }
        public string CARDPHEXT2 { get; set; }
        public string CARDFAX { get; set; }
        public string CARDCONTCT { get; set; }
        public string CARDEMAIL { get; set; }
        public int? CARDSALES { get; set; }
        /// <summary>
        /// CARDGROUP is an int?, matching the int CRDGRPID of class CARDGROUP; null means no value
        /// was set.
        /// </summary>
        public int? CARDGROUP { get; set; }
        public string CARDNOTES { get; set; }
        public string CARDTAXID { get; set; }
        /// <summary>
        /// The CRD2 properties repeat the street, city, state, zip and county of the CARD address
        /// as a second set, without phone or fax fields.
        /// </summary>
        public string CRD2STRET1 { get; set; }
        public string CRD2STRET2 { get; set; }
        public string CRD2CITY { get; set; }
        public string CRD2STATE { get; set; }
        public string CRD2ZIP { get; set; }
        public string CRD2COUNTY { get; set; }
        public decimal? CARDCREDIT { get; set; }
        public bool? CARDINACT { get; set; }
        public int? CARDKEYMGR { get; set; }
        /// <summary>
        /// These LEND properties share names with CCMASTER's, but LENDLATDAY and LENDDAYINS are
        /// int? here and decimal? there, so copying from CCMASTER needs a conversion that drops any
        /// fraction.
        /// </summary>
        public string LENDSHNAME { get; set; }
        public string STATEOFINC { get; set; }
        public string LENDPAYAT { get; set; }
        public decimal? LENDLATPCT { get; set; }
        public int? LENDLATDAY { get; set; }
        public int? LENDDAYINS { get; set; }
        public bool? LENDVACLS { get; set; }
        public string LENDATTACH { get; set; }
        public string LENDTRUSTE { get; set; }
        /// <summary>
        /// The CPL properties repeat the six CPL properties of CCMASTER with the same types.
        /// </summary>
        public string CPLNAME { get; set; }
        public string CPLSTRET1 { get; set; }
        public string CPLSTRET2 { get; set; }
        public string CPLCITY { get; set; }
        public string CPLSTATE { get; set; }
        public string CPLZIP { get; set; }
        public decimal? AGNTUWRATE { get; set; }
        public string AGNTNUMBER { get; set; }
        public decimal? AGNTSEARCH { get; set; }
        public bool? AGNTREMIT { get; set; }
        public bool? AGNTMISC { get; set; }
        public string AGENTMEMO { get; set; }
        public string AGNTSIGNER { get; set; }
        public bool? CARDSTATRP { get; set; }
        public string CARDRPTPKG { get; set; }
        public string CARDSTATEM { get; set; }
        public int? INFORMANT { get; set; }
        public string ACCODE { get; set; }
        public string PASSWORD { get; set; }
        public bool? ORDMAKER { get; set; }
        public bool? REMINDER { get; set; }
        public bool? AUTONOTICE { get; set; }
        public bool? INFGROUPS { get; set; }
        public string INFEMAILS { get; set; }
        /// <summary>
        /// ClientID is nullable here, unlike the non-nullable int ClientID of CCMASTER, which reads
        /// 0 on a new instance.
        /// </summary>
        public int? ClientID { get; set; }
        /// <summary>
        /// LASTUPDATEDBY and LASTUPDATEDDATE are plain properties; nothing in the class sets them
        /// when other values change.
        /// </summary>
        public string LASTUPDATEDBY { get; set; }
        public DateTime? LASTUPDATEDDATE { get; set; }
        public string CMP_NMLS_LIC { get; set; }
        public string CNT_NMLS_LIC { get; set; }
        public string CMP_ST_LIC { get; set; }
        public string CNT_ST_LIC { get; set; }
    }
}
