/*
 * Declares a COM-visible, property-only contract whose implementing object carries text and
 * numeric values for COM clients to read and write; the interface itself stores nothing.
 */
using System.Runtime.InteropServices;

namespace CALMENO.COM.Model.Interface
{
    /// <summary>
    /// This IID differs from the IPropertyResponse IID only in its final digit, so the two must
    /// stay distinct and must not change once clients depend on them.
    /// </summary>
    [Guid("69bec967-c3ef-4adb-a1df-2b8b74fe0b9c")]
    [ComVisible(true)]
    public interface IProperty
    {
        string sPFILENO { get; set; }
        int nPROPIDENT { get; set; }
        string sPROPSTREET { get; set; }
        string sPROPCITY { get; set; }
        string sPROPSTATE { get; set; }
        string sPROPZIP { get; set; }
        string sPROPCOUNTY { get; set; }
        string sPROPTWNSHP { get; set; }
        string sPropTaxCategory { get; set; }
        string sBOOKNO { get; set; }
        string sPAGENO { get; set; }
        string sLOTNO { get; set; }
        string sBLOCKNO { get; set; }
        string sUNITNO { get; set; }
        string sWEEKNO { get; set; }
        string sSECTION { get; set; }
        string sLANDLOT { get; set; }
        string sDISTRICT { get; set; }
        string sSUBDCONDO { get; set; }
        string mSHORTLEGAL { get; set; }
        string sPROPTAXYR { get; set; }
        string sCTYTAXBASE { get; set; }
        string sPARCELID { get; set; }
        /// <summary>
        /// These four members are doubles, and the interface does not tie cASESTOTAL to the other
        /// three.
        /// </summary>
        double cASESLAND { get; set; }
        double cASESIMPROV { get; set; }
        double cASESOTHER { get; set; }
        double cASESTOTAL { get; set; }
        string mASESTAXES { get; set; }
        string mASESINFO { get; set; }
        string sPROPTYPE { get; set; }
    }
}
