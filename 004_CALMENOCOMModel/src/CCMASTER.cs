using System;
using System.EnterpriseServices;
using CALMENO.COM.Model.Interface;
using System.Runtime.InteropServices;

namespace CALMENO.COM.Model
{
    /// <summary>
    /// CCMASTER.
    /// </summary>
    [Guid("18888887-ABCD-458c-AB4C-B14AF7283A6B")]
    [ComVisible(true)]
    [ClassInterface(ClassInterfaceType.None)]
    public class CCMASTER : ServicedComponent, ICCMASTER
    {
        #region Public properties

        /// <summary>
        /// Gets or sets the s cbankcode.
        /// </summary>
        /// <value>
        /// The s cbankcode.
        /// </value>
        public string sCBANKCODE { get; set; }

        /// <summary>
        /// Gets or sets the n ord taken by.
        /// </summary>
        /// <value>
        /// The n ord taken by.
        /// </value>
        public int nOrdTakenBy { get; set; }

        /// <summary>
        /// Gets or sets the s ord taken by.
        /// </summary>
        /// <value>
        /// The s ord taken by.
        /// </value>
        public string sOrdTakenBy { get; set; }

        /// <summary>
        /// Gets or sets the n ord mkt rep.
        /// </summary>
        /// <value>
        /// The n ord mkt rep.
        /// </value>
        public int nOrdMktRep { get; set; }

        /// <summary>
        /// Gets or sets the s ord mkt rep.
        /// </summary>
        /// <value>
        /// The s ord mkt rep.
        /// </value>
        public string sOrdMktRep { get; set; }

        /// <summary>
        /// Gets or sets the n titleoper.
        /// </summary>
        /// <value>
        /// The n titleoper.
        /// </value>
        public int nTITLEOPER { get; set; }

        /// <summary>
        /// Gets or sets the s title oper.
        /// </summary>
        /// <value>
        /// The s title oper.
        /// </value>
        public string sTitleOper { get; set; }

        /// <summary>
        /// Gets or sets a value indicating whether [b1031 exchange].
        /// </summary>
        /// <value>
        ///   <c>true</c> if [b1031 exchange]; otherwise, <c>false</c>.
        /// </value>
        public bool b1031Exchange { get; set; }

        /// <summary>
        /// Gets or sets a value indicating whether [b buyer exchanger].
        /// </summary>
        /// <value>
        ///   <c>true</c> if [b buyer exchanger]; otherwise, <c>false</c>.
        /// </value>
        public bool bBuyerExchanger { get; set; }

        /// <summary>
        /// Gets or sets a value indicating whether [b seller exchanger].
        /// </summary>
        /// <value>
        ///   <c>true</c> if [b seller exchanger]; otherwise, <c>false</c>.
        /// </value>
        public bool bSellerExchanger { get; set; }

        /// <summary>
        /// Gets or sets the s lendcode.
        /// </summary>
        /// <value>
        /// The s lendcode.
        /// </value>
        public string sLENDCODE { get; set; }

        /// <summary>
        /// Gets or sets the s loanno.
        /// </summary>
        /// <value>
        /// The s loanno.
        /// </value>
        public string sLOANNO { get; set; }

        /// <summary>
        /// Gets or sets the name of the s lend.
        /// </summary>
        /// <value>
        /// The name of the s lend.
        /// </value>
        public string sLENDNAME { get; set; }

        /// <summary>
        /// Gets or sets the s lendstret1.
        /// </summary>
        /// <value>
        /// The s lendstret1.
        /// </value>
        public string sLENDSTRET1 { get; set; }

        /// <summary>
        /// Gets or sets the s lendstret2.
        /// </summary>
        /// <value>
        /// The s lendstret2.
        /// </value>
        public string sLENDSTRET2 { get; set; }

        /// <summary>
        /// Gets or sets the s lendcity.
        /// </summary>
        /// <value>
        /// The s lendcity.
        /// </value>
        public string sLENDCITY { get; set; }

        /// <summary>
        /// Gets or sets the state of the s lend.
        /// </summary>
        /// <value>
        /// The state of the s lend.
        /// </value>
        public string sLENDSTATE { get; set; }

        /// <summary>
        /// Gets or sets the s lendzip.
        /// </summary>
        /// <value>
        /// The s lendzip.
        /// </value>
        public string sLENDZIP { get; set; }

        /// <summary>
        /// Gets or sets the s lendcounty.
        /// </summary>
        /// <value>
        /// The s lendcounty.
        /// </value>
        public string sLENDCOUNTY { get; set; }

        /// <summary>
        /// Gets or sets the s lendphone1.
        /// </summary>
        /// <value>
        /// The s lendphone1.
        /// </value>
        public string sLENDPHONE1 { get; set; }

        /// <summary>
        /// Gets or sets the s lendphext1.
        /// </summary>
        /// <value>
        /// The s lendphext1.
        /// </value>
        public string sLENDPHEXT1 { get; set; }

        /// <summary>
        /// Gets or sets the s lendphone2.
        /// </summary>
        /// <value>
        /// The s lendphone2.
        /// </value>
        public string sLENDPHONE2 { get; set; }

        /// <summary>
        /// Gets or sets the s lendphext2.
        /// </summary>
        /// <value>
        /// The s lendphext2.
        /// </value>
        public string sLENDPHEXT2 { get; set; }

        /// <summary>
        /// Gets or sets the s lendfax.
        /// </summary>
        /// <value>
        /// The s lendfax.
        /// </value>
        public string sLENDFAX { get; set; }

        /// <summary>
        /// Gets or sets the s lendcontct.
        /// </summary>
        /// <value>
        /// The s lendcontct.
        /// </value>
        public string sLENDCONTCT { get; set; }

        /// <summary>
        /// Gets or sets the s lendemail.
        /// </summary>
        /// <value>
        /// The s lendemail.
        /// </value>
        public string sLENDEMAIL { get; set; }

        /// <summary>
        /// Gets or sets the s LND2STRET1.
        /// </summary>
        /// <value>
        /// The s LND2STRET1.
        /// </value>
        public string sLND2STRET1 { get; set; }

        /// <summary>
        /// Gets or sets the s LND2STRET2.
        /// </summary>
        /// <value>
        /// The s LND2STRET2.
        /// </value>
        public string sLND2STRET2 { get; set; }

        /// <summary>
        /// Gets or sets the s LND2CITY.
        /// </summary>
        /// <value>
        /// The s LND2CITY.
        /// </value>
        public string sLND2CITY { get; set; }

        /// <summary>
        /// Gets or sets the s LND2STATE.
        /// </summary>
        /// <value>
        /// The s LND2STATE.
        /// </value>
        public string sLND2STATE { get; set; }

        /// <summary>
        /// Gets or sets the s LND2ZIP.
        /// </summary>
        /// <value>
        /// The s LND2ZIP.
        /// </value>
        public string sLND2ZIP { get; set; }

        /// <summary>
        /// Gets or sets the s LND2COUNTY.
        /// </summary>
        /// <value>
        /// The s LND2COUNTY.
        /// </value>
        public string sLND2COUNTY { get; set; }

        /// <summary>
        /// Gets or sets the s lend short name.
        /// </summary>
        /// <value>
        /// The s lend short name.
        /// </value>
        public string sLendShortName { get; set; }

        /// <summary>
        /// Gets or sets the state of the s of inc.
        /// </summary>
        /// <value>
        /// The state of the s of inc.
        /// </value>
        public string sSTATEOFINC { get; set; }

        /// <summary>
        /// Gets or sets the s lendpayat.
        /// </summary>
        /// <value>
        /// The s lendpayat.
        /// </value>
        public string sLENDPAYAT { get; set; }

        /// <summary>
        /// Gets or sets the c lendlatpct.
        /// </summary>
        /// <value>
        /// The c lendlatpct.
        /// </value>
        public double cLENDLATPCT { get; set; }

        /// <summary>
        /// Gets or sets the n lendlatday.
        /// </summary>
        /// <value>
        /// The n lendlatday.
        /// </value>
        public int nLENDLATDAY { get; set; }

        /// <summary>
        /// Gets or sets the n lenddayins.
        /// </summary>
        /// <value>
        /// The n lenddayins.
        /// </value>
        public int nLENDDAYINS { get; set; }

        /// <summary>
        /// Gets or sets the s lendvacls.
        /// </summary>
        /// <value>
        /// The s lendvacls.
        /// </value>
        public string sLENDVACLS { get; set; }

        /// <summary>
        /// Gets or sets the m lendattach.
        /// </summary>
        /// <value>
        /// The m lendattach.
        /// </value>
        public string mLENDATTACH { get; set; }

        /// <summary>
        /// Gets or sets the m lend trustee.
        /// </summary>
        /// <value>
        /// The m lend trustee.
        /// </value>
        public string mLendTrustee { get; set; }

        /// <summary>
        /// Gets or sets the s custcode.
        /// </summary>
        /// <value>
        /// The s custcode.
        /// </value>
        public string sCUSTCODE { get; set; }

        /// <summary>
        /// Gets or sets the s agntordby.
        /// </summary>
        /// <value>
        /// The s agntordby.
        /// </value>
        public string sAGNTORDBY { get; set; }

        /// <summary>
        /// Gets or sets the s agntordcode.
        /// </summary>
        /// <value>
        /// The s agntordcode.
        /// </value>
        public string sAGNTORDCODE { get; set; }

        /// <summary>
        /// Gets or sets the s agntfileno.
        /// </summary>
        /// <value>
        /// The s agntfileno.
        /// </value>
        public string sAGNTFILENO { get; set; }

        /// <summary>
        /// Gets or sets the name of the s cust.
        /// </summary>
        /// <value>
        /// The name of the s cust.
        /// </value>
        public string sCUSTNAME { get; set; }

        /// <summary>
        /// Gets or sets the s custstret1.
        /// </summary>
        /// <value>
        /// The s custstret1.
        /// </value>
        public string sCUSTSTRET1 { get; set; }

        /// <summary>
        /// Gets or sets the s custstret2.
        /// </summary>
        /// <value>
        /// The s custstret2.
        /// </value>
        public string sCUSTSTRET2 { get; set; }

        /// <summary>
        /// Gets or sets the s custcity.
        /// </summary>
        /// <value>
        /// The s custcity.
        /// </value>
        public string sCUSTCITY { get; set; }

        /// <summary>
        /// Gets or sets the state of the s cust.
        /// </summary>
        /// <value>
        /// The state of the s cust.
        /// </value>
        public string sCUSTSTATE { get; set; }

        /// <summary>
        /// Gets or sets the s custzip.
        /// </summary>
        /// <value>
        /// The s custzip.
        /// </value>
        public string sCUSTZIP { get; set; }

        /// <summary>
        /// Gets or sets the s cut2stret1.
        /// </summary>
        /// <value>
        /// The s cut2stret1.
        /// </value>
        public string sCUT2STRET1 { get; set; }

        /// <summary>
        /// Gets or sets the s cut2stret2.
        /// </summary>
        /// <value>
        /// The s cut2stret2.
        /// </value>
        public string sCUT2STRET2 { get; set; }

        /// <summary>
        /// Gets or sets the s cut2city.
        /// </summary>
        /// <value>
        /// The s cut2city.
        /// </value>
        public string sCUT2CITY { get; set; }

        /// <summary>
        /// Gets or sets the state of the s cut2.
        /// </summary>
        /// <value>
        /// The state of the s cut2.
        /// </value>
        public string sCUT2STATE { get; set; }

        /// <summary>
        /// Gets or sets the s cut2zip.
        /// </summary>
        /// <value>
        /// The s cut2zip.
        /// </value>
        public string sCUT2ZIP { get; set; }

        /// <summary>
        /// Gets or sets the s custphone1.
        /// </summary>
        /// <value>
        /// The s custphone1.
        /// </value>
        public string sCUSTPHONE1 { get; set; }

        /// <summary>
        /// Gets or sets the s custphext1.
        /// </summary>
        /// <value>
        /// The s custphext1.
        /// </value>
        public string sCUSTPHEXT1 { get; set; }

        /// <summary>
        /// Gets or sets the s custphone2.
        /// </summary>
        /// <value>
        /// The s custphone2.
        /// </value>
        public string sCUSTPHONE2 { get; set; }

        /// <summary>
        /// Gets or sets the s custphext2.
        /// </summary>
        /// <value>
        /// The s custphext2.
        /// </value>
        public string sCUSTPHEXT2 { get; set; }

        /// <summary>
        /// Gets or sets the s custfax.
        /// </summary>
        /// <value>
        /// The s custfax.
        /// </value>
        public string sCUSTFAX { get; set; }

        /// <summary>
        /// Gets or sets the s custcontct.
        /// </summary>
        /// <value>
        /// The s custcontct.
        /// </value>
        public string sCUSTCONTCT { get; set; }

        /// <summary>
        /// Gets or sets the s custemail.
        /// </summary>
        /// <value>
        /// The s custemail.
        /// </value>
        public string sCUSTEMAIL { get; set; }

        /// <summary>
        /// Gets or sets the c custuwrate.
        /// </summary>
        /// <value>
        /// The c custuwrate.
        /// </value>
        public double cCUSTUWRATE { get; set; }

        /// <summary>
        /// Gets or sets the s custnumber.
        /// </summary>
        /// <value>
        /// The s custnumber.
        /// </value>
        public string sCUSTNUMBER { get; set; }

        /// <summary>
        /// Gets or sets the c custsearch.
        /// </summary>
        /// <value>
        /// The c custsearch.
        /// </value>
        public decimal cCUSTSEARCH { [return: MarshalAs(UnmanagedType.Currency)] get; [param: MarshalAs(UnmanagedType.Currency)] set; }

        /// <summary>
        /// Gets or sets the s custremit.
        /// </summary>
        /// <value>
        /// The s custremit.
        /// </value>
        public string sCUSTREMIT { get; set; }

        /// <summary>
        /// Gets or sets the s realtyco1.
        /// </summary>
        /// <value>
        /// The s realtyco1.
        /// </value>
        public string sREALTYCO1 { get; set; }

        /// <summary>
        /// Gets or sets the s realtyagt1.
        /// </summary>
        /// <value>
        /// The s realtyagt1.
        /// </value>
        public string sREALTYAGT1 { get; set; }

        /// <summary>
        /// Gets or sets the s RLT1AGTCOD.
        /// </summary>
        /// <value>
        /// The s RLT1AGTCOD.
        /// </value>
        public string sRLT1AGTCOD { get; set; }

        /// <summary>
        /// Gets or sets the s RLT1NAME.
        /// </summary>
        /// <value>
        /// The s RLT1NAME.
        /// </value>
        public string sRLT1NAME { get; set; }

        /// <summary>
        /// Gets or sets the s rlt1stret1.
        /// </summary>
        /// <value>
        /// The s rlt1stret1.
        /// </value>
        public string sRLT1STRET1 { get; set; }

        /// <summary>
        /// Gets or sets the s rlt1stret2.
        /// </summary>
        /// <value>
        /// The s rlt1stret2.
        /// </value>
        public string sRLT1STRET2 { get; set; }

        /// <summary>
        /// Gets or sets the s rlt1city.
        /// </summary>
        /// <value>
        /// The s rlt1city.
        /// </value>
        public string sRLT1CITY { get; set; }

        /// <summary>
        /// Gets or sets the state of the s rlt1.
        /// </summary>
        /// <value>
        /// The state of the s rlt1.
        /// </value>
        public string sRLT1STATE { get; set; }

        /// <summary>
        /// Gets or sets the s rlt1zip.
        /// </summary>
        /// <value>
        /// The s rlt1zip.
        /// </value>
        public string sRLT1ZIP { get; set; }

        /// <summary>
        /// Gets or sets the s rl12stret1.
        /// </summary>
        /// <value>
        /// The s rl12stret1.
        /// </value>
        public string sRL12STRET1 { get; set; }

        /// <summary>
        /// Gets or sets the s rl12stret2.
        /// </summary>
        /// <value>
        /// The s rl12stret2.
        /// </value>
        public string sRL12STRET2 { get; set; }

        /// <summary>
        /// Gets or sets the s rl12city.
        /// </summary>
        /// <value>
        /// The s rl12city.
        /// </value>
        public string sRL12CITY { get; set; }

        /// <summary>
        /// Gets or sets the state of the s rl12.
        /// </summary>
        /// <value>
        /// The state of the s rl12.
        /// </value>
        public string sRL12STATE { get; set; }

        /// <summary>
        /// Gets or sets the s rl12zip.
        /// </summary>
        /// <value>
        /// The s rl12zip.
        /// </value>
        public string sRL12ZIP { get; set; }
        /// <summary>
        /// Gets or sets the s rlt1phone1.
        /// </summary>
        /// <value>
        /// The s rlt1phone1.
        /// </value>
        public string sRLT1PHONE1 { get; set; }

        /// <summary>
        /// Gets or sets the s rlt1phext1.
        /// </summary>
        /// <value>
        /// The s rlt1phext1.
        /// </value>
        public string sRLT1PHEXT1 { get; set; }

        /// <summary>
        /// Gets or sets the s rlt1phone2.
        /// </summary>
        /// <value>
        /// The s rlt1phone2.
        /// </value>
        public string sRLT1PHONE2 { get; set; }

        /// <summary>
        /// Gets or sets the s rlt1phext2.
        /// </summary>
        /// <value>
        /// The s rlt1phext2.
        /// </value>
        public string sRLT1PHEXT2 { get; set; }

        /// <summary>
        /// Gets or sets the s rlt1fax.
        /// </summary>
        /// <value>
        /// The s rlt1fax.
        /// </value>
        public string sRLT1FAX { get; set; }

        /// <summary>
        /// Gets or sets the s rlt1contct.
        /// </summary>
        /// <value>
        /// The s rlt1contct.
        /// </value>
        public string sRLT1CONTCT { get; set; }

        /// <summary>
        /// Gets or sets the s rlt1email.
        /// </summary>
        /// <value>
        /// The s rlt1email.
        /// </value>
        public string sRLT1EMAIL { get; set; }

        /// <summary>
        /// Gets or sets the s rlt1agteml.
        /// </summary>
        /// <value>
        /// The s rlt1agteml.
        /// </value>
        public string sRLT1AGTEML { get; set; }

        /// <summary>
        /// Gets or sets the s realtyco2.
        /// </summary>
        /// <value>
        /// The s realtyco2.
        /// </value>
        public string sREALTYCO2 { get; set; }

        /// <summary>
        /// Gets or sets the s realtyagt2.
        /// </summary>
        /// <value>
        /// The s realtyagt2.
        /// </value>
        public string sREALTYAGT2 { get; set; }

        /// <summary>
        /// Gets or sets the s RLT2AGTCOD.
        /// </summary>
        /// <value>
        /// The s RLT2AGTCOD.
        /// </value>
        public string sRLT2AGTCOD { get; set; }

        /// <summary>
        /// Gets or sets the s RLT2NAME.
        /// </summary>
        /// <value>
        /// The s RLT2NAME.
        /// </value>
        public string sRLT2NAME { get; set; }

        /// <summary>
        /// Gets or sets the s rlt2stret1.
        /// </summary>
        /// <value>
        /// The s rlt2stret1.
        /// </value>
        public string sRLT2STRET1 { get; set; }

        /// <summary>
        /// Gets or sets the s rlt2stret2.
        /// </summary>
        /// <value>
        /// The s rlt2stret2.
        /// </value>
        public string sRLT2STRET2 { get; set; }

        /// <summary>
        /// Gets or sets the s rlt2city.
        /// </summary>
        /// <value>
        /// The s rlt2city.
        /// </value>
        public string sRLT2CITY { get; set; }

        /// <summary>
        /// Gets or sets the state of the s rlt2.
        /// </summary>
        /// <value>
        /// The state of the s rlt2.
        /// </value>
        public string sRLT2STATE { get; set; }

        /// <summary>
        /// Gets or sets the s rlt2zip.
        /// </summary>
        /// <value>
        /// The s rlt2zip.
        /// </value>
        public string sRLT2ZIP { get; set; }

        /// <summary>
        /// Gets or sets the s rl22stret1.
        /// </summary>
        /// <value>
        /// The s rl22stret1.
        /// </value>
        public string sRL22STRET1 { get; set; }

        /// <summary>
        /// Gets or sets the s rl22stret2.
        /// </summary>
        /// <value>
        /// The s rl22stret2.
        /// </value>
        public string sRL22STRET2 { get; set; }

        /// <summary>
        /// Gets or sets the s rl22city.
        /// </summary>
        /// <value>
        /// The s rl22city.
        /// </value>
        public string sRL22CITY { get; set; }

        /// <summary>
        /// Gets or sets the state of the s rl22.
        /// </summary>
        /// <value>
        /// The state of the s rl22.
        /// </value>
        public string sRL22STATE { get; set; }

        /// <summary>
        /// Gets or sets the s rl22zip.
        /// </summary>
        /// <value>
        /// The s rl22zip.
        /// </value>
        public string sRL22ZIP { get; set; }
        /// <summary>
        /// Gets or sets the s rlt2phone1.
        /// </summary>
        /// <value>
        /// The s rlt2phone1.
        /// </value>
        public string sRLT2PHONE1 { get; set; }

        /// <summary>
        /// Gets or sets the s rlt2phext1.
        /// </summary>
        /// <value>
        /// The s rlt2phext1.
        /// </value>
        public string sRLT2PHEXT1 { get; set; }

        /// <summary>
        /// Gets or sets the s rlt2phone2.
        /// </summary>
        /// <value>
        /// The s rlt2phone2.
        /// </value>
        public string sRLT2PHONE2 { get; set; }

        /// <summary>
        /// Gets or sets the s rlt2phext2.
        /// </summary>
        /// <value>
        /// The s rlt2phext2.
        /// </value>
        public string sRLT2PHEXT2 { get; set; }

        /// <summary>
        /// Gets or sets the s rlt2fax.
        /// </summary>
        /// <value>
        /// The s rlt2fax.
        /// </value>
        public string sRLT2FAX { get; set; }

        /// <summary>
        /// Gets or sets the s rlt2contct.
        /// </summary>
        /// <value>
        /// The s rlt2contct.
        /// </value>
        public string sRLT2CONTCT { get; set; }

        /// <summary>
        /// Gets or sets the s rlt2email.
        /// </summary>
        /// <value>
        /// The s rlt2email.
        /// </value>
        public string sRLT2EMAIL { get; set; }

        /// <summary>
        /// Gets or sets the s rlt2agteml.
        /// </summary>
        /// <value>
        /// The s rlt2agteml.
        /// </value>
        public string sRLT2AGTEML { get; set; }
       /// <summary>
        /// Gets or sets the s invtrcode.
        /// </summary>
        /// <value>
        /// The s invtrcode.
        /// </value>
        public string sINVTRCODE { get; set; }

        /// <summary>
        /// Gets or sets the name of the s invt.
        /// </summary>
        /// <value>
        /// The name of the s invt.
        /// </value>
        public string sINVTNAME { get; set; }

        /// <summary>
        /// Gets or sets the s invtstret1.
        /// </summary>
        /// <value>
        /// The s invtstret1.
        /// </value>
        public string sINVTSTRET1 { get; set; }

        /// <summary>
        /// Gets or sets the s invtstret2.
        /// </summary>
        /// <value>
        /// The s invtstret2.
        /// </value>
        public string sINVTSTRET2 { get; set; }

        /// <summary>
        /// Gets or sets the s invtcity.
        /// </summary>
        /// <value>
        /// The s invtcity.
        /// </value>
        public string sINVTCITY { get; set; }

        /// <summary>
        /// Gets or sets the state of the s invt.
        /// </summary>
        /// <value>
        /// The state of the s invt.
        /// </value>
        public string sINVTSTATE { get; set; }

        /// <summary>
        /// Gets or sets the s invtzip.
        /// </summary>
        /// <value>
        /// The s invtzip.
        /// </value>
        public string sINVTZIP { get; set; }

        /// <summary>
        /// Gets or sets the s INT2STRET1.
        /// </summary>
        /// <value>
        /// The s INT2STRET1.
        /// </value>
        public string sINT2STRET1 { get; set; }

        /// <summary>
        /// Gets or sets the s INT2STRET2.
        /// </summary>
        /// <value>
        /// The s INT2STRET2.
        /// </value>
        public string sINT2STRET2 { get; set; }

        /// <summary>
        /// Gets or sets the s INT2CITY.
        /// </summary>
        /// <value>
        /// The s INT2CITY.
        /// </value>
        public string sINT2CITY { get; set; }

        /// <summary>
        /// Gets or sets the s INT2STATE.
        /// </summary>
        /// <value>
        /// The s INT2STATE.
        /// </value>
        public string sINT2STATE { get; set; }

        /// <summary>
        /// Gets or sets the s INT2ZIP.
        /// </summary>
        /// <value>
        /// The s INT2ZIP.
        /// </value>
        public string sINT2ZIP { get; set; }

        /// <summary>
        /// Gets or sets the s invtphone1.
        /// </summary>
        /// <value>
        /// The s invtphone1.
        /// </value>
        public string sINVTPHONE1 { get; set; }

        /// <summary>
        /// Gets or sets the s invtphext1.
        /// </summary>
        /// <value>
        /// The s invtphext1.
        /// </value>
        public string sINVTPHEXT1 { get; set; }

        /// <summary>
        /// Gets or sets the s invtphone2.
        /// </summary>
        /// <value>
        /// The s invtphone2.
        /// </value>
        public string sINVTPHONE2 { get; set; }

        /// <summary>
        /// Gets or sets the s invtphext2.
        /// </summary>
        /// <value>
        /// The s invtphext2.
        /// </value>
        public string sINVTPHEXT2 { get; set; }

        /// <summary>
        /// Gets or sets the s invtfax.
        /// </summary>
        /// <value>
        /// The s invtfax.
        /// </value>
        public string sINVTFAX { get; set; }

        /// <summary>
        /// Gets or sets the s invtcontct.
        /// </summary>
        /// <value>
        /// The s invtcontct.
        /// </value>
        public string sINVTCONTCT { get; set; }

        /// <summary>
        /// Gets or sets the s invtemail.
        /// </summary>
        /// <value>
        /// The s invtemail.
        /// </value>
        public string sINVTEMAIL { get; set; }

        /// <summary>
        /// Gets or sets the s srchcode.
        /// </summary>
        /// <value>
        /// The s srchcode.
        /// </value>
        public string sSRCHCODE { get; set; }

        /// <summary>
        /// Gets or sets the name of the s srch.
        /// </summary>
        /// <value>
        /// The name of the s srch.
        /// </value>
        public string sSRCHNAME { get; set; }

        /// <summary>
        /// Gets or sets the s srchstret1.
        /// </summary>
        /// <value>
        /// The s srchstret1.
        /// </value>
        public string sSRCHSTRET1 { get; set; }

        /// <summary>
        /// Gets or sets the s srchstret2.
        /// </summary>
        /// <value>
        /// The s srchstret2.
        /// </value>
        public string sSRCHSTRET2 { get; set; }

        /// <summary>
        /// Gets or sets the s srchcity.
        /// </summary>
        /// <value>
        /// The s srchcity.
        /// </value>
        public string sSRCHCITY { get; set; }

        /// <summary>
        /// Gets or sets the state of the s srch.
        /// </summary>
        /// <value>
        /// The state of the s srch.
        /// </value>
        public string sSRCHSTATE { get; set; }

        /// <summary>
        /// Gets or sets the s srchzip.
        /// </summary>
        /// <value>
        /// The s srchzip.
        /// </value>
        public string sSRCHZIP { get; set; }

        /// <summary>
        /// Gets or sets the s srchcounty.
        /// </summary>
        /// <value>
        /// The s srchcounty.
        /// </value>
        public string sSRCHCOUNTY { get; set; }

        /// <summary>
        /// Gets or sets the s srh2stret1.
        /// </summary>
        /// <value>
        /// The s srh2stret1.
        /// </value>
        public string sSRH2STRET1 { get; set; }

        /// <summary>
        /// Gets or sets the s srh2stret2.
        /// </summary>
        /// <value>
        /// The s srh2stret2.
        /// </value>
        public string sSRH2STRET2 { get; set; }

        /// <summary>
        /// Gets or sets the s srh2city.
        /// </summary>
        /// <value>
        /// The s srh2city.
        /// </value>
        public string sSRH2CITY { get; set; }

        /// <summary>
        /// Gets or sets the state of the s srh2.
        /// </summary>
        /// <value>
        /// The state of the s srh2.
        /// </value>
        public string sSRH2STATE { get; set; }

        /// <summary>
        /// Gets or sets the s srh2zip.
        /// </summary>
        /// <value>
        /// The s srh2zip.
        /// </value>
        public string sSRH2ZIP { get; set; }

        /// <summary>
        /// Gets or sets the s srh2county.
        /// </summary>
        /// <value>
        /// The s srh2county.
        /// </value>
        public string sSRH2COUNTY { get; set; }

        /// <summary>
        /// Gets or sets the s srchphone1.
        /// </summary>
        /// <value>
        /// The s srchphone1.
        /// </value>
        public string sSRCHPHONE1 { get; set; }

        /// <summary>
        /// Gets or sets the s srchphext1.
        /// </summary>
        /// <value>
        /// The s srchphext1.
        /// </value>
        public string sSRCHPHEXT1 { get; set; }

        /// <summary>
        /// Gets or sets the s srchphone2.
        /// </summary>
        /// <value>
        /// The s srchphone2.
        /// </value>
        public string sSRCHPHONE2 { get; set; }

        /// <summary>
        /// Gets or sets the s srchphext2.
        /// </summary>
        /// <value>
        /// The s srchphext2.
        /// </value>
        public string sSRCHPHEXT2 { get; set; }

        /// <summary>
        /// Gets or sets the s srchfax.
        /// </summary>
        /// <value>
        /// The s srchfax.
        /// </value>
        public string sSRCHFAX { get; set; }

        /// <summary>
        /// Gets or sets the s srchcontct.
        /// </summary>
        /// <value>
        /// The s srchcontct.
        /// </value>
        public string sSRCHCONTCT { get; set; }

        /// <summary>
        /// Gets or sets the s srchemail.
        /// </summary>
        /// <value>
        /// The s srchemail.
        /// </value>
        public string sSRCHEMAIL { get; set; }

        /// <summary>
        /// Gets or sets the d ordmadedat.
        /// </summary>
        /// <value>
        /// The d ordmadedat.
        /// </value>
        public string dORDMADEDAT { get; set; }

        /// <summary>
        /// Gets or sets the n ordmadetim.
        /// </summary>
        /// <value>
        /// The n ordmadetim.
        /// </value>
        public int nORDMADETIM { get; set; }

        /// <summary>
        /// Gets or sets the d duebackdat.
        /// </summary>
        /// <value>
        /// The d duebackdat.
        /// </value>
        public string dDUEBACKDAT { get; set; }

        /// <summary>
        /// Gets or sets the n duebacktim.
        /// </summary>
        /// <value>
        /// The n duebacktim.
        /// </value>
        public int nDUEBACKTIM { get; set; }

        /// <summary>
        /// Gets or sets the s type search ordered.
        /// </summary>
        /// <value>
        /// The s type search ordered.
        /// </value>
        public string sTypeSearchOrdered { get; set; }

        /// <summary>
        /// Gets or sets the s originating office.
        /// </summary>
        /// <value>
        /// The s originating office.
        /// </value>
        public string sOriginatingOffice { get; set; }

        /// <summary>
        /// Gets or sets the s order class.
        /// </summary>
        /// <value>
        /// The s order class.
        /// </value>
        public string sOrderClass { get; set; }

        /// <summary>
        /// Gets or sets the type of the s order.
        /// </summary>
        /// <value>
        /// The type of the s order.
        /// </value>
        public string sOrderType { get; set; }

        /// <summary>
        /// Gets or sets the s customer class.
        /// </summary>
        /// <value>
        /// The s customer class.
        /// </value>
        public string sCustomerClass { get; set; }

        /// <summary>
        /// Gets or sets the d cancelled date.
        /// </summary>
        /// <value>
        /// The d cancelled date.
        /// </value>
        public string dCancelledDate { get; set; }

        /// <summary>
        /// Gets or sets the s uwbatch identifier.
        /// </summary>
        /// <value>
        /// The s uwbatch identifier.
        /// </value>
        public string sUWBatchID { get; set; }

        /// <summary>
        /// Gets or sets the s uwagent code.
        /// </summary>
        /// <value>
        /// The s uwagent code.
        /// </value>
        public string sUWAgentCode { get; set; }

        /// <summary>
        /// Gets or sets the s file no.
        /// </summary>
        /// <value>
        /// The s file no.
        /// </value>
        public string sFileNo { get; set; }

        /// <summary>
        /// Gets or sets the name of the s track.
        /// </summary>
        /// <value>
        /// The name of the s track.
        /// </value>
        public string sTRACKNAME { get; set; }

        /// <summary>
        /// Gets or sets the s uwcode.
        /// </summary>
        /// <value>
        /// The s uwcode.
        /// </value>
        public string sUWCode { get; set; }

        /// <summary>
        /// Gets or sets the s uwarea.
        /// </summary>
        /// <value>
        /// The s uwarea.
        /// </value>
        public string sUWArea { get; set; }

        /// <summary>
        /// Gets or sets the s stuse.
        /// </summary>
        /// <value>
        /// The s stuse.
        /// </value>
        public string sUWSTUSE { get; set; }

        /// <summary>
        /// Gets or sets the s setlagent.
        /// </summary>
        /// <value>
        /// The s setlagent.
        /// </value>
        public string sSETLAGENT { get; set; }

        /// <summary>
        /// Gets or sets the s setlstreet.
        /// </summary>
        /// <value>
        /// The s setlstreet.
        /// </value>
        public string sSETLSTREET { get; set; }

        /// <summary>
        /// Gets or sets the s setlcityst.
        /// </summary>
        /// <value>
        /// The s setlcityst.
        /// </value>
        public string sSETLCITYST { get; set; }

        /// <summary>
        /// Gets or sets the s setlphone.
        /// </summary>
        /// <value>
        /// The s setlphone.
        /// </value>
        public string sSETLPHONE { get; set; }

        /// <summary>
        /// Gets or sets the s setlcounty.
        /// </summary>
        /// <value>
        /// The s setlcounty.
        /// </value>
        public string sSETLCOUNTY { get; set; }

        /// <summary>
        /// Gets or sets the s setlsigner.
        /// </summary>
        /// <value>
        /// The s setlsigner.
        /// </value>
        public string sSETLSIGNER { get; set; }

        /// <summary>
        /// Gets or sets the s closeofcr.
        /// </summary>
        /// <value>
        /// The s closeofcr.
        /// </value>
        public string sCLOSEOFCR { get; set; }

        /// <summary>
        /// Gets or sets the s closeprep.
        /// </summary>
        /// <value>
        /// The s closeprep.
        /// </value>
        public string sCLOSEPREP { get; set; }

        /// <summary>
        /// Gets or sets the s file status.
        /// </summary>
        /// <value>
        /// The s file status.
        /// </value>
        public string sFileStatus { get; set; }

        /// <summary>
        /// Gets or sets the m bnames.
        /// </summary>
        /// <value>
        /// The m bnames.
        /// </value>
        public string mBNAMES { get; set; }

        /// <summary>
        /// Gets or sets the m BNAMESAKA.
        /// </summary>
        /// <value>
        /// The m BNAMESAKA.
        /// </value>
        public string mBNAMESAKA { get; set; }

        /// <summary>
        /// Gets or sets the m BNAMESJOIN.
        /// </summary>
        /// <value>
        /// The m BNAMESJOIN.
        /// </value>
        public string mBNAMESJOIN { get; set; }

        /// <summary>
        /// Gets or sets the s bproacknow.
        /// </summary>
        /// <value>
        /// The s bproacknow.
        /// </value>
        public string sBPROACKNOW { get; set; }

        /// <summary>
        /// Gets or sets the m snames.
        /// </summary>
        /// <value>
        /// The m snames.
        /// </value>
        public string mSNAMES { get; set; }

        /// <summary>
        /// Gets or sets the m snames aka.
        /// </summary>
        /// <value>
        /// The m snames aka.
        /// </value>
        public string mSNAMESAKA { get; set; }

        /// <summary>
        /// Gets or sets the m snames join.
        /// </summary>
        /// <value>
        /// The m snames join.
        /// </value>
        public string mSNAMESJOIN { get; set; }

        /// <summary>
        /// Gets or sets the s sproacknow.
        /// </summary>
        /// <value>
        /// The s sproacknow.
        /// </value>
        public string sSPROACKNOW { get; set; }

        /// <summary>
        /// Gets or sets the type of the n close.
        /// </summary>
        /// <value>
        /// The type of the n close.
        /// </value>
        public int nCLOSETYPE { get; set; }

        /// <summary>
        /// Gets or sets the s fhavacasno.
        /// </summary>
        /// <value>
        /// The s fhavacasno.
        /// </value>
        public string sFHAVACASNO { get; set; }

        /// <summary>
        /// Gets or sets the s refinance.
        /// </summary>
        /// <value>
        /// The s refinance.
        /// </value>
        public string sREFINANCE { get; set; }

        /// <summary>
        /// Gets or sets the s insured.
        /// </summary>
        /// <value>
        /// The s insured.
        /// </value>
        public string sINSURED { get; set; }

        /// <summary>
        /// Gets or sets the s dayseller.
        /// </summary>
        /// <value>
        /// The s dayseller.
        /// </value>
        public string sDAYSELLER { get; set; }

        /// <summary>
        /// Gets or sets the s toinclusiv.
        /// </summary>
        /// <value>
        /// The s toinclusiv.
        /// </value>
        public string sTOINCLUSIV { get; set; }

        /// <summary>
        /// Gets or sets the d closedate.
        /// </summary>
        /// <value>
        /// The d closedate.
        /// </value>
        public string dCLOSEDATE { get; set; }

        /// <summary>
        /// Gets or sets the c loanamount.
        /// </summary>
        /// <value>
        /// The c loanamount.
        /// </value>
        public double cLOANAMOUNT { get; set; }

        /// <summary>
        /// Gets or sets the c salesprice.
        /// </summary>
        /// <value>
        /// The c salesprice.
        /// </value>
        public double cSALESPRICE { get; set; }

        /// <summary>
        /// Gets or sets the c asmpamount.
        /// </summary>
        /// <value>
        /// The c asmpamount.
        /// </value>
        public double cASMPAMOUNT { get; set; }

        /// <summary>
        /// Gets or sets the c eqtyamount.
        /// </summary>
        /// <value>
        /// The c eqtyamount.
        /// </value>
        public double cEQTYAMOUNT { get; set; }

        /// <summary>
        /// Gets or sets the c intrate.
        /// </summary>
        /// <value>
        /// The c intrate.
        /// </value>
        public double cINTRATE { get; set; }

        /// <summary>
        /// Gets or sets the n loanyears.
        /// </summary>
        /// <value>
        /// The n loanyears.
        /// </value>
        public int nLOANYEARS { get; set; }

        /// <summary>
        /// Gets or sets the n loanmonths.
        /// </summary>
        /// <value>
        /// The n loanmonths.
        /// </value>
        public int nLOANMONTHS { get; set; }

        /// <summary>
        /// Gets or sets the c piinitial.
        /// </summary>
        /// <value>
        /// The c piinitial.
        /// </value>
        public double cPIINITIAL { get; set; }

        /// <summary>
        /// Gets or sets the c pi adj ment.
        /// </summary>
        /// <value>
        /// The c pi adj ment.
        /// </value>
        public double cPIADJMENT { get; set; }

        /// <summary>
        /// Gets or sets the d FSTPAYDATE.
        /// </summary>
        /// <value>
        /// The d FSTPAYDATE.
        /// </value>
        public string dFSTPAYDATE { get; set; }

        /// <summary>
        /// Gets or sets the d matur date.
        /// </summary>
        /// <value>
        /// The d matur date.
        /// </value>
        public string dMATURDATE { get; set; }

        /// <summary>
        /// Gets or sets the d recsn date.
        /// </summary>
        /// <value>
        /// The d recsn date.
        /// </value>
        public string dRECSNDATE { get; set; }

        /// <summary>
        /// Gets or sets the d INTBEGDATE.
        /// </summary>
        /// <value>
        /// The d INTBEGDATE.
        /// </value>
        public string dINTBEGDATE { get; set; }

        /// <summary>
        /// Gets or sets the n payschedul.
        /// </summary>
        /// <value>
        /// The n payschedul.
        /// </value>
        public short nPAYSCHEDUL { get; set; }

        /// <summary>
        /// Gets or sets the c pmt adjment.
        /// </summary>
        /// <value>
        /// The c pmt adjment.
        /// </value>
        public double cPMTADJMENT { get; set; }

        /// <summary>
        /// Gets or sets the c tot com base.
        /// </summary>
        /// <value>
        /// The c tot com base.
        /// </value>
        public double cTOTCOMBASE { get; set; }

        /// <summary>
        /// Gets or sets the c tot com PCT.
        /// </summary>
        /// <value>
        /// The c tot com PCT.
        /// </value>
        public double cTOTCOMPCT { get; set; }

        /// <summary>
        /// Gets or sets the c tot com amount.
        /// </summary>
        /// <value>
        /// The c tot com amount.
        /// </value>
        public double cTOTCOMAMT { get; set; }

        /// <summary>
        /// Gets or sets the s mls fee.
        /// </summary>
        /// <value>
        /// The s mls fee.
        /// </value>
        public string sMLSFEE { get; set; }

        /// <summary>
        /// Gets or sets the c MLSFEETOT.
        /// </summary>
        /// <value>
        /// The c MLSFEETOT.
        /// </value>
        public double cMLSFEETOT { get; set; }

        /// <summary>
        /// Gets or sets the c mls fee amt.
        /// </summary>
        /// <value>
        /// The c mls fee amt.
        /// </value>
        public double cMLSFEEAMT { get; set; }

        /// <summary>
        /// Gets or sets the c mls fee per.
        /// </summary>
        /// <value>
        /// The c mls fee per.
        /// </value>
        public double cMLSFEEPER { get; set; }

        /// <summary>
        /// Gets or sets the n intertype.
        /// </summary>
        /// <value>
        /// The n intertype.
        /// </value>
        public int nINTERTYPE { get; set; }

        /// <summary>
        /// Gets or sets the n interdayyr.
        /// </summary>
        /// <value>
        /// The n interdayyr.
        /// </value>
        public int nINTERDAYYR { get; set; }

        /// <summary>
        /// Gets or sets the d interfmdat.
        /// </summary>
        /// <value>
        /// The d interfmdat.
        /// </value>
        public string dINTERFMDAT { get; set; }

        /// <summary>
        /// Gets or sets the d intertodat.
        /// </summary>
        /// <value>
        /// The d intertodat.
        /// </value>
        public string dINTERTODAT { get; set; }

        /// <summary>
        /// Gets or sets the c interperdy.
        /// </summary>
        /// <value>
        /// The c interperdy.
        /// </value>
        public double cINTERPERDY { get; set; }

        /// <summary>
        /// Gets or sets the c int interst.
        /// </summary>
        /// <value>
        /// The c int interst.
        /// </value>
        public double cINTINTERST { get; set; }

        /// <summary>
        /// Gets or sets the c cushion amt.
        /// </summary>
        /// <value>
        /// The c cushion amt.
        /// </value>
        public double cCUSHIONAMT { get; set; }

        /// <summary>
        /// Gets or sets the m lend insure.
        /// </summary>
        /// <value>
        /// The m lend insure.
        /// </value>
        public string mLENDINSURE { get; set; }

        /// <summary>
        /// Gets or sets the m lend attmnt.
        /// </summary>
        /// <value>
        /// The m lend attmnt.
        /// </value>
        public string mLENDATTMNT { get; set; }

        /// <summary>
        /// Gets or sets the m title vest.
        /// </summary>
        /// <value>
        /// The m title vest.
        /// </value>
        public string mTITLEVEST { get; set; }

        /// <summary>
        /// Gets or sets the type of the n estate.
        /// </summary>
        /// <value>
        /// The type of the n estate.
        /// </value>
        public int nTypeEstate { get; set; }

        /// <summary>
        /// Gets or sets the s lender coverage equals loan amount.
        /// </summary>
        /// <value>
        /// The s lender coverage equals loan amount.
        /// </value>
        public string sLenderCoverageEqualsLoanAmount { get; set; }

        /// <summary>
        /// Gets or sets the s owners coverage equals sales price.
        /// </summary>
        /// <value>
        /// The s owners coverage equals sales price.
        /// </value>
        public string sOwnersCoverageEqualsSalesPrice { get; set; }

        /// <summary>
        /// Gets or sets the s basefile.
        /// </summary>
        /// <value>
        /// The s basefile.
        /// </value>
        public string sBASEFILE { get; set; }

        /// <summary>
        /// Gets or sets the s prevfileno.
        /// </summary>
        /// <value>
        /// The s prevfileno.
        /// </value>
        public string sPREVFILENO { get; set; }

        /// <summary>
        /// Gets or sets the s setlchrgs.
        /// </summary>
        /// <value>
        /// The s setlchrgs.
        /// </value>
        public string sSETLCHRGS { get; set; }

        /// <summary>
        /// Gets or sets the s filelocked.
        /// </summary>
        /// <value>
        /// The s filelocked.
        /// </value>
        public string sFILELOCKED { get; set; }

        /// <summary>
        /// Gets or sets the m b sign hud.
        /// </summary>
        /// <value>
        /// The m b sign hud.
        /// </value>
        public string mBSignHUD { get; set; }

        /// <summary>
        /// Gets or sets the m s sign hud.
        /// </summary>
        /// <value>
        /// The m s sign hud.
        /// </value>
        public string mSSignHUD { get; set; }

        /// <summary>
        /// Gets or sets the d ORDBACKDAT.
        /// </summary>
        /// <value>
        /// The d ORDBACKDAT.
        /// </value>
        public string dORDBACKDAT { get; set; }

        /// <summary>
        /// Gets or sets the n ORDBACKTIM.
        /// </summary>
        /// <value>
        /// The n ORDBACKTIM.
        /// </value>
        public int nORDBACKTIM { get; set; }

        /// <summary>
        /// Gets or sets the d DISBURSEDT.
        /// </summary>
        /// <value>
        /// The d DISBURSEDT.
        /// </value>
        public string dDISBURSEDT { get; set; }

        /// <summary>
        /// Gets or sets a value indicating whether [b reverse mortgage].
        /// </summary>
        /// <value>
        ///   <c>true</c> if [b reverse mortgage]; otherwise, <c>false</c>.
        /// </value>
        public bool bReverseMortgage { get; set; }

        /// <summary>
        /// Gets or sets the c reverse mortgage transfer CHGS.
        /// </summary>
        /// <value>
        /// The c reverse mortgage transfer CHGS.
        /// </value>
        public double cReverseMortgageTransferChgs { get; set; }

        /// <summary>
        /// Gets or sets the c techfee.
        /// </summary>
        /// <value>
        /// The c techfee.
        /// </value>
        public double cTECHFEE { get; set; }

        /// <summary>
        /// Gets or sets the n techapply.
        /// </summary>
        /// <value>
        /// The n techapply.
        /// </value>
        public int nTECHAPPLY { get; set; }

        /// <summary>
        /// Gets or sets the n usenewhud.
        /// </summary>
        /// <value>
        /// The n usenewhud.
        /// </value>
        public int nUSENEWHUD { get; set; }
        /// <summary>
        /// Gets or sets the s cplname.
        /// </summary>
        /// <value>
        /// The s cplname.
        /// </value>
        public string sCPLNAME { get; set; }

        /// <summary>
        /// Gets or sets the s cplstret1.
        /// </summary>
        /// <value>
        /// The s cplstret1.
        /// </value>
        public string sCPLSTRET1 { get; set; }

        /// <summary>
        /// Gets or sets the s cplstret2.
        /// </summary>
        /// <value>
        /// The s cplstret2.
        /// </value>
        public string sCPLSTRET2 { get; set; }

        /// <summary>
        /// Gets or sets the s cplcity.
        /// </summary>
        /// <value>
        /// The s cplcity.
        /// </value>
        public string sCPLCITY { get; set; }

        /// <summary>
        /// Gets or sets the state of the s cpl.
        /// </summary>
        /// <value>
        /// The state of the s cpl.
        /// </value>
        public string sCPLSTATE { get; set; }

        /// <summary>
        /// Gets or sets the s cplzip.
        /// </summary>
        /// <value>
        /// The s cplzip.
        /// </value>
        public string sCPLZIP { get; set; }
        /// <summary>
        /// Gets or sets the s is updated.
        /// </summary>
        /// <value>
        /// The s is updated.
        /// </value>
        public string sISUPDATED { get; set; }

        /// <summary>
        /// Gets or sets the s integrated.
        /// </summary>
        /// <value>
        /// The s integrated.
        /// </value>
        public string sINTEGRATED { get; set; }

        /// <summary>
        /// Gets or sets the c discpoints.
        /// </summary>
        /// <value>
        /// The c discpoints.
        /// </value>
        public double cDISCPOINTS { get; set; }

        /// <summary>
        /// Gets or sets the c apprsprop.
        /// </summary>
        /// <value>
        /// The c apprsprop.
        /// </value>
        public double cAPPRSPROP { get; set; }

        /// <summary>
        /// Gets or sets the s flipcash.
        /// </summary>
        /// <value>
        /// The s flipcash.
        /// </value>
        public string sFLIPCASH { get; set; }
        #endregion Public properties
    }
}
