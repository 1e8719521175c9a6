/*
 * Declares a COM-visible, property-only contract through which COM clients get and set the values
 * of an implementing object; it defines no behaviour and no order of calls. Many member names and
 * types match ITIOwners, but neither interface derives from the other, so each has its own IID and
 * its own slot layout.
 */
using System;
using System.Runtime.InteropServices;

namespace CALMENO.COM.Model.Interface
{
    /// <summary>
    /// This IID differs from the ICCMASTER and ITIOwners IIDs only in the third group. Keeping it
    /// unique and keeping the member order fixed is what lets existing COM clients keep binding.
    /// </summary>
    [Guid("18EA8495-8C1E-48E4-95A5-936E0022D946")]
    [ComVisible(true)]
    public interface ITILenders
    {
        string sFileNo { get; set; }
        string sUWCode { get; set; }
        string sUWState { get; set; }
        string sUWArea { get; set; }
        string sESTATETYP { get; set; }
        string sPolicyNo { get; set; }
        double cCOVERAGE { get; set; }
        double cPremium { get; set; }
        string dIssueDate { get; set; }
        int nIssueTime { get; set; }
        string dEffDate { get; set; }
        int nEffTime { get; set; }
        string sINSTRNAME { get; set; }
        string dInstrDate { get; set; }
        string dRecDate { get; set; }
        int nRECTIME { get; set; }
        string sBOOKNO { get; set; }
        string sPAGENO { get; set; }
        string mSIGNED { get; set; }
        string mINFO { get; set; }
        int nSUBSTYRS { get; set; }
        double cSUBSTAMT { get; set; }
        double cEXTENINC { get; set; }
        int nEXTENDIS { get; set; }
        string mMTGSECOND { get; set; }
        double cLEASEAMT { get; set; }
        string sStatus { get; set; }
        double cRSKPREMIUM { get; set; }
        int nPolicyTypeEstateCode { get; set; }
        double cRemittance { get; set; }
        string sBatchID { get; set; }
        string sUWAgentCode { get; set; }
        int nREISSUEYRS { get; set; }
        double cREISSUEAMT { get; set; }
        string sPrevUWArea { get; set; }
        string sInstrName2 { get; set; }
        double cEncumbranceAmt2 { get; set; }
        string dInstrDate2 { get; set; }
        string dRecDate2 { get; set; }
        int nRecTime2 { get; set; }
        string sBookNo2 { get; set; }
        string sPageNo2 { get; set; }
        string sInstrName3 { get; set; }
        double cEncumbranceAmt3 { get; set; }
        string dInstrDate3 { get; set; }
        string dRecDate3 { get; set; }
        int nRecTime3 { get; set; }
        string sBookNo3 { get; set; }
        string sPageNo3 { get; set; }
        double cSPLITPREM { get; set; }
        /// <summary>
        /// iSHOPPED is the only short member here, so it carries a 16-bit value from -32,768 to
        /// 32,767, while the other integer members carry 32 bits.
        /// </summary>
        short iSHOPPED { get; set; }
        double cREISSUEPRM { get; set; }
        double cREISSUERMT { get; set; }
    }
}
