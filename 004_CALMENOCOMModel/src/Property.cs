/*
 * A COM+ serviced component holding one property record: file and property identifiers, street
 * address, recording references, legal description, tax and parcel data and assessment amounts. It
 * exposes them to COM only through IProperty and keeps everything as plain auto-properties with no
 * validation.
 */
using CALMENO.COM.Model.Interface;
using System;
using System.EnterpriseServices;
using System.Runtime.InteropServices;

namespace CALMENO.COM.Model
{
    [Guid("e2bd22f1-8778-4e79-b1ea-9cb8183a9de1")]
    [ComVisible(true)]
    [ClassInterface(ClassInterfaceType.None)]
    public class Property : ServicedComponent, IProperty
    {
        public string sPFILENO { get; set; }
        public int nPROPIDENT { get; set; }
        public string sPROPSTREET { get; set; }
        public string sPROPCITY { get; set; }
        public string sPROPSTATE { get; set; }
        public string sPROPZIP { get; set; }
        public string sPROPCOUNTY { get; set; }
        public string sPROPTWNSHP { get; set; }
        public string sPropTaxCategory { get; set; }
        public string sBOOKNO { get; set; }
        public string sPAGENO { get; set; }
        public string sLOTNO { get; set; }
        public string sBLOCKNO { get; set; }
        public string sUNITNO { get; set; }
        public string sWEEKNO { get; set; }
        public string sSECTION { get; set; }
        public string sLANDLOT { get; set; }
        public string sDISTRICT { get; set; }
        public string sSUBDCONDO { get; set; }
        public string mSHORTLEGAL { get; set; }
        public string sPROPTAXYR { get; set; }
        public string sCTYTAXBASE { get; set; }
        public string sPARCELID { get; set; }
        /// <summary>
        /// The assessment amounts are double, so unlike the Currency-marshaled decimals in
        /// PremCalculation they are binary floating point and can show rounding in cents.
        /// </summary>
        public double cASESLAND { get; set; }
        public double cASESIMPROV { get; set; }
        public double cASESOTHER { get; set; }
        public double cASESTOTAL { get; set; }
        public string mASESTAXES { get; set; }
        public string mASESINFO { get; set; }
        public string sPROPTYPE { get; set; }

        /// <summary>
        /// Serviced components need a public parameterless constructor for COM+ activation; strings
        /// start null here.
        /// </summary>
        public Property()
        {
        }
    }
}
