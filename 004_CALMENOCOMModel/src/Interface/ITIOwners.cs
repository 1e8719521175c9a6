/*
 * Declares a COM-visible, property-only contract that exposes the values of an implementing object
 * to COM clients, with no logic or state of its own. It repeats many ITILenders member names, so a
 * class implementing both can satisfy a same-named, same-typed member of each with one public
 * property unless it implements them explicitly.
 */
using System;
using System.Runtime.InteropServices;

namespace CALMENO.COM.Model.Interface
{
    [Guid("18EA8495-8C1E-48E6-95A5-936E0022D946")]
    [ComVisible(true)]
    public interface ITIOwners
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
        /// <summary>
        /// The first twenty members match ITILenders in name, type and order. From this member on
        /// the two layouts diverge, so the slots of later members differ between the interfaces.
        /// </summary>
        double cOWN2COVER { get; set; }
        double cHOMECOVER { get; set; }
        double cHOMEDISCNT { get; set; }
        string sStatus { get; set; }
        string sPrevUWArea { get; set; }
        double cRSKPREMIUM { get; set; }
        int nPolicyTypeEstateCode { get; set; }
        double cRemittance { get; set; }
        string sBatchID { get; set; }
        string sUWAgentCode { get; set; }
        int nREISSUEYRS { get; set; }
        double cREISSUEAMT { get; set; }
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
        double cREISSUEPRM { get; set; }
        double cREISSUERMT { get; set; }
        /// <summary>
        /// iREISSUEAPP is the final member and has no counterpart in ITILenders. Moving or removing
        /// any earlier member would change its slot for early-bound clients.
        /// </summary>
        int iREISSUEAPP { get; set; }
    }
}
