/*
 * Holds the main file record as one wide partial class of auto-properties, with names, dates,
 * amounts, loan terms and flags side by side and no logic, so every value is set and read
 * directly. Other classes in this namespace carry a long CCMasterID of the same type, and several
 * repeat its FILENO, names and LEND, CPL and AGNT fields, each copy holding its own value.
 * Nullable members report an absent value as null, while the non-nullable CCMasterID, ClientID,
 * USENEWHUD and ISUPDATED read 0 or false on a new instance.
 */
using System;

namespace CALMENO.DAL.EDMX
{
    public partial class CCMASTER
    {
        /// <summary>
        /// CCMasterID is a non-nullable long, the same type as the CCMasterID properties of
        /// ARCHIVING, BSCORP and BSINFO.
        /// </summary>
        public long CCMasterID { get; set; }
        public int ClientID { get; set; }
        /// <summary>
        /// FILENO is text, the same type as the FILENO of ARCHIVING and CHECK_PRINT, so matching
        /// rows across them is a string comparison.
        /// </summary>
        public string FILENO { get; set; }
        public string TRACKNAME { get; set; }
        public string CBANKCODE { get; set; }
        public string SETLAGENT { get; set; }
        public string SETLSTREET { get; set; }
        public string SETLCITYST { get; set; }
        public string SETLCOUNTY { get; set; }
        public string SETLPHONE { get; set; }
        public string SETLSIGNER { get; set; }
        /// <summary>
        /// BNAMES and SNAMES are single strings, each with AKA and PROACKNOW companions; BNAMESJOIN
        /// and SNAMESJOIN further down are separate properties, not computed from these.
        /// </summary>
        public string BNAMES { get; set; }
        public string BNAMESAKA { get; set; }
        public string BPROACKNOW { get; set; }
        public string SNAMES { get; set; }
        public string SNAMESAKA { get; set; }
        public string SPROACKNOW { get; set; }
        /// <summary>
        /// Order and due-back moments are split: ORDMADEDAT and DUEBACKDAT are nullable DateTimes
        /// while ORDMADETIM and DUEBACKTIM are nullable ints, so a full moment needs both values
        /// and the class gives the int no format.
        /// </summary>
        public DateTime? ORDMADEDAT { get; set; }
        public int? ORDMADETIM { get; set; }
        public DateTime? DUEBACKDAT { get; set; }
        public int? DUEBACKTIM { get; set; }
        public string FILESTATUS { get; set; }
        public int? CLOSETYPE { get; set; }
        public string FHAVACASNO { get; set; }
        public bool? REFINANCE { get; set; }
        public bool? INSURED { get; set; }
        public bool? DAYSELLER { get; set; }
        public bool? TOINCLUSIV { get; set; }
        /// <summary>
        /// Each of ORDTAKENBY, ORDMKTREP and TITLEOPER is an int? paired with a similarly named
        /// string, SORDTAKENB, SRDMKTRE and SITLEOPE, and the class does not keep each pair in
        /// step.
        /// </summary>
        public int? ORDTAKENBY { get; set; }
        public string SORDTAKENB { get; set; }
        public int? ORDMKTREP { get; set; }
        public string SRDMKTRE { get; set; }
        public int? TITLEOPER { get; set; }
        public string SITLEOPE { get; set; }
        public string CLOSEOFCR { get; set; }
        public string CLOSEPREP { get; set; }
        public DateTime? CLOSEDATE { get; set; }
        public int? CLOSETIME { get; set; }
        /// <summary>
        /// LOANAMOUNT is an int?, so it holds whole numbers only, while SALESPRICE and the other
        /// amounts below are decimal?; a value such as 1500.50 must be rounded or truncated to fit
        /// it.
        /// </summary>
        public int? LOANAMOUNT { get; set; }
        public decimal? SALESPRICE { get; set; }
        public decimal? ASMPAMOUNT { get; set; }
        public decimal? EQTYAMOUNT { get; set; }
        public decimal? INTRATE { get; set; }
        /// <summary>
        /// LOANYEARS and LOANMONTHS are separate ints that nothing here combines, so a 30-year term
        /// could be stored as 30 and 0 or as 0 and 360 unless callers agree on one form.
        /// </summary>
        public int? LOANYEARS { get; set; }
        public int? LOANMONTHS { get; set; }
        public decimal? PIINITIAL { get; set; }
        public decimal? PIADJMENT { get; set; }
        public DateTime? FSTPAYDATE { get; set; }
        public DateTime? MATURDATE { get; set; }
        public DateTime? RECSNDATE { get; set; }
        public DateTime? INTBEGDATE { get; set; }
        public int? PAYSCHEDUL { get; set; }
        public decimal? PMTADJMENT { get; set; }
        /// <summary>
        /// The INTER properties store their own from and to dates and a per-day value; nothing
        /// computes INTERPERDY or INTINTERST from INTRATE or the dates, so each must be written by
        /// the caller.
        /// </summary>
        public int? INTERTYPE { get; set; }
        public int? INTERDAYYR { get; set; }
        public DateTime? INTERFMDAT { get; set; }
        public DateTime? INTERTODAT { get; set; }
        public decimal? INTERPERDY { get; set; }
        public decimal? INTINTERST { get; set; }
        /// <summary>
        /// TOTCOMBASE, TOTCOMPCT and TOTCOMAMT are three independent decimal? values; changing
        /// TOTCOMBASE does not update TOTCOMAMT.
        /// </summary>
        public decimal? TOTCOMBASE { get; set; }
        public decimal? TOTCOMPCT { get; set; }
        public decimal? TOTCOMAMT { get; set; }
        /// <summary>
        /// MLSFEE is a nullable bool beside four MLSFEE amount and text properties, and setting it
        /// false does not clear them.
        /// </summary>
        public bool? MLSFEE { get; set; }
        public decimal? MLSFEEAMT { get; set; }
        public decimal? MLSFEEPER { get; set; }
        public decimal? MLSFEETOT { get; set; }
        public string MLSFEERED { get; set; }
        public decimal? CUSHIONAMT { get; set; }
        public string UWCODE { get; set; }
        public string UWSTUSE { get; set; }
        public string UWAREA { get; set; }
        /// <summary>
        /// BATCHID here is a string, while class BATCHID carries an int BATCHID1 and a string
        /// BATCH, so a lookup must pick which of them to compare against.
        /// </summary>
        public string BATCHID { get; set; }
        public string AGNTCODE { get; set; }
        public string LENDINSURE { get; set; }
        public string LENDATTMNT { get; set; }
        public string TITLEVEST { get; set; }
        public int? TYPEESTATE { get; set; }
        public bool? LNDCEQLOAN { get; set; }
        public bool? OWNCEQSALE { get; set; }
        public bool? BASEFILE { get; set; }
        public string PREVFILENO { get; set; }
        public string BNAMESJOIN { get; set; }
        public string SNAMESJOIN { get; set; }
        public bool? FILELOCKED { get; set; }
        public bool? SETLCHRGS { get; set; }
        /// <summary>
        /// The LEND block holds its own copy of name, address and contact data next to LENDCARDSID
        /// further down; editing a CARD does not change these values.
        /// </summary>
        public string LENDCODE { get; set; }
        public string LOANNO { get; set; }
        public string LENDNAME { get; set; }
        public string LENDSTRET1 { get; set; }
        public string LENDSTRET2 { get; set; }
        public string LENDCITY { get; set; }
        public string LENDSTATE { get; set; }
        public string LENDZIP { get; set; }
        public string LENDCOUNTY { get; set; }
        public string LENDPHONE1 { get; set; }
        public string LENDPHEXT1 { get; set; }
        public string LENDPHONE2 { get; set; }
        public string LENDPHEXT2 { get; set; }
        public string LENDFAX { get; set; }
        public string LENDCONTCT { get; set; }
        public string LENDEMAIL { get; set; }
        /// <summary>
        /// The LND2 address lines pair with the LEND2 phone, fax, contact and email properties
        /// declared near the end and with LND2CARDSID.
        /// </summary>
        public string LND2STRET1 { get; set; }
        public string LND2STRET2 { get; set; }
        public string LND2CITY { get; set; }
        public string LND2STATE { get; set; }
        public string LND2ZIP { get; set; }
        public string LND2COUNTY { get; set; }
        public string LENDSHNAME { get; set; }
        public string STATEOFINC { get; set; }
        public string LENDPAYAT { get; set; }
        public decimal? LENDLATPCT { get; set; }
        public decimal? LENDLATDAY { get; set; }
        public decimal? LENDDAYINS { get; set; }
        public bool? LENDVACLS { get; set; }
        public string LENDATTACH { get; set; }
        public string LENDTRUSTE { get; set; }
        /// <summary>
        /// The INVT block has two address sets, INVT and INT2, and neither has a county property,
        /// unlike the LND2 and SRH2 sets.
        /// </summary>
        public string INVTRCODE { get; set; }
        public string INVTNAME { get; set; }
        public string INVTSTRET1 { get; set; }
        public string INVTSTRET2 { get; set; }
        public string INVTCITY { get; set; }
        public string INVTSTATE { get; set; }
        public string INVTZIP { get; set; }
        public string INVTPHONE1 { get; set; }
        public string INVTPHEXT1 { get; set; }
        public string INVTPHONE2 { get; set; }
        public string INVTPHEXT2 { get; set; }
        public string INVTFAX { get; set; }
        public string INVTCONTCT { get; set; }
        public string INVTEMAIL { get; set; }
        public string INT2STRET1 { get; set; }
        public string INT2STRET2 { get; set; }
        public string INT2CITY { get; set; }
        public string INT2STATE { get; set; }
        public string INT2ZIP { get; set; }
        /// <summary>
        /// The SRCH block follows the same name, address, phone and SRH2 second-address layout as
        /// the LEND block, with SRCHCARDSID and SEARCHERQUICK declared near the end.
        /// </summary>
        public string SRCHCODE { get; set; }
        public string SRCHNAME { get; set; }
        public string SRCHSTRET1 { get; set; }
        public string SRCHSTRET2 { get; set; }
        public string SRCHCITY { get; set; }
        public string SRCHSTATE { get; set; }
        public string SRCHZIP { get; set; }
        public string SRCHCOUNTY { get; set; }
        public string SRCHPHONE1 { get; set; }
        public string SRCHPHEXT1 { get; set; }
        public string SRCHPHONE2 { get; set; }
        public string SRCHPHEXT2 { get; set; }
        public string SRCHFAX { get; set; }
        public string SRCHCONTCT { get; set; }
        public string SRCHEMAIL { get; set; }
        public string SRH2STRET1 { get; set; }
        public string SRH2STRET2 { get; set; }
        public string SRH2CITY { get; set; }
        public string SRH2STATE { get; set; }
        public string SRH2ZIP { get; set; }
        public string SRH2COUNTY { get; set; }
        /// <summary>
        /// CUSTCODE, ORDBYCODE and the CUST block sit beside CUSTCARDSID, CUSTQUICK and CUSTCOUNTY
        /// declared near the end, and the CUT2 second address has no county.
        /// </summary>
        public string CUSTCODE { get; set; }
        public string ORDEREDBY { get; set; }
        public string ORDBYCODE { get; set; }
        public string AGNTFILENO { get; set; }
        public string CUSTNAME { get; set; }
        public string CUSTSTRET1 { get; set; }
        public string CUSTSTRET2 { get; set; }
        public string CUSTCITY { get; set; }
        public string CUSTSTATE { get; set; }
        public string CUSTZIP { get; set; }
        public string CUSTPHONE1 { get; set; }
        public string CUSTPHEXT1 { get; set; }
        public string CUSTPHONE2 { get; set; }
        public string CUSTPHEXT2 { get; set; }
        public string CUSTFAX { get; set; }
        public string CUSTCONTCT { get; set; }
        public string CUSTEMAIL { get; set; }
        public string CUT2STRET1 { get; set; }
        public string CUT2STRET2 { get; set; }
        public string CUT2CITY { get; set; }
        public string CUT2STATE { get; set; }
        public string CUT2ZIP { get; set; }
        /// <summary>
        /// These four AGNT properties match the same-named ones in CARD in type; AGNTCODE above and
        /// AGENTCODE below are two separate strings.
        /// </summary>
        public decimal? AGNTUWRATE { get; set; }
        public string AGNTNUMBER { get; set; }
        public decimal? AGNTSEARCH { get; set; }
        public bool? AGNTREMIT { get; set; }
        /// <summary>
        /// The two RLT blocks are parallel, each with REALTYCO, name, agent code and agent,
        /// address, phones, fax, contact and two emails, then an RL12 or RL22 second address, with
        /// county, CARDSID and QUICK properties for each near the end.
        /// </summary>
        public string REALTYCO1 { get; set; }
        public string RLT1NAME { get; set; }
        public string RLT1AGTCOD { get; set; }
        public string REALTYAGT1 { get; set; }
        public string RLT1STRET1 { get; set; }
        public string RLT1STRET2 { get; set; }
        public string RLT1CITY { get; set; }
        public string RLT1STATE { get; set; }
        public string RLT1ZIP { get; set; }
        public string RLT1PHONE1 { get; set; }
        public string RLT1PHEXT1 { get; set; }
        public string RLT1PHONE2 { get; set; }
        public string RLT1PHEXT2 { get; set; }
        public string RLT1FAX { get; set; }
        public string RLT1CONTCT { get; set; }
        public string RLT1EMAIL { get; set; }
        public string RLT1AGTEML { get; set; }
        public string RL12STRET1 { get; set; }
        public string RL12STRET2 { get; set; }
        public string RL12CITY { get; set; }
        public string RL12STATE { get; set; }
        public string RL12ZIP { get; set; }
        public string REALTYCO2 { get; set; }
        public string RLT2NAME { get; set; }
        public string RLT2AGTCOD { get; set; }
        public string REALTYAGT2 { get; set; }
        public string RLT2STRET1 { get; set; }
        public string RLT2STRET2 { get; set; }
        public string RLT2CITY { get; set; }
        public string RLT2STATE { get; set; }
        public string RLT2ZIP { get; set; }
        public string RLT2PHONE1 { get; set; }
        public string RLT2PHEXT1 { get; set; }
        public string RLT2PHONE2 { get; set; }
        public string RLT2PHEXT2 { get; set; }
        public string RLT2FAX { get; set; }
        public string RLT2CONTCT { get; set; }
        public string RLT2EMAIL { get; set; }
        public string RLT2AGTEML { get; set; }
        public string RL22STRET1 { get; set; }
        public string RL22STRET2 { get; set; }
        public string RL22CITY { get; set; }
        public string RL22STATE { get; set; }
        public string RL22ZIP { get; set; }
        public string OFFICECODE { get; set; }
        public string ORDERCLASS { get; set; }
        public string ORDERTYPE { get; set; }
        public string CUSTCLASS { get; set; }
        public DateTime? CANCELEDDT { get; set; }
        public string AGENTCODE { get; set; }
        public string BSIGNHUD { get; set; }
        public string SSIGNHUD { get; set; }
        public DateTime? ORDBACKDAT { get; set; }
        /// <summary>
        /// ORDBACKTIM is a decimal?, unlike the int? of DUEBACKTIM and CLOSETIME and the TimeSpan?
        /// of ORDERMDTIME, so time values in this class come in three types.
        /// </summary>
        public decimal? ORDBACKTIM { get; set; }
        public DateTime? DISBURSEDT { get; set; }
        public bool? REVERSEMTG { get; set; }
        public decimal? REVMTGAMT { get; set; }
        /// <summary>
        /// USENEWHUD is a non-nullable int, so a new instance reads 0 rather than null.
        /// </summary>
        public int USENEWHUD { get; set; }
        public decimal? TECHFEE { get; set; }
        public bool? TECHAPPLY { get; set; }
        public string CPLNAME { get; set; }
        public string CPLSTRET1 { get; set; }
        public string CPLSTRET2 { get; set; }
        public string CPLCITY { get; set; }
        public string CPLSTATE { get; set; }
        public string CPLZIP { get; set; }
        /// <summary>
        /// ISUPDATED is a non-nullable bool starting false, while INTEGRATED next to it is nullable
        /// and can also be null.
        /// </summary>
        public bool ISUPDATED { get; set; }
        public bool? INTEGRATED { get; set; }
        public decimal? DISCPOINTS { get; set; }
        public decimal? APPRSPROP { get; set; }
        /// <summary>
        /// UPDATE_DATE and UPDATE_BY are plain properties that nothing here sets when another value
        /// changes.
        /// </summary>
        public DateTime? UPDATE_DATE { get; set; }
        public string UPDATE_BY { get; set; }
        public string CUSTBY { get; set; }
        /// <summary>
        /// ORDERMDTIME and ORDERSTIME are TimeSpan? values kept beside ORDMADEDAT and the int
        /// ORDMADETIM, and the class does not reconcile them.
        /// </summary>
        public TimeSpan? ORDERMDTIME { get; set; }
        public string LEND2PHONE1 { get; set; }
        public string LEND2PHEXT1 { get; set; }
        public string LEND2PHONE2 { get; set; }
        public string LEND2PHEXT2 { get; set; }
        public string LEND2FAX { get; set; }
        public string LEND2CONTCT { get; set; }
        public string LEND2EMAIL { get; set; }
        public string REALTOR1QUICK { get; set; }
        public string SEARCHERQUICK { get; set; }
        public string REALTOR2QUICK { get; set; }
        public string RLT1COUNTY { get; set; }
        public string RLT2COUNTY { get; set; }
        /// <summary>
        /// The six CARDSID properties are nullable longs, the type of CARD.CardsID; null means no
        /// id is stored, and the copied text in the matching block stays whatever was last written.
        /// </summary>
        public long? CUSTCARDSID { get; set; }
        public long? LENDCARDSID { get; set; }
        public long? LND2CARDSID { get; set; }
        public long? RLT1CARDSID { get; set; }
        public long? RLT2CARDSID { get; set; }
        public long? SRCHCARDSID { get; set; }
        public string LENDQUICK { get; set; }
        public string BROKERQUICK { get; set; }
        public string AGNTEMAIL { get; set; }
        public TimeSpan? NEEDTIME { get; set; }
        public string SRCHTYPE { get; set; }
        public string SALESPERSN { get; set; }
        public string FILENAME { get; set; }
        public string SELPHONE { get; set; }
        public string BUYPHONE { get; set; }
        public TimeSpan? ORDERSTIME { get; set; }
        public string SRCHNTOS { get; set; }
        public string CUSTQUICK { get; set; }
        public string CUSTCOUNTY { get; set; }
        public string UWNAME { get; set; }
        public string CREATEDBY { get; set; }
        public string OPERATOR { get; set; }
        /// <summary>
        /// The SETL license, provider and email fields extend the SETL block near the top and are
        /// stored as independent strings.
        /// </summary>
        public string SETLLICID { get; set; }
        public string SETLSIGNERLICID { get; set; }
        public string SETLSERPROVIDER { get; set; }
        public string SETLEMAIL { get; set; }
        /// <summary>
        /// These flags and FLIPCASH are nullable bools, so each can be true, false or null, and a
        /// check such as IsComplete == true treats null as not complete.
        /// </summary>
        public bool? IsComplete { get; set; }
        public bool? IsClosersDocsFile { get; set; }
        public bool? FileWasGivenInformantAccess { get; set; }
        public bool? IsInformantFile { get; set; }
        public bool? IsFileReadyForInformantBilling { get; set; }
        public bool? IsInformantLiteFile { get; set; }
        public bool? isBilledToClientAtPerFileRate { get; set; }
        public bool? FLIPCASH { get; set; }
        public bool? isDataCallFile { get; set; }
    }
}
