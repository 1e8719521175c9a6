/*
 * Declares a COM-visible contract made only of read/write properties, so COM clients can get and
 * set every value on an implementing .NET object through one interface pointer. Nothing here holds
 * state or runs logic; values live in whichever class implements the interface, and no order of
 * calls is required. The .NET type of each member decides what COM clients see: string becomes
 * BSTR, int a 32-bit integer, short a 16-bit integer, double a DOUBLE, bool a VARIANT_BOOL, and
 * the one decimal member a CURRENCY.
 */
using System.Runtime.InteropServices;

namespace CALMENO.COM.Model.Interface
{
    /// <summary>
    /// This IID is how COM identifies the contract, so once clients are built against it the member
    /// list and its order must stay as they are. It differs from the IIDs of ITILenders and
    /// ITIOwners only in the third group, so a copied attribute must be edited to stay unique.
    /// </summary>
    [Guid("18EA8495-8C1E-48E3-95A5-936E0022D946")]
    [ComVisible(true)]
    public interface ICCMASTER
    {
        /// <summary>
        /// Members are laid out in declaration order, with each property taking a getter slot and a
        /// setter slot after the standard IUnknown and IDispatch methods. Inserting, removing or
        /// moving a property therefore shifts every later slot by two and breaks early-bound
        /// callers.
        /// </summary>
        string sCBANKCODE { get; set; }
        /// <summary>
        /// int maps to a 32-bit COM integer, so these members hold -2,147,483,648 through
        /// 2,147,483,647. The interface gives no meaning to any particular value.
        /// </summary>
        int nOrdTakenBy { get; set; }
        string sOrdTakenBy { get; set; }
        int nOrdMktRep { get; set; }
        string sOrdMktRep { get; set; }
        int nTITLEOPER { get; set; }
        string sTitleOper { get; set; }
        /// <summary>
        /// By default bool is marshalled as VARIANT_BOOL, so a COM client reading this member sees
        /// -1 for true and 0 for false. The same holds for the two bool members that follow and for
        /// bReverseMortgage.
        /// </summary>
        bool b1031Exchange { get; set; }
        bool bBuyerExchanger { get; set; }
        bool bSellerExchanger { get; set; }
        string sLENDCODE { get; set; }
        string sLOANNO { get; set; }
        string sLENDNAME { get; set; }
        string sLENDSTRET1 { get; set; }
        string sLENDSTRET2 { get; set; }
        string sLENDCITY { get; set; }
        string sLENDSTATE { get; set; }
        string sLENDZIP { get; set; }
        string sLENDCOUNTY { get; set; }
        string sLENDPHONE1 { get; set; }
        string sLENDPHEXT1 { get; set; }
        string sLENDPHONE2 { get; set; }
        string sLENDPHEXT2 { get; set; }
        string sLENDFAX { get; set; }
        string sLENDCONTCT { get; set; }
        string sLENDEMAIL { get; set; }
        string sLND2STRET1 { get; set; }
        string sLND2STRET2 { get; set; }
        string sLND2CITY { get; set; }
        string sLND2STATE { get; set; }
        string sLND2ZIP { get; set; }
        string sLND2COUNTY { get; set; }
        string sLendShortName { get; set; }
        string sSTATEOFINC { get; set; }
        string sLENDPAYAT { get; set; }
        /// <summary>
        /// Every c-prefixed member in this interface is a double except cCUSTSEARCH. A double holds
        /// binary fractions, so a value such as 0.1 is stored only approximately.
        /// </summary>
        double cLENDLATPCT { get; set; }
        int nLENDLATDAY { get; set; }
        int nLENDDAYINS { get; set; }
        string sLENDVACLS { get; set; }
        string mLENDATTACH { get; set; }
        string mLendTrustee { get; set; }
        string sCUSTCODE { get; set; }
        string sAGNTORDBY { get; set; }
        string sAGNTORDCODE { get; set; }
        string sAGNTFILENO { get; set; }
        string sCUSTNAME { get; set; }
        string sCUSTSTRET1 { get; set; }
        string sCUSTSTRET2 { get; set; }
        string sCUSTCITY { get; set; }
        string sCUSTSTATE { get; set; }
        string sCUSTZIP { get; set; }
        string sCUT2STRET1 { get; set; }
        string sCUT2STRET2 { get; set; }
        string sCUT2CITY { get; set; }
        string sCUT2STATE { get; set; }
        string sCUT2ZIP { get; set; }
        string sCUSTPHONE1 { get; set; }
        string sCUSTPHEXT1 { get; set; }
        string sCUSTPHONE2 { get; set; }
        string sCUSTPHEXT2 { get; set; }
        string sCUSTFAX { get; set; }
        string sCUSTCONTCT { get; set; }
        string sCUSTEMAIL { get; set; }
        double cCUSTUWRATE { get; set; }
        string sCUSTNUMBER { get; set; }
        /// <summary>
        /// The Currency attribute on both accessors makes this the only member exposed as COM
        /// CURRENCY, a 64-bit integer scaled by 10,000: 12.3456 travels as 123456. At most four
        /// decimal places survive, and magnitudes beyond about 922 trillion cannot be represented.
        /// Without the attribute on an accessor, that accessor would marshal the decimal as DECIMAL
        /// instead, so the getter and the setter would no longer match.
        /// </summary>
        decimal cCUSTSEARCH { [return: MarshalAs(UnmanagedType.Currency)] get; [param: MarshalAs(UnmanagedType.Currency)] set; }
        string sCUSTREMIT { get; set; }
        string sREALTYCO1 { get; set; }
        string sREALTYAGT1 { get; set; }
        string sRLT1AGTCOD { get; set; }
        string sRLT1NAME { get; set; }
        string sRLT1STRET1 { get; set; }
        string sRLT1STRET2 { get; set; }
        string sRLT1CITY { get; set; }
        string sRLT1STATE { get; set; }
        string sRLT1ZIP { get; set; }
        string sRL12STRET1 { get; set; }
        string sRL12STRET2 { get; set; }
        string sRL12CITY { get; set; }
        string sRL12STATE { get; set; }
        string sRL12ZIP { get; set; }
        string sRLT1PHONE1 { get; set; }
        string sRLT1PHEXT1 { get; set; }
        string sRLT1PHONE2 { get; set; }
        string sRLT1PHEXT2 { get; set; }
        string sRLT1FAX { get; set; }
        string sRLT1CONTCT { get; set; }
        string sRLT1EMAIL { get; set; }
        string sRLT1AGTEML { get; set; }
        string sREALTYCO2 { get; set; }
        string sREALTYAGT2 { get; set; }
        string sRLT2AGTCOD { get; set; }
        string sRLT2NAME { get; set; }
        string sRLT2STRET1 { get; set; }
        string sRLT2STRET2 { get; set; }
        string sRLT2CITY { get; set; }
        string sRLT2STATE { get; set; }
        string sRLT2ZIP { get; set; }
        string sRL22STRET1 { get; set; }
        string sRL22STRET2 { get; set; }
        string sRL22CITY { get; set; }
        string sRL22STATE { get; set; }
        string sRL22ZIP { get; set; }
        string sRLT2PHONE1 { get; set; }
        string sRLT2PHEXT1 { get; set; }
        string sRLT2PHONE2 { get; set; }
        string sRLT2PHEXT2 { get; set; }
        string sRLT2FAX { get; set; }
        string sRLT2CONTCT { get; set; }
        string sRLT2EMAIL { get; set; }
        string sRLT2AGTEML { get; set; }
        string sINVTRCODE { get; set; }
        string sINVTNAME { get; set; }
        string sINVTSTRET1 { get; set; }
        string sINVTSTRET2 { get; set; }
        string sINVTCITY { get; set; }
        string sINVTSTATE { get; set; }
        string sINVTZIP { get; set; }
        string sINT2STRET1 { get; set; }
        string sINT2STRET2 { get; set; }
        string sINT2CITY { get; set; }
        string sINT2STATE { get; set; }
        string sINT2ZIP { get; set; }
        string sINVTPHONE1 { get; set; }
        string sINVTPHEXT1 { get; set; }
        string sINVTPHONE2 { get; set; }
        string sINVTPHEXT2 { get; set; }
        string sINVTFAX { get; set; }
        string sINVTCONTCT { get; set; }
        string sINVTEMAIL { get; set; }
        string sSRCHCODE { get; set; }
        string sSRCHNAME { get; set; }
        string sSRCHSTRET1 { get; set; }
        string sSRCHSTRET2 { get; set; }
        string sSRCHCITY { get; set; }
        string sSRCHSTATE { get; set; }
        string sSRCHZIP { get; set; }
        string sSRCHCOUNTY { get; set; }
        string sSRH2STRET1 { get; set; }
        string sSRH2STRET2 { get; set; }
        string sSRH2CITY { get; set; }
        string sSRH2STATE { get; set; }
        string sSRH2ZIP { get; set; }
        string sSRH2COUNTY { get; set; }
        string sSRCHPHONE1 { get; set; }
        string sSRCHPHEXT1 { get; set; }
        string sSRCHPHONE2 { get; set; }
        string sSRCHPHEXT2 { get; set; }
        string sSRCHFAX { get; set; }
        string sSRCHCONTCT { get; set; }
        string sSRCHEMAIL { get; set; }
        /// <summary>
        /// The d-prefixed members are typed as string, so the interface fixes no date format and
        /// does no validation. Any conversion between text and dates is left to the implementer and
        /// its callers.
        /// </summary>
        string dORDMADEDAT { get; set; }
        int nORDMADETIM { get; set; }
        string dDUEBACKDAT { get; set; }
        int nDUEBACKTIM { get; set; }
        string sTypeSearchOrdered { get; set; }
        string sOriginatingOffice { get; set; }
        string sOrderClass { get; set; }
        string sOrderType { get; set; }
        string sCustomerClass { get; set; }
        string dCancelledDate { get; set; }
        string sUWBatchID { get; set; }
        string sUWAgentCode { get; set; }
        string sFileNo { get; set; }
        string sTRACKNAME { get; set; }
        string sUWCode { get; set; }
        string sUWArea { get; set; }
        string sUWSTUSE { get; set; }
        string sSETLAGENT { get; set; }
        string sSETLSTREET { get; set; }
        string sSETLCITYST { get; set; }
        string sSETLPHONE { get; set; }
        string sSETLCOUNTY { get; set; }
        string sSETLSIGNER { get; set; }
        string sCLOSEOFCR { get; set; }
        string sCLOSEPREP { get; set; }
        string sFileStatus { get; set; }
        string mBNAMES { get; set; }
        string mBNAMESAKA { get; set; }
        string mBNAMESJOIN { get; set; }
        string sBPROACKNOW { get; set; }
        string mSNAMES { get; set; }
        string mSNAMESAKA { get; set; }
        string mSNAMESJOIN { get; set; }
        string sSPROACKNOW { get; set; }
        int nCLOSETYPE { get; set; }
        string sFHAVACASNO { get; set; }
        string sREFINANCE { get; set; }
        string sINSURED { get; set; }
        string sDAYSELLER { get; set; }
        string sTOINCLUSIV { get; set; }
        string dCLOSEDATE { get; set; }
        double cLOANAMOUNT { get; set; }
        double cSALESPRICE { get; set; }
        double cASMPAMOUNT { get; set; }
        double cEQTYAMOUNT { get; set; }
        double cINTRATE { get; set; }
        int nLOANYEARS { get; set; }
        int nLOANMONTHS { get; set; }
        double cPIINITIAL { get; set; }
        double cPIADJMENT { get; set; }
        string dFSTPAYDATE { get; set; }
        string dMATURDATE { get; set; }
        string dRECSNDATE { get; set; }
        string dINTBEGDATE { get; set; }
        /// <summary>
        /// short marshals as a 16-bit integer, so unlike the int members around it this member
        /// holds only -32,768 through 32,767. An int value must be cast to fit.
        /// </summary>
        short nPAYSCHEDUL { get; set; }
        double cPMTADJMENT { get; set; }
        double cTOTCOMBASE { get; set; }
        double cTOTCOMPCT { get; set; }
        double cTOTCOMAMT { get; set; }
        string sMLSFEE { get; set; }
        double cMLSFEETOT { get; set; }
        double cMLSFEEAMT { get; set; }
        double cMLSFEEPER { get; set; }
        int nINTERTYPE { get; set; }
        int nINTERDAYYR { get; set; }
        string dINTERFMDAT { get; set; }
        string dINTERTODAT { get; set; }
        double cINTERPERDY { get; set; }
        double cINTINTERST { get; set; }
        double cCUSHIONAMT { get; set; }
        /// <summary>
        /// The m-prefixed members are plain strings, like the s-prefixed ones. The interface sets
        /// no length limit, and a null reference crosses COM as a null BSTR.
        /// </summary>
        string mLENDINSURE { get; set; }
        string mLENDATTMNT { get; set; }
        string mTITLEVEST { get; set; }
        int nTypeEstate { get; set; }
        string sLenderCoverageEqualsLoanAmount { get; set; }
        string sOwnersCoverageEqualsSalesPrice { get; set; }
        string sBASEFILE { get; set; }
        string sPREVFILENO { get; set; }
        string sSETLCHRGS { get; set; }
        string sFILELOCKED { get; set; }
        string mBSignHUD { get; set; }
        string mSSignHUD { get; set; }
        string dORDBACKDAT { get; set; }
        int nORDBACKTIM { get; set; }
        string dDISBURSEDT { get; set; }
        bool bReverseMortgage { get; set; }
        double cReverseMortgageTransferChgs { get; set; }
        double cTECHFEE { get; set; }
        int nTECHAPPLY { get; set; }
        int nUSENEWHUD { get; set; }
        string sCPLNAME { get; set; }
        string sCPLSTRET1 { get; set; }
        string sCPLSTRET2 { get; set; }
        string sCPLCITY { get; set; }
        string sCPLSTATE { get; set; }
        string sCPLZIP { get; set; }
        string sISUPDATED { get; set; }
        string sINTEGRATED { get; set; }
        double cDISCPOINTS { get; set; }
        double cAPPRSPROP { get; set; }
        /// <summary>
        /// sFLIPCASH is the final member and takes the last two slots. Clients compiled against
        /// this IID expect exactly this member count. Under COM practice, members added later are
        /// published under a new interface with its own GUID rather than appended here.
        /// </summary>
        string sFLIPCASH { get; set; }
    }
}
