/*
 * Exposes the columns of a CARD table to COM as read-write properties, grouped into the
 * table-mapped fields and four license fields added for an XML service. It declares no methods.
 * Columns typed object cross as VARIANTs, so they can hold any automation type, including empty or
 * null. Callers must therefore check or convert those values instead of relying on a fixed type.
 * The rest are strings, apart from the 64-bit CardsID.
 */
using System;
using System.Runtime.InteropServices;

namespace CALMENO.COM.Model.Interface
{
    [Guid("69bec967-c3ef-4adb-a1da-2b8b74ae0b2d")]	// CARD
    [ComVisible(true)]
    public interface ICARD
    {
        #region mapped to CARD table...

        /// <summary>
        /// A long, so COM sees a 64-bit integer (VT_I8), which some older automation clients cannot
        /// handle natively.
        /// </summary>
        long CardsID { get; set; }
        string MCARDCODE { get; set; }
        string CARDNAME { get; set; }
        string CARDSTRET1 { get; set; }
        string CARDSTRET2 { get; set; }
        string CARDCITY { get; set; }
        string CARDSTATE { get; set; }
        string CARDZIP { get; set; }
        string CARDCOUNTY { get; set; }
        string CARDPHONE1 { get; set; }
        string CARDPHEXT1 { get; set; }
        string CARDPHONE2 { get; set; }
        string CARDPHEXT2 { get; set; }
        string CARDFAX { get; set; }
        string CARDCONTCT { get; set; }
        string CARDEMAIL { get; set; }

        /// <summary>
        /// An object, marshaled as a VARIANT. Its runtime type depends on what was assigned, so
        /// code that reads it cannot assume a number, a string or a bool.
        /// </summary>
        object CARDSALES { get; set; }
        object CARDGROUP { get; set; }

        string CARDNOTES { get; set; }
        string CARDTAXID { get; set; }
        string CRD2STRET1 { get; set; }
        string CRD2STRET2 { get; set; }
        string CRD2CITY { get; set; }
        string CRD2STATE { get; set; }
        string CRD2ZIP { get; set; }
        string CRD2COUNTY { get; set; }

        object CARDCREDIT { get; set; }
        object CARDINACT { get; set; }
        object CARDKEYMGR { get; set; }

        string LENDSHNAME { get; set; }
        string STATEOFINC { get; set; }
        string LENDPAYAT { get; set; }

        /// <summary>
        /// These lender values are also VARIANTs, so a percentage or day count may arrive as any
        /// numeric or string type, or as empty.
        /// </summary>
        object LENDLATPCT { get; set; }
        object LENDLATDAY { get; set; }
        object LENDDAYINS { get; set; }
        object LENDVACLS { get; set; }

        string LENDATTACH { get; set; }
        string LENDTRUSTE { get; set; }

        string CPLNAME { get; set; }
        string CPLSTRET1 { get; set; }
        string CPLSTRET2 { get; set; }
        string CPLCITY { get; set; }
        string CPLSTATE { get; set; }
        string CPLZIP { get; set; }

        /// <summary>
        /// A VARIANT, so the rate's numeric type is set by whoever assigns it and is not fixed by
        /// the interface.
        /// </summary>
        object AGNTUWRATE { get; set; }
        string AGNTNUMBER { get; set; }

        object AGNTSEARCH { get; set; }
        object AGNTREMIT { get; set; }
        object AGNTMISC { get; set; }

        string AGENTMEMO { get; set; }
        string AGNTSIGNER { get; set; }

        object CARDSTATRP { get; set; }
        string CARDRPTPKG { get; set; }
        string CARDSTATEM { get; set; }

        /// <summary>
        /// The informant settings are mostly VARIANTs, while the access code, password and e-mail
        /// list are plain strings.
        /// </summary>
        object INFORMANT { get; set; }
        string ACCODE { get; set; }
        string PASSWORD { get; set; }
        object ORDMAKER { get; set; }
        object REMINDER { get; set; }
        object AUTONOTICE { get; set; }
        object INFGROUPS { get; set; }
        string INFEMAILS { get; set; }
        // GLOBAL						
        object ClientID { get; set; }
        string LASTUPDATEDBY { get; set; }
        /// <summary>
        /// An object and not a DateTime, so the value may be a date, a string or empty, depending
        /// on the writer.
        /// </summary>
        object LASTUPDATEDDATE { get; set; }
        #endregion

        #region added for XMLService
        /// <summary>
        /// Four plain string license fields that sit outside the table-mapped region.
        /// </summary>
        string CMP_NMLS_LIC { get; set; }
        string CNT_NMLS_LIC { get; set; }
        string CMP_ST_LIC { get; set; }
        string CNT_ST_LIC { get; set; }
        #endregion
    }
}
