namespace CALMENO.DAL.EDMX
{
    using System;

    public partial class tblClient
    {
        public int ClientId { get; set; }

        public string ClientName { get; set; }

        public int OfficeType { get; set; }

        public Nullable<int> MainOfficeID { get; set; }

        public Nullable<int> ClientDBID { get; set; }

        public int ClientType { get; set; }

        public string StreetAddress { get; set; }

        public string City { get; set; }

        public string State { get; set; }

        public string ZipCode { get; set; }

        public string ClientNo { get; set; }

        public string SecretCode1 { get; set; }

        public string SecretCode2 { get; set; }

        public string DBFLocation { get; set; }

        public string TextMessageHeader { get; set; }

        public Nullable<System.DateTime> DateCreated { get; set; }

        public string CreatedBy { get; set; }

        public Nullable<System.DateTime> DateModified { get; set; }

        public string ModifiedBy { get; set; }

        public Nullable<int> UserCount { get; set; }

        public string DocumentLocation { get; set; }

        public Nullable<int> ReadOnlyUserCount { get; set; }

        public int IsUsingInformant { get; set; }

        public int IsUsingClosingCostEstimator { get; set; }

        public int MaxClosingCostEstimatorUserCount { get; set; }

        public int CurrentClosingCostEstimatorUserCount { get; set; }

        public Nullable<int> ClosingCostEstimatorUserCount { get; set; }

        public string UseAtomOrBrariZa { get; set; }

        public Nullable<bool> ShowLienSearchInTelteNex { get; set; }

        public Nullable<bool> ShowTitleSearchInTelteNex { get; set; }

        public string PhoneNumber { get; set; }

        public string Skin { get; set; }

        public Nullable<bool> useClosingCostEstimatorWebsite { get; set; }

        public Nullable<bool> useClosersDocs { get; set; }

        public Nullable<bool> IsUsingDoxMover { get; set; }

        public Nullable<bool> AreDocsInCloud { get; set; }

        public Nullable<bool> IsUsingInformantLite { get; set; }

        public Nullable<int> showERecordingInTelteNex { get; set; }

        public Nullable<bool> showSurvey { get; set; }

        public Nullable<bool> SyncDataInCloud { get; set; }

        public Nullable<bool> isUsingOrderMaker { get; set; }

        public string orderMakerAgentEmails { get; set; }

        public Nullable<bool> isHostedInWeb { get; set; }

        public string LienSearchPartner { get; set; }

        public string TitleSearchPartner { get; set; }

        public string SurveySearchPartner { get; set; }

        public string ERecordingPartner { get; set; }

        public string FileRate { get; set; }

        public Nullable<bool> isTimeTrackerClient { get; set; }

        public string timeTrackerRate { get; set; }

        public string AlternativeName { get; set; }

        public string oldMonthlyPayment { get; set; }

        public Nullable<bool> wantDocsToStayInArchive { get; set; }

        public string informantFileRate { get; set; }

        public Nullable<bool> InformantForCustomersOnly { get; set; }

        public string InformantForCustomersOnlyPrice { get; set; }

        public Nullable<System.DateTime> StartDatePerFileBilling { get; set; }

        public Nullable<bool> DoesClientDoTitleSearch { get; set; }

        public string NewMonthlyPayment { get; set; }

        public Nullable<bool> OrderExpressVisibleForSponsorsOnly { get; set; }

        public Nullable<bool> HasFlipCashDeals { get; set; }

        public string FlipCashDealRate { get; set; }

        public Nullable<bool> useOnlyIntegrityLienSearch { get; set; }

        public Nullable<bool> ShowReports { get; set; }

        public Nullable<bool> TitlePlantExternal { get; set; }

        public string InformantAgentEmails { get; set; }

        public Nullable<bool> UseRynoh { get; set; }

        public Nullable<bool> UseCCForRecon { get; set; }

        public Nullable<bool> OrderChecksFromCC { get; set; }

        public string County { get; set; }

        public string ClientSince { get; set; }

        public Nullable<bool> OrderDepositsFromCC { get; set; }

        public string CCReconAmount { get; set; }

        public Nullable<bool> OrderCheckStockFromCC { get; set; }

        public Nullable<bool> Order1099FromCC { get; set; }

        public Nullable<int> PerFileMaintenanceRate { get; set; }

        public Nullable<int> NotaryLoopRate { get; set; }

        public Nullable<bool> Active { get; set; }

        public Nullable<bool> BillableClient { get; set; }

        public Nullable<bool> NewlyUsingChecksFromCC { get; set; }

        public string OldReconPayment { get; set; }

        public string NewReconPayment { get; set; }

        public Nullable<bool> EmailOrderNotificationList { get; set; }

        public Nullable<bool> EmailSpecificOrderExpressPerson { get; set; }

        public string RegisterUsersForRateEstimator { get; set; }

        public string ClosingCostEstimatorWebsiteFee { get; set; }

        public string HideCriticalAndTrackingItems { get; set; }

        public Nullable<bool> WantLienSearchFeeAddedIntoHUD { get; set; }

        public Nullable<bool> WantLienSearchFeeAddedIntoCD { get; set; }

        public string SectionWithLienSearchFeeForHUD { get; set; }

        public string SectionWithLienSearchFeeForCD { get; set; }

        public string LienSearchFeePayableByForHUD { get; set; }

        public string LienSearchFeePayableByForCD { get; set; }

        public Nullable<bool> AutoPopulateOrderExpressFields { get; set; }

        public Nullable<bool> IsUsingNotaryLoop { get; set; }

        public Nullable<bool> IsUsingPayoffTracking { get; set; }

        public Nullable<bool> isClientLocked { get; set; }

        public Nullable<bool> isBombSet { get; set; }

        public Nullable<System.DateTime> BombDate { get; set; }

        public string TelteNexVersion { get; set; }

        public Nullable<bool> WantEmailSentToNotaryLoop { get; set; }

        public Nullable<double> InformantFixedPrice { get; set; }

        public Nullable<bool> MakeRedVisionFail { get; set; }

        public Nullable<System.DateTime> LicenceExpire { get; set; }

        public Nullable<bool> FeatureFail { get; set; }

        public string OldRepublicAgentID { get; set; }

        public string WestcorAgentID { get; set; }

        public Nullable<bool> UpdateRennoMexCommitmentNo { get; set; }

        public Nullable<bool> ShowRetslyInfoForPropertyInformation { get; set; }

        public Nullable<bool> ShowWestcorTitleSearch { get; set; }

        public Nullable<bool> UseNewDocViewer { get; set; }

        public Nullable<bool> IgnoreRegistrationSettings { get; set; }

        public string NotificationMessage { get; set; }

        public Nullable<bool> Settlement { get; set; }

        public Nullable<bool> CheckWriting { get; set; }

        public Nullable<bool> DataCall { get; set; }

        public Nullable<bool> History { get; set; }

        public Nullable<bool> Invoicing { get; set; }

        public Nullable<bool> ImportExport { get; set; }

        public string LicenseExpirationMessage { get; set; }

        public Nullable<bool> ShowNotificationMessage { get; set; }

        public Nullable<bool> ShowDashboard { get; set; }

        public Nullable<int> ClientNumberWithoutAlphabets { get; set; }

        public Nullable<int> ScrambledClientNumber { get; set; }

        public string ScrambledClientNumberWithAlphabets { get; set; }

        public Nullable<bool> AutoUpdate { get; set; }

        public string SetUserCount { get; set; }

        public Nullable<bool> LaunchBrowserFromTelteNex { get; set; }

        public string ClientRelatedTo { get; set; }

        public Nullable<bool> IncludeEmailInDocViewer { get; set; }

        public Nullable<bool> ShowGooglePropAddress { get; set; }

        public Nullable<bool> StoreDocAsync { get; set; }

        public Nullable<bool> ShowSMSNotification { get; set; }

        public string TitleOrderModificationEmailList { get; set; }

        public string TitleOrderUpdateEmailList { get; set; }

        public Nullable<bool> UseCheckdownUpdate { get; set; }

        public string ClosingCostEstimatorOfficeEmail { get; set; }

        public string EmailAddressForAncillaryUserCreation { get; set; }

        public string EmailAddressForTitlePlantOrderCompletion { get; set; }

        public Nullable<bool> DisplayCheckdownUpdateButtons { get; set; }

        public Nullable<bool> HasInformantAccess { get; set; }

        public string EmailAddressForTitlePlantOrderAcceptance { get; set; }

        public Nullable<bool> ShowSpeedText { get; set; }

        public Nullable<bool> ShowMarkedForCancellationForTitleRequest { get; set; }

        public Nullable<bool> SaveDocBytesForC2C { get; set; }

        public Nullable<bool> ShowBringDownForTitleWaveOrders { get; set; }

        public bool CanGetUpdates { get; set; }

        public bool LicenseExpired { get; set; }

        public bool ServerUpdated { get; set; }

        public Nullable<bool> UseBringDownForWestCor { get; set; }

        public Nullable<bool> newWayForCPLJacketLaunch { get; set; }

        public Nullable<bool> wantstheFundAsUW { get; set; }

        public Nullable<bool> ShowOnlyPreferredPartners { get; set; }

        public string ExactaLienClientId { get; set; }

        public Nullable<bool> ShowSytatoInImportExport { get; set; }

        public Nullable<bool> hideNewDocumentViewer { get; set; }

        public Nullable<bool> hideOldDocumentGenerator { get; set; }

        public Nullable<bool> showNewDocumentManagement { get; set; }

        public Nullable<bool> isUsingDoxPassport { get; set; }

        public Nullable<bool> ShowTelteNexInImportExport { get; set; }

        public Nullable<bool> ShowTaxCertificate { get; set; }

        public Nullable<bool> ShowHOAID { get; set; }

        public Nullable<bool> ShowTitleCurative { get; set; }

        public Nullable<bool> ShowFedex { get; set; }

        public Nullable<bool> ShowJalsaLorRemittance { get; set; }

        public Nullable<bool> ShowSafeEscrow { get; set; }

        public Nullable<bool> ShowNewWestcorCPLJacket { get; set; }

        public Nullable<bool> ShowPayeeAddressOnChecks { get; set; }

        public Nullable<bool> ShowSpeedOrderDataInCaps { get; set; }

        public Nullable<bool> PurchaseThirdParty { get; set; }

        public Nullable<bool> defaultDataCall { get; set; }

        public bool ShowNotification { get; set; }

        public Nullable<bool> ShowPropertyPrincipleResidenceSeller { get; set; }

        public bool SecureEmail { get; set; }

        public string FaxNumber { get; set; }

        public Nullable<bool> defaultCheckBoxesInClosingDisclosure { get; set; }

        public string PRIBETORBranchAgencyNumber { get; set; }

        public Nullable<bool> UseNewMELandIntegration { get; set; }

        public string MELandOrganizationID { get; set; }

        public string SpecialNotes { get; set; }

        public string TitleCloseCompanyID { get; set; }

        public Nullable<int> EnableWorkFlow { get; set; }

        public Nullable<bool> UseXerox { get; set; }
    }

    public partial class tblDocument
    {
        public long DocumentID { get; set; }

        public Nullable<long> CCMasterId { get; set; }

        public string FileNo { get; set; }

        public string DocumentName { get; set; }

        public string DocType { get; set; }

        public string DocumentExtn { get; set; }

        public long StorageID { get; set; }

        public System.DateTime CreatedDateTime { get; set; }

        public string CreatedBy { get; set; }

        public Nullable<long> ClosingBridgeFileID { get; set; }

        public Nullable<bool> Active { get; set; }

        public Nullable<long> Categ_ID { get; set; }

        public string DocumentType { get; set; }

        public Nullable<bool> ShowDocumentToExternalUser { get; set; }

        public string FileContentType { get; set; }

        public string CloudStorageLocation { get; set; }

        public string UploadedByUsername { get; set; }

        public Nullable<long> FileSize { get; set; }

        public string DocumentNameAfterRenaming { get; set; }

        public int lkpDocumentType { get; set; }

        public Nullable<System.DateTime> ModifiedDateTime { get; set; }
    }

    public partial class TICOMMIT
    {
        public long TiCommitsID { get; set; }

        public long CCMasterId { get; set; }

        public string UWCODE { get; set; }

        public string UWSTATE { get; set; }

        public string UWAREA { get; set; }

        public string COMMITNO { get; set; }

        public Nullable<System.DateTime> ISSUEDATE { get; set; }

        public Nullable<int> ISSUETIME { get; set; }

        public Nullable<System.DateTime> EFFDATE { get; set; }

        public Nullable<int> EFFTIME { get; set; }

        public string STATUS { get; set; }
    }

    public partial class TIENDORSEMENT
    {
        public long TIENDORSEMENTSID { get; set; }

        public long CCMasterID { get; set; }

        public string UWCODE { get; set; }

        public string UWSTATE { get; set; }

        public string UWAREA { get; set; }

        public string ENDNAME { get; set; }

        public string ENDNUMBER { get; set; }

        public string POLICYCD { get; set; }

        public string POLICYNO { get; set; }

        public Nullable<decimal> PREMIUMDLR { get; set; }

        public Nullable<decimal> REMITDLR { get; set; }

        public Nullable<System.DateTime> ISSUEDATE { get; set; }

        public Nullable<int> ISSUETIME { get; set; }

        public Nullable<System.DateTime> EFFDATE { get; set; }

        public Nullable<int> EFFTIME { get; set; }

        public string STATUS { get; set; }

        public string BATCHID { get; set; }

        public string AGENTCODE { get; set; }

        public string ENDHUD { get; set; }

        public string ISUPDATE { get; set; }
    }

    public partial class TILENDER
    {
        public long TILendersID { get; set; }

        public long CCMasterID { get; set; }

        public string UWCODE { get; set; }

        public string UWSTATE { get; set; }

        public string UWAREA { get; set; }

        public string POLICYNO { get; set; }

        public string ESTATETYP { get; set; }

        public Nullable<decimal> COVERAGE { get; set; }

        public Nullable<decimal> PREMIUM { get; set; }

        public Nullable<decimal> REMITTANCE { get; set; }

        public Nullable<System.DateTime> ISSUEDATE { get; set; }

        public Nullable<int> ISSUETIME { get; set; }

        public Nullable<System.DateTime> EFFDATE { get; set; }

        public Nullable<int> EFFTIME { get; set; }

        public string INSTRNAME { get; set; }

        public Nullable<System.DateTime> INSTRDATE { get; set; }

        public Nullable<System.DateTime> RECDATE { get; set; }

        public Nullable<int> RECTIME { get; set; }

        public string BOOKNO { get; set; }

        public string PAGENO { get; set; }

        public string SIGNED { get; set; }

        public string INFO { get; set; }

        public Nullable<int> REISSUEYRS { get; set; }

        public Nullable<decimal> REISSUEAMT { get; set; }

        public Nullable<int> SUBSTYRS { get; set; }

        public Nullable<decimal> SUBSTAMT { get; set; }

        public Nullable<decimal> EXTENINC { get; set; }

        public Nullable<int> EXTENDIS { get; set; }

        public string MTGSECOND { get; set; }

        public Nullable<decimal> LEASEAMT { get; set; }

        public Nullable<decimal> OWN2COVER { get; set; }

        public Nullable<decimal> HOMECOVER { get; set; }

        public Nullable<decimal> HOMEDISCNT { get; set; }

        public string STATUS { get; set; }

        public Nullable<decimal> RSKPREMIUM { get; set; }

        public Nullable<int> CALCTECODE { get; set; }

        public string BATCHID { get; set; }

        public string AGENTCODE { get; set; }

        public string PREVUWAREA { get; set; }

        public string INSTRNAME2 { get; set; }

        public Nullable<decimal> ENCUMAMT2 { get; set; }

        public Nullable<System.DateTime> INSTRDATE2 { get; set; }

        public Nullable<System.DateTime> RECDATE2 { get; set; }

        public Nullable<int> RECTIME2 { get; set; }

        public string BOOKNO2 { get; set; }

        public string PAGENO2 { get; set; }

        public string INSTRNAME3 { get; set; }

        public Nullable<decimal> ENCUMAMT3 { get; set; }

        public Nullable<System.DateTime> INSTRDATE3 { get; set; }

        public Nullable<System.DateTime> RECDATE3 { get; set; }

        public Nullable<int> RECTIME3 { get; set; }

        public string BOOKNO3 { get; set; }

        public string PAGENO3 { get; set; }

        public Nullable<decimal> SPLITPREM { get; set; }

        public Nullable<int> SHOPPED { get; set; }

        public Nullable<decimal> REISSUEPRM { get; set; }

        public Nullable<decimal> REISSUERMT { get; set; }
    }

    public partial class TIOWNER
    {
        public long TIOwnersID { get; set; }

        public long CCMasterID { get; set; }

        public string UWCODE { get; set; }

        public string UWSTATE { get; set; }

        public string UWAREA { get; set; }

        public string POLICYNO { get; set; }

        public string ESTATETYP { get; set; }

        public Nullable<decimal> COVERAGE { get; set; }

        public Nullable<decimal> PREMIUM { get; set; }

        public Nullable<decimal> REMITTANCE { get; set; }

        public Nullable<System.DateTime> ISSUEDATE { get; set; }

        public Nullable<int> ISSUETIME { get; set; }

        public Nullable<System.DateTime> EFFDATE { get; set; }

        public Nullable<int> EFFTIME { get; set; }

        public string INSTRNAME { get; set; }

        public Nullable<System.DateTime> INSTRDATE { get; set; }

        public Nullable<System.DateTime> RECDATE { get; set; }

        public Nullable<int> RECTIME { get; set; }

        public string BOOKNO { get; set; }

        public string PAGENO { get; set; }

        public string SIGNED { get; set; }

        public string INFO { get; set; }

        public Nullable<decimal> OWN2COVER { get; set; }

        public Nullable<decimal> HOMECOVER { get; set; }

        public Nullable<decimal> HOMEDISCNT { get; set; }

        public string STATUS { get; set; }

        public Nullable<decimal> RSKPREMIUM { get; set; }

        public Nullable<int> CALCTECODE { get; set; }

        public string BATCHID { get; set; }

        public string AGENTCODE { get; set; }

        public Nullable<int> REISSUEYRS { get; set; }

        public Nullable<decimal> REISSUEAMT { get; set; }

        public string PREVUWAREA { get; set; }

        public string INSTRNAME2 { get; set; }

        public Nullable<decimal> ENCUMAMT2 { get; set; }

        public Nullable<System.DateTime> INSTRDATE2 { get; set; }

        public Nullable<System.DateTime> RECDATE2 { get; set; }

        public Nullable<int> RECTIME2 { get; set; }

        public string BOOKNO2 { get; set; }

        public string PAGENO2 { get; set; }

        public string INSTRNAME3 { get; set; }

        public Nullable<decimal> ENCUMAMT3 { get; set; }

        public Nullable<System.DateTime> INSTRDATE3 { get; set; }

        public Nullable<System.DateTime> RECDATE3 { get; set; }

        public Nullable<int> RECTIME3 { get; set; }

        public string BOOKNO3 { get; set; }

        public string PAGENO3 { get; set; }

        public Nullable<decimal> SPLITPREM { get; set; }

        public Nullable<decimal> REISSUEPRM { get; set; }

        public Nullable<decimal> REISSUERMT { get; set; }

        public Nullable<bool> REISSUEAPP { get; set; }
    }

    public partial class TRACKACT
    {
        public long TrackActID { get; set; }

        public long CCMasterId { get; set; }

        public string TACTCODE { get; set; }

        public Nullable<int> TACTOPER { get; set; }

        public Nullable<System.DateTime> TACTSTDATE { get; set; }

        public Nullable<int> TACTSTTIME { get; set; }

        public Nullable<System.DateTime> TACTEDDATE { get; set; }

        public Nullable<int> TACTEDTIME { get; set; }

        public string TACTELAPSD { get; set; }

        public Nullable<int> TACTMANGER { get; set; }

        public Nullable<System.DateTime> TACTNDDATE { get; set; }

        public Nullable<int> TACTNDTIME { get; set; }

        public string TACTNOTES { get; set; }
    }

    public partial class TRACKING_ACTIVITIES
    {
        public long TRACKINGID { get; set; }

        public Nullable<long> ACTIVITIESID { get; set; }

        public string STAFF1 { get; set; }

        public Nullable<System.DateTime> STARTDATE { get; set; }

        public string STARTTIME { get; set; }

        public Nullable<System.DateTime> ENDDATE { get; set; }

        public string ENDTIME { get; set; }

        public string PRODTIME { get; set; }

        public Nullable<System.DateTime> NEEDBYDATE { get; set; }

        public string NEEDBYTIME { get; set; }

        public string MANUALOVERIDE { get; set; }

        public string TRACKFILENO { get; set; }

        public string STAFF2 { get; set; }
    }

    public partial class TRACKMSTR
    {
        public int TrackMstrID { get; set; }

        public string TRAKCODE { get; set; }

        public string TRAKNAME { get; set; }

        public Nullable<int> TRAKORDER { get; set; }

        public Nullable<int> DEFMANGER { get; set; }

        public Nullable<int> DEFDAYS { get; set; }

        public Nullable<int> DEFHOURS { get; set; }

        public Nullable<bool> SHOWINF { get; set; }

        public Nullable<int> ClientID { get; set; }
    }

    public partial class USER
    {
        public int UsersID { get; set; }

        public string LOGIN { get; set; }

        public string PASSWORD { get; set; }

        public string USERNAME { get; set; }

        public string GROUP { get; set; }

        public string LASTUPDATE { get; set; }

        public string LASTLOGIN { get; set; }

        public Nullable<bool> MUSTCHANGE { get; set; }

        public Nullable<bool> DISABLED { get; set; }

        public string SECURITY { get; set; }

        public Nullable<long> ID { get; set; }
    }

    public partial class USERSESC
    {
        public int ID { get; set; }

        public string BANKCODE { get; set; }

        public Nullable<long> USERSESCID { get; set; }
    }

    public partial class UserValue
    {
        public long UserValuesID { get; set; }

        public long CCMasterID { get; set; }

        public string USERVAR { get; set; }

        public string USERVALUE1 { get; set; }

        public string FileNo { get; set; }
    }

    public partial class USER_VARIABLES
    {
        public long USER_VARIABLESID { get; set; }

        public string USERVAR { get; set; }

        public string USERVARNB { get; set; }

        public string VARTYPE { get; set; }

        public Nullable<int> ClientID { get; set; }
    }

    public partial class UWCODE
    {
        public long UWCODESID { get; set; }

        public string MUWCODE { get; set; }

        public string UWNAME { get; set; }

        public string UWSTRET1 { get; set; }

        public string UWSTRET2 { get; set; }

        public string UWCITY { get; set; }

        public string UWSTATE { get; set; }

        public string UWZIP { get; set; }

        public string UWPHONE { get; set; }

        public string UWPHONE2 { get; set; }

        public string UWFAX { get; set; }

        public string UWAGNTCODE { get; set; }

        public string UWDOCSPATH { get; set; }

        public string UWAUTOCNUM { get; set; }

        public string UWCNUMSEED { get; set; }

        public string CHKLPOLNOS { get; set; }

        public string LPOLNOSF1 { get; set; }

        public string LPOLNOST1 { get; set; }

        public string LPOLNOSF2 { get; set; }

        public string LPOLNOST2 { get; set; }

        public string LPOLNOSF3 { get; set; }

        public string LPOLNOST3 { get; set; }

        public string CHKOPOLNOS { get; set; }

        public string OPOLNOSF1 { get; set; }

        public string OPOLNOST1 { get; set; }

        public string OPOLNOSF2 { get; set; }

        public string OPOLNOST2 { get; set; }

        public string OPOLNOSF3 { get; set; }

        public string OPOLNOST3 { get; set; }

        public string BATCHIDS { get; set; }

        public string UWSTUSE { get; set; }

        public string UWAREA { get; set; }

        public Nullable<decimal> POLREMIT { get; set; }

        public Nullable<decimal> ENDREMIT { get; set; }

        public string REMITPAYEE { get; set; }

        public string EMAILADDR { get; set; }

        public Nullable<short> REMITOPT { get; set; }

        public Nullable<decimal> SIMOCHRG { get; set; }

        public Nullable<bool> SPLITRATES { get; set; }
    }
}
