/*
 * Entity Framework 6 context for a database-first model: each DbSet property is the LINQ query and
 * change-tracking entry point for one entity type, and SaveChanges writes tracked changes through
 * the connection named in the constructor. OnModelCreating blocks Code First model building, so
 * the mapping comes from the model metadata referenced by that connection string and not from
 * class conventions. The class is partial, so other files may add members to it. Sets are typed to
 * the base entities only, and none is typed to the Models subclasses that extend them.
 */
namespace CALMENO.DAL.EDMX
{
    using System.Data.Entity;
    using System.Data.Entity.Infrastructure;

    public partial class TelteNexEntities : DbContext
    {
        /// <summary>
        /// The connection string named TelteNexEntities must exist in the application config,
        /// or building the context fails.
        /// </summary>
        public TelteNexEntities()
            : base("name=TelteNexEntities")
        {
        }
    
        protected override void OnModelCreating(DbModelBuilder modelBuilder)
        {
            // EF6 calls this only when it has to build the model from code, which does not happen
            // when the connection string carries model metadata; reaching this throw means the
            // metadata is absent, and the context fails at that point. Removing the throw would
            // let conventions build a mapping from the classes instead.
            throw new UnintentionalCodeFirstException();
        }
    
        /// <summary>
        /// DbContext assigns every public DbSet property that has a setter during construction, so
        /// these are non-null on a new context, and being virtual lets a test double override them.
        /// Property names pluralize the entity names irregularly (CATEGORY becomes CATEGORies), so
        /// look them up instead of deriving them.
        /// </summary>
        public virtual DbSet<ARCHIVING> ARCHIVINGs { get; set; }
        public virtual DbSet<BATCHID> BATCHIDS { get; set; }
        public virtual DbSet<BSCORP> BSCORPs { get; set; }
        public virtual DbSet<BSINFO> BSINFOes { get; set; }
        public virtual DbSet<CARDGROUP> CARDGROUPS { get; set; }
        public virtual DbSet<CATEGORY> CATEGORies { get; set; }
        /// <summary>
        /// CCMASTER, FILENOTE, INVOICE, TIOWNER, TICOMMIT, TILENDER, ENDORSEMNT and CARD are each
        /// extended by a Models subclass; every set here is typed to the base, and no set is typed
        /// to any of the extensions.
        /// </summary>
        public virtual DbSet<CCMASTER> CCMASTERs { get; set; }
        public virtual DbSet<CHECK_PRINT> CHECK_PRINT { get; set; }
        public virtual DbSet<CRITITEM> CRITITEMS { get; set; }
        public virtual DbSet<CUSTSCLASS> CUSTSCLASSes { get; set; }
        public virtual DbSet<DATACALL> DATACALLs { get; set; }
        public virtual DbSet<DEED> DEEDS { get; set; }
        public virtual DbSet<DISCASSESS> DISCASSESSes { get; set; }
        public virtual DbSet<DISCITEM> DISCITEMS { get; set; }
        public virtual DbSet<DISCLOSURE> DISCLOSUREs { get; set; }
        public virtual DbSet<DISCPAYOFF> DISCPAYOFFs { get; set; }
        public virtual DbSet<DISCSUMMRY> DISCSUMMRies { get; set; }
        public virtual DbSet<DISCVALUE> DISCVALUES { get; set; }
        public virtual DbSet<DOC_EXPLORER> DOC_EXPLORER { get; set; }
        public virtual DbSet<DOCUMENT> DOCUMENTS { get; set; }
        public virtual DbSet<EVENT> EVENTS { get; set; }
        public virtual DbSet<EXISTMTG> EXISTMTGs { get; set; }
        public virtual DbSet<EXISTMTGAT> EXISTMTGATs { get; set; }
        public virtual DbSet<FILENOTE> FILENOTES { get; set; }
        public virtual DbSet<FILEPROP> FILEPROPs { get; set; }
        public virtual DbSet<GFE> GFEs { get; set; }
        public virtual DbSet<INVITEM> INVITEMS { get; set; }
        public virtual DbSet<INVOICE> INVOICES { get; set; }
        public virtual DbSet<INVPAYMNT> INVPAYMNTS { get; set; }
        public virtual DbSet<JOINING> JOININGs { get; set; }
        public virtual DbSet<JUDGATTACH> JUDGATTACHes { get; set; }
        public virtual DbSet<JUDGETYPE> JUDGETYPEs { get; set; }
        public virtual DbSet<JUDGMENT> JUDGMENTS { get; set; }
        public virtual DbSet<LENDERATTACH> LENDERATTACHes { get; set; }
        public virtual DbSet<MANAGEGROUPNAME> MANAGEGROUPNAMEs { get; set; }
        public virtual DbSet<MANNER> MANNERs { get; set; }
        public virtual DbSet<NEXTFILE> NEXTFILEs { get; set; }
        public virtual DbSet<OFFICE_BRANCH> OFFICE_BRANCH { get; set; }
        public virtual DbSet<OFFICECALENDER> OFFICECALENDERs { get; set; }
        public virtual DbSet<OFFICEOPTIONS_CHECKWRITING> OFFICEOPTIONS_CHECKWRITING { get; set; }
        public virtual DbSet<OFFICEOPTIONS_ESCROWACCOUNTING> OFFICEOPTIONS_ESCROWACCOUNTING { get; set; }
        public virtual DbSet<OFFICEOPTIONS_SETTLEMENT> OFFICEOPTIONS_SETTLEMENT { get; set; }
        public virtual DbSet<OFFICEOPTIONS_WORDPROCESSING> OFFICEOPTIONS_WORDPROCESSING { get; set; }
        public virtual DbSet<OFFICESETTING> OFFICESETTINGS { get; set; }
        public virtual DbSet<OPERATOR> OPERATORS { get; set; }
        public virtual DbSet<ORDERCLASS> ORDERCLASSes { get; set; }
        public virtual DbSet<ORDERTYPE> ORDERTYPEs { get; set; }
        public virtual DbSet<OUTSALE> OUTSALES { get; set; }
        public virtual DbSet<PARAGRAPH> PARAGRAPHS { get; set; }
        public virtual DbSet<PARAGRAPHCOLLECTION> PARAGRAPHCOLLECTIONs { get; set; }
        public virtual DbSet<PARCEL> PARCELs { get; set; }
        public virtual DbSet<PAYOFFSREQD> PAYOFFSREQDs { get; set; }
        public virtual DbSet<PHONETYPE> PHONETYPES { get; set; }
        public virtual DbSet<PHRAS> PHRASES { get; set; }
        public virtual DbSet<POLICYINFO> POLICYINFOes { get; set; }
        public virtual DbSet<PREFIX> PREFIXes { get; set; }
        public virtual DbSet<PREMIUMCALC> PREMIUMCALCs { get; set; }
        public virtual DbSet<PROCESS1099> PROCESS1099 { get; set; }
        public virtual DbSet<PROPERTY> PROPERTies { get; set; }
        public virtual DbSet<PROPTAX> PROPTAXES { get; set; }
        public virtual DbSet<RECINSTRUM> RECINSTRUMs { get; set; }
        public virtual DbSet<REPORTDEFAULT> REPORTDEFAULTS { get; set; }
        public virtual DbSet<SALESPERSN> SALESPERSNs { get; set; }
        public virtual DbSet<SEARCHERST> SEARCHERSTs { get; set; }
        public virtual DbSet<SEARCHTYPE> SEARCHTYPES { get; set; }
        public virtual DbSet<SECURITY> SECURITies { get; set; }
        public virtual DbSet<SERVICEGRP> SERVICEGRPs { get; set; }
        public virtual DbSet<SERVICE> SERVICES { get; set; }
        public virtual DbSet<SETLCHRG> SETLCHRGS { get; set; }
        public virtual DbSet<SHORTFORMLEGAL> SHORTFORMLEGALs { get; set; }
        public virtual DbSet<SHOWWORKDAYTIME> SHOWWORKDAYTIMES { get; set; }
        public virtual DbSet<STATE_COUNTIES> STATE_COUNTIES { get; set; }
        public virtual DbSet<SUBCONDO> SUBCONDOes { get; set; }
        public virtual DbSet<TAXLOCATE> TAXLOCATEs { get; set; }
        public virtual DbSet<TAXNAME> TAXNAMEs { get; set; }
        public virtual DbSet<tblClient> tblClients { get; set; }
        public virtual DbSet<TICOMMIT> TICOMMITS { get; set; }
        public virtual DbSet<TIENDORSEMENT> TIENDORSEMENTS { get; set; }
        public virtual DbSet<TILENDER> TILENDERS { get; set; }
        public virtual DbSet<TIOWNER> TIOWNERS { get; set; }
        public virtual DbSet<TRACKACT> TRACKACTs { get; set; }
        public virtual DbSet<TRACKING_ACTIVITIES> TRACKING_ACTIVITIES { get; set; }
        public virtual DbSet<TRACKMSTR> TRACKMSTRs { get; set; }
        public virtual DbSet<UserValue> UserValues { get; set; }
        public virtual DbSet<USER_VARIABLES> USER_VARIABLES { get; set; }
        public virtual DbSet<USER> USERS { get; set; }
        public virtual DbSet<USERSESC> USERSESCs { get; set; }
        /// <summary>
        /// UW_STATE_AREA.uid is a nullable long while UWRITER.uid is a plain long, and no
        /// navigation properties connect these types, so any join between them is written by value
        /// and must allow for a null uid.
        /// </summary>
        public virtual DbSet<UW_STATE_AREA> UW_STATE_AREA { get; set; }
        /// <summary>
        /// UWENDORSEMENT, UWINVENTORY and UWREMITTANCE each carry UWCODESID and a nullable
        /// STATE_AREA_ID, so a row can exist without a state area, and comparisons against that
        /// column must allow for null.
        /// </summary>
        public virtual DbSet<UWENDORSEMENT> UWENDORSEMENTs { get; set; }
        public virtual DbSet<UWINVENTORY> UWINVENTORies { get; set; }
        public virtual DbSet<UWREMITTANCE> UWREMITTANCEs { get; set; }
        public virtual DbSet<UWRITER> UWRITERS { get; set; }
        public virtual DbSet<VARIABLE_DATATYPE_FORMATS> VARIABLE_DATATYPE_FORMATS { get; set; }
        public virtual DbSet<VARIABLE> VARIABLES { get; set; }
        public virtual DbSet<ZIPCODE> ZIPCODES { get; set; }
        public virtual DbSet<ESCROW_BANKS> ESCROW_BANKS { get; set; }
        public virtual DbSet<CUSTSSVC> CUSTSSVCS { get; set; }
        public virtual DbSet<tblDocument> tblDocuments { get; set; }
        public virtual DbSet<DISCDESC> DISCDESCs { get; set; }
        public virtual DbSet<DOCTYPE> DOCTYPES { get; set; }
        public virtual DbSet<ENDORSEMNT> ENDORSEMNTs { get; set; }
        public virtual DbSet<CARD> CARDS { get; set; }
        /// <summary>
        /// UWCODE is also the name of a string field on Endorsement; in code the two are unrelated,
        /// one being an entity type and the other a member.
        /// </summary>
        public virtual DbSet<UWCODE> UWCODES { get; set; }
    }
}
