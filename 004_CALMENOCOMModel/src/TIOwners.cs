/*
 * Implements ITIOwners as a COM+ serviced component holding one title-insurance policy's data as
 * auto-properties with no logic. Values are only stored and returned; nothing here validates,
 * converts or computes them. Money amounts are Doubles, dates are strings and times are separate
 * Int32 values. Instrument details appear once without a suffix and again with suffixes 2 and 3.
 */
using System;
using System.EnterpriseServices;//'add System.EnterpriseServices to the project references
using System.Runtime.InteropServices;
using CALMENO.COM.Model.Interface;

namespace CALMENO.COM.Model
{
	/// <summary>
	/// The fixed Guid is the CLSID COM clients use to create this class, so changing it breaks
	/// every existing registration and caller.
	/// </summary>
	[Guid("18888887-ABCD-4582-AB4D-B14AF7283A6B")]
	[ComVisible(true)]
	[ClassInterface(ClassInterfaceType.None)] //set this to none
	public class TIOwners : ServicedComponent, ITIOwners
	{
		#region TI Policy Data
		public String sFileNo { get; set; }
		public String sUWCode { get; set; }
		public String sUWState { get; set; }
		public String sUWArea { get; set; }
		public String sESTATETYP { get; set; }
		public String sPolicyNo { get; set; }
		/// <summary>
		/// Amounts are Double and not Currency-marshaled decimal, so COM sees them as VT_R8,
		/// subject to binary floating-point rounding.
		/// </summary>
		public Double cCOVERAGE { get; set; }
		public Double cPremium { get; set; }
		/// <summary>
		/// Dates are kept as strings with separate Int32 times, and nothing in this class parses or
		/// validates them.
		/// </summary>
		public String dIssueDate { get; set; }
		public Int32 nIssueTime { get; set; }
		public String dEffDate { get; set; }
		public Int32 nEffTime { get; set; }
		public String sINSTRNAME { get; set; }
		public String dInstrDate { get; set; }
		public String dRecDate { get; set; }
		public Int32 nRECTIME { get; set; }
		public String sBOOKNO { get; set; }
		public String sPAGENO { get; set; }
		public String mSIGNED { get; set; }
		public String mINFO { get; set; }
		public Double cOWN2COVER { get; set; }
		public Double cHOMECOVER { get; set; }
		public Double cHOMEDISCNT { get; set; }
		public String sStatus { get; set; }
		public Double cRSKPREMIUM { get; set; }
		public Int32 nPolicyTypeEstateCode { get; set; }
		public Double cRemittance { get; set; }
		public String sBatchID { get; set; }
		public String sUWAgentCode { get; set; }
        public Int32 nREISSUEYRS { get; set; }
        public Double cREISSUEAMT { get; set; }   
        public String sPrevUWArea { get; set; }
        // New Ins-type columns
        public String sInstrName2 { get; set; }
        /// <summary>
        /// The second and third instrument groups repeat the unsuffixed instrument fields, each
        /// adding an encumbrance amount.
        /// </summary>
        public Double cEncumbranceAmt2 { get; set; }
        public String dInstrDate2 { get; set; }
        public String dRecDate2 { get; set; }
        public Int32 nRecTime2 { get; set; }
        public String sBookNo2 { get; set; }
        public String sPageNo2 { get; set; }
        public String sInstrName3 { get; set; }
        public Double cEncumbranceAmt3 { get; set; }
        public String dInstrDate3 { get; set; }
        public String dRecDate3 { get; set; }
        public Int32 nRecTime3 { get; set; }
        public String sBookNo3 { get; set; }
        public String sPageNo3 { get; set; }
        /// <summary>
        /// These reissue and split values are stored like the other fields, with no relation among
        /// them enforced here.
        /// </summary>
        public Double cSPLITPREM{ get; set; }
        public Double cREISSUEPRM { get; set; }
        public Double cREISSUERMT { get; set; }
        public Int32 iREISSUEAPP { get; set; }

        #endregion TI Policy Data
    }
}
