/*
 * A flat record exposed to COM as a COM+ serviced component through ITILenders: file and
 * underwriter codes, policy number, coverage and premium, issue, effective and recording details,
 * and substitution, extension, lease and reissue figures. It has no constructor or logic, so every
 * string starts null and every number zero.
 */
using CALMENO.COM.Model.Interface;
using System;
using System.EnterpriseServices;
using System.Runtime.InteropServices;

namespace CALMENO.COM.Model
{
    [Guid("18888887-ABCD-458C-AB4D-B14AF7283A6B")]
    [ComVisible(true)]
    [ClassInterface(ClassInterfaceType.None)]
    public class TILenders: ServicedComponent, ITILenders
    {
        public string sFileNo { get; set; }
        public string sUWCode { get; set; }
        public string sUWState { get; set; }
        public string sUWArea { get; set; }
        public string sESTATETYP { get; set; }
        public string sPolicyNo { get; set; }
        /// <summary>
        /// Amounts are double here, not Currency-marshaled decimal.
        /// </summary>
        public double cCOVERAGE { get; set; }
        public double cPremium { get; set; }
        /// <summary>
        /// Date fields are declared as strings, so any formatting or parsing is left to the code
        /// that fills and reads them; the matching times are separate ints.
        /// </summary>
        public string dIssueDate { get; set; }
        public int nIssueTime { get; set; }
        public string dEffDate { get; set; }
        public int nEffTime { get; set; }
        public string sINSTRNAME { get; set; }
        public string dInstrDate { get; set; }
        public string dRecDate { get; set; }
        public int nRECTIME { get; set; }
        public string sBOOKNO { get; set; }
        public string sPAGENO { get; set; }
        public string mSIGNED { get; set; }
        public string mINFO { get; set; }
        public int nSUBSTYRS { get; set; }
        public double cSUBSTAMT { get; set; }
        public double cEXTENINC { get; set; }
        public int nEXTENDIS { get; set; }
        public string mMTGSECOND { get; set; }
        public double cLEASEAMT { get; set; }
        public string sStatus { get; set; }
        public double cRSKPREMIUM { get; set; }
        public int nPolicyTypeEstateCode { get; set; }
        public double cRemittance { get; set; }
        public string sBatchID { get; set; }
        public string sUWAgentCode { get; set; }
        public int nREISSUEYRS { get; set; }
        public double cREISSUEAMT { get; set; }
        public string sPrevUWArea { get; set; }
        /// <summary>
        /// The groups suffixed 2 and 3 repeat the first group's instrument name, dates, time, book
        /// and page for two more instruments, each with its own amount.
        /// </summary>
        public string sInstrName2 { get; set; }
        public double cEncumbranceAmt2 { get; set; }
        public string dInstrDate2 { get; set; }
        public string dRecDate2 { get; set; }
        public int nRecTime2 { get; set; }
        public string sBookNo2 { get; set; }
        public string sPageNo2 { get; set; }
        public string sInstrName3 { get; set; }
        public double cEncumbranceAmt3 { get; set; }
        public string dInstrDate3 { get; set; }
        public string dRecDate3 { get; set; }
        public int nRecTime3 { get; set; }
        public string sBookNo3 { get; set; }
        public string sPageNo3 { get; set; }
        public double cSPLITPREM { get; set; }
        /// <summary>
        /// short, so it crosses to COM as a 16-bit integer.
        /// </summary>
        public short iSHOPPED { get; set; }
        public double cREISSUEPRM { get; set; }
        public double cREISSUERMT { get; set; }
    }
}
