using System;
using System.EnterpriseServices;
using CALMENO.COM.Model.Interface;
using System.Runtime.InteropServices;

namespace CALMENO.COM.Model
{
    /// <summary>
    /// The fixed Guid is the CLSID that COM clients and the COM+ catalog use to find this class, so
    /// changing it breaks registered clients until the component is registered again.
    /// ClassInterfaceType.None generates no class interface, so COM clients reach only the members
    /// declared on ICARD. Because the class derives from ServicedComponent, it must be registered
    /// with COM+ before COM clients can create it.
    /// </summary>
    [Guid("e2bd42f6-8788-4e74-b1ea-9cb8183a9de1")]
    [ComVisible(true)]
    [ClassInterface(ClassInterfaceType.None)]
    public class CARD : ServicedComponent, ICARD
    {
        #region Public Properties

        /// <summary>
        /// Gets or sets the cards identifier.
        /// </summary>
        /// <value>
        /// The cards identifier.
        /// </value>
        public Int64 CardsID { get; set; }

        /// <summary>
        /// Gets or sets the mcardcode.
        /// </summary>
        /// <value>
        /// The mcardcode.
        /// </value>
        public string MCARDCODE { get; set; }

        /// <summary>
        /// Gets or sets the cardname.
        /// </summary>
        /// <value>
        /// The cardname.
        /// </value>
        public string CARDNAME { get; set; }

        /// <summary>
        /// Gets or sets the cardstret1.
        /// </summary>
        /// <value>
        /// The cardstret1.
        /// </value>
        public string CARDSTRET1 { get; set; }

        /// <summary>
        /// Gets or sets the cardstret2.
        /// </summary>
        /// <value>
        /// The cardstret2.
        /// </value>
        public string CARDSTRET2 { get; set; }

        /// <summary>
        /// Gets or sets the cardcity.
        /// </summary>
        /// <value>
        /// The cardcity.
        /// </value>
        public string CARDCITY { get; set; }

        /// <summary>
        /// Gets or sets the state of the cardcity.
        /// </summary>
        /// <value>
        /// The state of the cardcity.
        /// </value>
        public string CARDSTATE { get; set; }

        /// <summary>
        /// Gets or sets the cardzip.
        /// </summary>
        /// <value>
        /// The cardzip.
        /// </value>
        public string CARDZIP { get; set; }

        /// <summary>
        /// Gets or sets the cardcounty.
        /// </summary>
        /// <value>
        /// The cardcounty.
        /// </value>
        public string CARDCOUNTY { get; set; }

        /// <summary>
        /// Gets or sets the cardphone1.
        /// </summary>
        /// <value>
        /// The cardphone1.
        /// </value>
        public string CARDPHONE1 { get; set; }

        /// <summary>
        /// Gets or sets the cardphext1.
        /// </summary>
        /// <value>
        /// The cardphext1.
        /// </value>
        public string CARDPHEXT1 { get; set; }

        /// <summary>
        /// Gets or sets the cardphone2.
        /// </summary>
        /// <value>
        /// The cardphone2.
        /// </value>
        public string CARDPHONE2 { get; set; }

        /// <summary>
        /// Gets or sets the cardphext2.
        /// </summary>
        /// <value>
        /// The cardphext2.
        /// </value>
        public string CARDPHEXT2 { get; set; }

        /// <summary>
        /// Gets or sets the cardfax.
        /// </summary>
        /// <value>
        /// The cardfax.
        /// </value>
        public string CARDFAX { get; set; }

        /// <summary>
        /// Gets or sets the cardcontct.
        /// </summary>
        /// <value>
        /// The cardcontct.
        /// </value>
        public string CARDCONTCT { get; set; }

        /// <summary>
        /// Gets or sets the cardemail.
        /// </summary>
        /// <value>
        /// The cardemail.
        /// </value>
        public string CARDEMAIL { get; set; }

        /// <summary>
        /// Gets or sets the cardsales.
        /// </summary>
        /// <value>
        /// The cardsales.
        /// </value>
        public object CARDSALES { get; set; }

        /// <summary>
        /// Gets or sets the cardgroup.
        /// </summary>
        /// <value>
        /// The cardgroup.
        /// </value>
        public object CARDGROUP { get; set; }

        /// <summary>
        /// Gets or sets the cardnotes.
        /// </summary>
        /// <value>
        /// The cardnotes.
        /// </value>
        public string CARDNOTES { get; set; }

        /// <summary>
        /// Gets or sets the cardtaxid.
        /// </summary>
        /// <value>
        /// The cardtaxid.
        /// </value>
        public string CARDTAXID { get; set; }

        /// <summary>
        /// Gets or sets the CRD2STRET1.
        /// </summary>
        /// <value>
        /// The CRD2STRET1.
        /// </value>
        public string CRD2STRET1 { get; set; }

        /// <summary>
        /// Gets or sets the CRD2STRET2.
        /// </summary>
        /// <value>
        /// The CRD2STRET2.
        /// </value>
        public string CRD2STRET2 { get; set; }

        /// <summary>
        /// Gets or sets the CRD2CITY.
        /// </summary>
        /// <value>
        /// The CRD2CITY.
        /// </value>
        public string CRD2CITY { get; set; }

        /// <summary>
        /// Gets or sets the CRD2STATE.
        /// </summary>
        /// <value>
        /// The CRD2STATE.
        /// </value>
        public string CRD2STATE { get; set; }

        /// <summary>
        /// Gets or sets the CRD2ZIP.
        /// </summary>
        /// <value>
        /// The CRD2ZIP.
        /// </value>
        public string CRD2ZIP { get; set; }

        /// <summary>
        /// Gets or sets the CRD2COUNTY.
        /// </summary>
        /// <value>
        /// The CRD2COUNTY.
        /// </value>
        public string CRD2COUNTY { get; set; }

        /// <summary>
        /// Gets or sets the cardcredit.
        /// </summary>
        /// <value>
        /// The cardcredit.
        /// </value>
        public object CARDCREDIT { get; set; }

        /// <summary>
        /// Gets or sets the cardinact.
        /// </summary>
        /// <value>
        /// The cardinact.
        /// </value>
        public object CARDINACT { get; set; }

        /// <summary>
        /// Gets or sets the cardkeymgr.
        /// </summary>
        /// <value>
        /// The cardkeymgr.
        /// </value>
        public object CARDKEYMGR { get; set; }

        /// <summary>
        /// Gets or sets the name of the LENDSHNAME.
        /// </summary>
        /// <value>
        /// The name of the LENDSHNAME.
        /// </value>
        public string LENDSHNAME { get; set; }

        /// <summary>
        /// Gets or sets the STATEOFINC.
        /// </summary>
        /// <value>
        /// The STATEOFINC.
        /// </value>
        public string STATEOFINC { get; set; }

        /// <summary>
        /// Gets or sets the LENDPAYAT.
        /// </summary>
        /// <value>
        /// The LENDPAYAT.
        /// </value>
        public string LENDPAYAT { get; set; }

        /// <summary>
        /// Gets or sets the LENDLATPCT.
        /// </summary>
        /// <value>
        /// The LENDLATPCT.
        /// </value>
        public object LENDLATPCT { get; set; }

        /// <summary>
        /// Gets or sets the LENDLATDAY.
        /// </summary>
        /// <value>
        /// The LENDLATDAY.
        /// </value>
        public object LENDLATDAY { get; set; }

        /// <summary>
        /// Gets or sets the LENDDAYINS.
        /// </summary>
        /// <value>
        /// The LENDDAYINS.
        /// </value>
        public object LENDDAYINS { get; set; }

        /// <summary>
        /// Gets or sets the LENDVACLS.
        /// </summary>
        /// <value>
        /// The LENDVACLS.
        /// </value>
        public object LENDVACLS { get; set; }

        /// <summary>
        /// Gets or sets the LENDATTACH.
        /// </summary>
        /// <value>
        /// The LENDATTACH.
        /// </value>
        public string LENDATTACH { get; set; }

        /// <summary>
        /// Gets or sets the LENDTRUSTE.
        /// </summary>
        /// <value>
        /// The LENDTRUSTE.
        /// </value>
        public string LENDTRUSTE { get; set; }

        /// <summary>
        /// Gets or sets the CPLNAME.
        /// </summary>
        /// <value>
        /// The CPLNAME.
        /// </value>
        public string CPLNAME { get; set; }

        /// <summary>
        /// Gets or sets the CPLSTRET1.
        /// </summary>
        /// <value>
        /// The CPLSTRET1.
        /// </value>
        public string CPLSTRET1 { get; set; }

        /// <summary>
        /// Gets or sets the CPLSTRET2.
        /// </summary>
        /// <value>
        /// The CPLSTRET2.
        /// </value>
        public string CPLSTRET2 { get; set; }

        /// <summary>
        /// Gets or sets the CPLCITY.
        /// </summary>
        /// <value>
        /// The CPLCITY.
        /// </value>
        public string CPLCITY { get; set; }

        /// <summary>
        /// Gets or sets the CPLSTATE.
        /// </summary>
        /// <value>
        /// The CPLSTATE.
        /// </value>
        public string CPLSTATE { get; set; }

        /// <summary>
        /// Gets or sets the CPLZIP.
        /// </summary>
        /// <value>
        /// The CPLZIP.
        /// </value>
        public string CPLZIP { get; set; }

        /// <summary>
        /// Gets or sets the AGNTUWRATE.
        /// </summary>
        /// <value>
        /// The AGNTUWRATE.
        /// </value>
        public object AGNTUWRATE { get; set; }

        /// <summary>
        /// Gets or sets the AGNTNUMBER.
        /// </summary>
        /// <value>
        /// The AGNTNUMBER.
        /// </value>
        public string AGNTNUMBER { get; set; }

        /// <summary>
        /// Gets or sets the AGNTSEARCH.
        /// </summary>
        /// <value>
        /// The AGNTSEARCH.
        /// </value>
        public object AGNTSEARCH { get; set; }

        /// <summary>
        /// Gets or sets the AGNTREMIT.
        /// </summary>
        /// <value>
        /// The AGNTREMIT.
        /// </value>
        public object AGNTREMIT { get; set; }

        /// <summary>
        /// Gets or sets the AGNTMISC.
        /// </summary>
        /// <value>
        /// The AGNTMISC.
        /// </value>
        public object AGNTMISC { get; set; }

        /// <summary>
        /// Gets or sets the agentmemo.
        /// </summary>
        /// <value>
        /// The agentmemo.
        /// </value>
        public string AGENTMEMO { get; set; }

        /// <summary>
        /// Gets or sets the agntsigner.
        /// </summary>
        /// <value>
        /// The agntsigner.
        /// </value>
        public string AGNTSIGNER { get; set; }

        /// <summary>
        /// Gets or sets the cardstatrp.
        /// </summary>
        /// <value>
        /// The cardstatrp.
        /// </value>
        public object CARDSTATRP { get; set; }

        /// <summary>
        /// Gets or sets the cardrptpkg.
        /// </summary>
        /// <value>
        /// The cardrptpkg.
        /// </value>
        public string CARDRPTPKG { get; set; }

        /// <summary>
        /// Gets or sets the CARDSTATEM.
        /// </summary>
        /// <value>
        /// The CARDSTATEM.
        /// </value>
        public string CARDSTATEM { get; set; }

        /// <summary>
        /// Gets or sets the informant.
        /// </summary>
        /// <value>
        /// The informant.
        /// </value>
        public object INFORMANT { get; set; }

        /// <summary>
        /// Gets or sets the accode.
        /// </summary>
        /// <value>
        /// The accode.
        /// </value>
        public string ACCODE { get; set; }

        /// <summary>
        /// Gets or sets the password.
        /// </summary>
        /// <value>
        /// The password.
        /// </value>
        public string PASSWORD { get; set; }

        /// <summary>
        /// Gets or sets the ordmaker.
        /// </summary>
        /// <value>
        /// The ordmaker.
        /// </value>
        public object ORDMAKER { get; set; }

        /// <summary>
        /// Gets or sets the reminder.
        /// </summary>
        /// <value>
        /// The reminder.
        /// </value>
        public object REMINDER { get; set; }

        /// <summary>
        /// Gets or sets the autonotice.
        /// </summary>
        /// <value>
        /// The autonotice.
        /// </value>
        public object AUTONOTICE { get; set; }

        /// <summary>
        /// Gets or sets the infgroups.
        /// </summary>
        /// <value>
        /// The infgroups.
        /// </value>
        public object INFGROUPS { get; set; }

        /// <summary>
        /// Gets or sets the infemails.
        /// </summary>
        /// <value>
        /// The infemails.
        /// </value>
        public string INFEMAILS { get; set; }

        /// <summary>
        /// Gets or sets the ClientID.
        /// </summary>
        /// <value>
        /// The ClientID.
        /// </value>
        public object ClientID { get; set; }

        /// <summary>
        /// Gets or sets the lastupdatedby.
        /// </summary>
        /// <value>
        /// The lastupdatedby.
        /// </value>
        public string LASTUPDATEDBY { get; set; }

        /// <summary>
        /// LASTUPDATEDDATE is typed object, like several other fields here, so it marshals to COM
        /// as a VARIANT and the caller decides the stored type. Under ClassInterfaceType.None, this
        /// property and the four below are reachable over COM only if ICARD declares them.
        /// </summary>
        public object LASTUPDATEDDATE { get; set; }
        /// <summary>
        /// This string marshals to COM as a BSTR and holds null until a caller sets it.
        /// </summary>
        public string CMP_NMLS_LIC { get; set; }
        public string CNT_NMLS_LIC { get; set; }
        public string CMP_ST_LIC { get; set; }
        public string CNT_ST_LIC { get; set; }

        #endregion Public Properties
    }
}
