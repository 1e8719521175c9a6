/*
 * Reads, locks, unlocks and updates master file records through a data-access object, and formats
 * or resets the parties and defaults held on one shared record. Each storage method builds a fresh
 * CcMasterDAL from the stored data path and engine, and only when HelperBLL.SaveToDBF is set;
 * otherwise it returns false or null, or leaves its ref arguments untouched. The address, name and
 * initialize methods do not take a record: they read and write the static ccMaster, so a caller
 * must assign it (for example from GetRecord) before calling them, or they throw
 * NullReferenceException. Initialize_Field_Values_CCMASTER resets the whole shared record by
 * setting its top-level fields and then calling each party-section initializer. Two static helpers
 * work on a record passed in instead of the shared one.
 */
using CALMENO.DAL.DBF;
using CALMENO.DAL.EDMX;
using CALMENO.DAL.EDMX.Models;
using System;

namespace CALMENO.BLL
{
    /// <summary>
    /// Every instance shares the one static ccMaster, so formatting or resetting through any
    /// instance affects what all the others see.
    /// </summary>
    public class CCMasterBLL
    {
        #region Declaration

        /// <summary>
        /// Storage engine handed to each CcMasterDAL this class creates; kept unchanged for the
        /// instance's lifetime.
        /// </summary>
        DbRoutines _dbEngine;
        /// <summary>
        /// The record that every non-static formatting and initialize method reads or overwrites.
        /// Nothing in this class assigns it, so it stays null until outside code sets it.
        /// </summary>
        public static CCMasterExt ccMaster;

        public const short cashSaleTxCode = 3;      // cash sale

        /// <summary>
        /// Location passed to each new CcMasterDAL along with the engine.
        /// </summary>
        private string _dataPath = string.Empty;
        /// <summary>
        /// Read once from HelperBLL.ClientID when the object is built; later changes to that value
        /// are not seen by this instance.
        /// </summary>
        private int _ClientID;

        #endregion

        #region Constructor

        public CCMasterBLL(string dataPath, DbRoutines dbEngine)
        {
            _dbEngine = dbEngine;
            _dataPath = dataPath;

            _ClientID = HelperBLL.ClientID;
        }

        #endregion

        /// <summary>
        /// Asks the data layer to lock the record for fileNo and passes its answer back. With
        /// SaveToDBF off no storage is touched and the result is false, so callers cannot tell
        /// "flag off" from "lock refused".
        /// </summary>
        public bool LockRecord(string fileNo)
        {
            if (HelperBLL.SaveToDBF)
            {
                // A new data-access object per call means this class keeps no DAL state between
                // calls; any lock state lives in the data layer.
                CcMasterDAL recCCMaster = new CcMasterDAL(_dataPath, _dbEngine);
                return recCCMaster.LockRecord(fileNo);
            }

            return false;
        }

        /// <summary>
        /// Returns false when SaveToDBF is off, which reads the same as "not locked".
        /// </summary>
        public bool IsRecordLocked(string fileNo)
        {
            if (HelperBLL.SaveToDBF)
            {
                CcMasterDAL recCCMaster = new CcMasterDAL(_dataPath, _dbEngine);
                return recCCMaster.IsRecordLocked(fileNo);
            }

            return false;
        }

        /// <summary>
        /// Releases the lock on fileno through the data layer without writing; false when SaveToDBF
        /// is off.
        /// </summary>
        public bool UnlockWithoutSaving(string fileno)
        {
            if (HelperBLL.SaveToDBF)
            {
                CcMasterDAL recCCMaster = new CcMasterDAL(_dataPath, _dbEngine);
                return recCCMaster.UnlockWithoutSaving(fileno);
            }

            return false;
        }

        /// <summary>
        /// Returns the loaded record, or null when SaveToDBF is off. The result is not stored in
        /// ccMaster; callers that want the formatting methods to use it must assign it themselves.
        /// </summary>
        public CCMasterExt GetRecord(string FileNo)
        {
            CCMasterExt returnValue = null;
            if (HelperBLL.SaveToDBF)
            {
                CcMasterDAL recCCMaster = new CcMasterDAL(_dataPath, _dbEngine);
                returnValue = recCCMaster.GetRecord(FileNo);
            }

            return returnValue;
        }

        /// <summary>
        /// Fills the type, length and decimal-count outputs for one property from the data layer.
        /// When SaveToDBF is off the three ref values keep whatever the caller passed in, so
        /// callers should preset them.
        /// </summary>
        public void GetFieldProperties(string propertyName, ref string fieldType, ref int fieldLength, ref int fieldDecimals)
        {
            if (HelperBLL.SaveToDBF)
            {
                CcMasterDAL recCCMaster = new CcMasterDAL(_dataPath, _dbEngine);
                recCCMaster.GetFieldProperties(propertyName, ref fieldType, ref fieldLength, ref fieldDecimals);
            }
        }

        /// <summary>
        /// Lets the data layer check Code and write any message into Msg; with SaveToDBF off Msg is
        /// left as passed.
        /// </summary>
        public void CheckCustCodeLendCodeSearchCode(string Code, ref string Msg)
        {
            if (HelperBLL.SaveToDBF)
            {
                CcMasterDAL recCCMaster = new CcMasterDAL(_dataPath, _dbEngine);
                recCCMaster.CheckCustCodeLendCodeSearchCode(Code, ref Msg);
            }
        }

        //MultiLine Address
        public void GetInvestorAddrCityState(ref string cardAddress, ref string cardCityState)
        {
            string line2 = null;

            cardAddress = ccMaster.INVTSTRET1;
            line2 = ccMaster.INVTSTRET2;

            // A whitespace-only second street line is dropped rather than producing an empty
            // trailing line.
            if (!string.IsNullOrWhiteSpace(line2))
            {
                if (!string.IsNullOrWhiteSpace(cardAddress))
                    cardAddress += Environment.NewLine;

                cardAddress += line2;
            }

            // The ", " separator follows the city only when the city is non-blank, so "Reno",
            // "NV", "89501" gives "Reno, NV  89501" and a blank city gives "NV  89501".
            cardCityState = ccMaster.INVTCITY; 
            if (!string.IsNullOrWhiteSpace(cardCityState))
                cardCityState += ", ";

            // String concatenation treats null as empty, so null state and zip still yield a
            // two-space string; that whitespace-only value is what the multi-line builders test
            // and skip.
            cardCityState += ccMaster.INVTSTATE + "  " + ccMaster.INVTZIP;
        }

        /// <summary>
        /// Sets the name from INVTNAME and joins the address and city/state parts with a newline
        /// that is always inserted, even when either part is empty.
        /// </summary>
        public void GetInvestorNameAddressX(ref string cardName, ref string cardAddressCityStateZIP)
        {
            string cardAddress = null;
            string cardCityState = null;
            cardName = ccMaster.INVTNAME;

            GetInvestorAddrCityState(ref cardAddress, ref cardCityState);

            cardAddressCityStateZIP = cardAddress + Environment.NewLine + cardCityState;
        }

        /// <summary>
        /// Same two-line layout as the investor version, taken from the lender street, city, state
        /// and zip fields of ccMaster.
        /// </summary>
        public void GetLenderAddrCityState(ref string cardAddress, ref string cardCityState)
        {
            string line2 = null;

            cardAddress = ccMaster.LENDSTRET1;
            line2 = ccMaster.LENDSTRET2;

            if (!string.IsNullOrWhiteSpace(line2))
            {
                if (!string.IsNullOrWhiteSpace(cardAddress))
                    cardAddress += Environment.NewLine;

                cardAddress += line2;
            }

            cardCityState = ccMaster.LENDCITY;
            if (!string.IsNullOrWhiteSpace(cardCityState))
                cardCityState += ", ";

            cardCityState += ccMaster.LENDSTATE + "  " + ccMaster.LENDZIP;
        }

        /// <summary>
        /// Same two-line layout, taken from the customer fields of ccMaster.
        /// </summary>
        public void GetCustomerAddrCityState(ref string cardAddress, ref string cardCityState)
        {
            string line2 = null;

            cardAddress = ccMaster.CUSTSTRET1;
            line2 = ccMaster.CUSTSTRET2;

            if (!string.IsNullOrWhiteSpace(line2))
            {
                if (!string.IsNullOrWhiteSpace(cardAddress))
                    cardAddress += Environment.NewLine;

                cardAddress += line2;
            }

            cardCityState = ccMaster.CUSTCITY;
            if (!string.IsNullOrWhiteSpace(cardCityState))
                cardCityState += ", ";

            cardCityState += ccMaster.CUSTSTATE + "  " + ccMaster.CUSTZIP;
        }

        /// <summary>
        /// Lender counterpart of GetInvestorNameAddressX: name from LENDNAME, and the address and
        /// city/state joined with one unconditional newline.
        /// </summary>
        public void GetLenderNameAddressX(ref string cardName, ref string cardAddressCityStateZIP)
        {
            string cardAddress = null;
            string cardCityState = null;
            cardName = ccMaster.LENDNAME;

            GetLenderAddrCityState(ref cardAddress, ref cardCityState);

            cardAddressCityStateZIP = cardAddress + Environment.NewLine + cardCityState;
        }

        /// <summary>
        /// Writes entItem under FileNo through the data layer, which takes the record first and the
        /// file number second. Returns false when SaveToDBF is off. It saves only what is passed,
        /// so pass ccMaster explicitly to persist the shared record.
        /// </summary>
        public bool UpdateRecord(string FileNo, CCMasterExt entItem)
        {
            if (HelperBLL.SaveToDBF)
            {
                CcMasterDAL recCCMaster = new CcMasterDAL(_dataPath, _dbEngine);
                return recCCMaster.UpdateRecord(entItem, FileNo);
            }

            return false;
        }

        /// <summary>
        /// Clears the customer section of the given record, including the agent fields stored
        /// alongside it. AGNTREMIT is set to true, not false, as its reset value. This field list
        /// matches the instance version below, so both must be kept in step when fields are added.
        /// </summary>
        public static void InitializeFileCustomer(CCMasterExt ccm)
        {
            ccm.CUSTNAME = string.Empty;
            ccm.CUSTSTRET1 = string.Empty;
            ccm.CUSTSTRET2 = string.Empty;
            ccm.CUSTCITY = string.Empty;
            ccm.CUSTSTATE = string.Empty;
            ccm.CUSTZIP = string.Empty;
            ccm.CUSTPHONE1 = string.Empty;
            ccm.CUSTPHEXT1 = string.Empty;
            ccm.CUSTPHONE2 = string.Empty;
            ccm.CUSTPHEXT2 = string.Empty;
            ccm.CUSTFAX = string.Empty;
            ccm.CUSTCONTCT = string.Empty;
            ccm.CUSTEMAIL = string.Empty;
            ccm.CUT2STRET1 = string.Empty;
            ccm.CUT2STRET2 = string.Empty;
            ccm.CUT2CITY = string.Empty;
            ccm.CUT2STATE = string.Empty;
            ccm.CUT2ZIP = string.Empty;
            ccm.AGNTSEARCH = 0.0m;
            ccm.AGNTREMIT = true;
            ccm.AGNTUWRATE = 0m;
            ccm.AGNTNUMBER = string.Empty;
        }

        /// <summary>
        /// Same reset as the static overload but applied to the shared ccMaster. CUSTCODE is not
        /// among these fields; the full reset clears it separately.
        /// </summary>
        public void InitializeFileCustomer()
        {
            ccMaster.CUSTNAME = string.Empty;
            ccMaster.CUSTSTRET1 = string.Empty;
            ccMaster.CUSTSTRET2 = string.Empty;
            ccMaster.CUSTCITY = string.Empty;
            ccMaster.CUSTSTATE = string.Empty;
            ccMaster.CUSTZIP = string.Empty;
            ccMaster.CUSTPHONE1 = string.Empty;
            ccMaster.CUSTPHEXT1 = string.Empty;
            ccMaster.CUSTPHONE2 = string.Empty;
            ccMaster.CUSTPHEXT2 = string.Empty;
            ccMaster.CUSTFAX = string.Empty;
            ccMaster.CUSTCONTCT = string.Empty;
            ccMaster.CUSTEMAIL = string.Empty;
            ccMaster.CUT2STRET1 = string.Empty;
            ccMaster.CUT2STRET2 = string.Empty;
            ccMaster.CUT2CITY = string.Empty;
            ccMaster.CUT2STATE = string.Empty;
            ccMaster.CUT2ZIP = string.Empty;
            ccMaster.AGNTSEARCH = 0.0m;
            ccMaster.AGNTREMIT = true;
            ccMaster.AGNTUWRATE = 0m;
            ccMaster.AGNTNUMBER = string.Empty;
        }

        /// <summary>
        /// Clears the investor name, contact, phone and both address blocks on ccMaster. INVTRCODE
        /// is not touched here.
        /// </summary>
        public void InitializeFileInvestor()
        {
            ccMaster.INVTNAME = string.Empty;
            ccMaster.INVTSTRET1 = string.Empty;
            ccMaster.INVTSTRET2 = string.Empty;
            ccMaster.INVTCITY = string.Empty;
            ccMaster.INVTSTATE = string.Empty;
            ccMaster.INVTZIP = string.Empty;
            ccMaster.INVTPHONE1 = string.Empty;
            ccMaster.INVTPHEXT1 = string.Empty;
            ccMaster.INVTPHONE2 = string.Empty;
            ccMaster.INVTPHEXT2 = string.Empty;
            ccMaster.INVTFAX = string.Empty;
            ccMaster.INVTCONTCT = string.Empty;
            ccMaster.INVTEMAIL = string.Empty;
            ccMaster.INT2STRET1 = string.Empty;
            ccMaster.INT2STRET2 = string.Empty;
            ccMaster.INT2CITY = string.Empty;
            ccMaster.INT2STATE = string.Empty;
            ccMaster.INT2ZIP = string.Empty;
        }

        /// <summary>
        /// Clears the lender section of the given record: both address blocks, contacts, the
        /// numeric late and day fields (set to zero), LENDVACLS (false), and the CPL name and
        /// address. LENDCODE is left as it was, so a record cleared this way keeps its lender code.
        /// </summary>
        public static void InitializeLender(CCMasterExt ccm)
        {
            ccm.LENDNAME = string.Empty;
            ccm.LENDSTRET1 = string.Empty;
            ccm.LENDSTRET2 = string.Empty;
            ccm.LENDCITY = string.Empty;
            ccm.LENDSTATE = string.Empty;
            ccm.LENDZIP = string.Empty;
            ccm.LENDCOUNTY = string.Empty;
            ccm.LENDPHONE1 = string.Empty;
            ccm.LENDPHEXT1 = string.Empty;
            ccm.LENDPHONE2 = string.Empty;
            ccm.LENDPHEXT2 = string.Empty;
            ccm.LENDFAX = string.Empty;
            ccm.LENDCONTCT = string.Empty;
            ccm.LENDEMAIL = string.Empty;
            ccm.LND2STRET1 = string.Empty;
            ccm.LND2STRET2 = string.Empty;
            ccm.LND2CITY = string.Empty;
            ccm.LND2STATE = string.Empty;
            ccm.LND2ZIP = string.Empty;
            ccm.LND2COUNTY = string.Empty;
            ccm.LENDSHNAME = string.Empty;
            ccm.STATEOFINC = string.Empty;
            ccm.LENDPAYAT = string.Empty;
            ccm.LENDLATPCT = 0.0m;
            ccm.LENDLATDAY = 0.0m;
            ccm.LENDDAYINS = 0.0m;
            ccm.LENDVACLS = false;
            ccm.LENDATTACH = string.Empty;
            ccm.LENDTRUSTE = string.Empty;
            ccm.CPLNAME = string.Empty;
            ccm.CPLSTRET1 = string.Empty;
            ccm.CPLSTRET2 = string.Empty;
            ccm.CPLCITY = string.Empty;
            ccm.CPLSTATE = string.Empty;
            ccm.CPLZIP = string.Empty;
        }

        /// <summary>
        /// Instance twin of InitializeLender, applied to ccMaster with the same field list; changes
        /// to one list belong in the other as well.
        /// </summary>
        public void InitializeFileLender()
        {
            ccMaster.LENDNAME = string.Empty;
            ccMaster.LENDSTRET1 = string.Empty;
            ccMaster.LENDSTRET2 = string.Empty;
            ccMaster.LENDCITY = string.Empty;
            ccMaster.LENDSTATE = string.Empty;
            ccMaster.LENDZIP = string.Empty;
            ccMaster.LENDCOUNTY = string.Empty;
            ccMaster.LENDPHONE1 = string.Empty;
            ccMaster.LENDPHEXT1 = string.Empty;
            ccMaster.LENDPHONE2 = string.Empty;
            ccMaster.LENDPHEXT2 = string.Empty;
            ccMaster.LENDFAX = string.Empty;
            ccMaster.LENDCONTCT = string.Empty;
            ccMaster.LENDEMAIL = string.Empty;
            ccMaster.LND2STRET1 = string.Empty;
            ccMaster.LND2STRET2 = string.Empty;
            ccMaster.LND2CITY = string.Empty;
            ccMaster.LND2STATE = string.Empty;
            ccMaster.LND2ZIP = string.Empty;
            ccMaster.LND2COUNTY = string.Empty;
            ccMaster.LENDSHNAME = string.Empty;
            ccMaster.STATEOFINC = string.Empty;
            ccMaster.LENDPAYAT = string.Empty;
            ccMaster.LENDLATPCT = 0.0m;
            ccMaster.LENDLATDAY = 0.0m;
            ccMaster.LENDDAYINS = 0.0m;
            ccMaster.LENDVACLS = false;
            ccMaster.LENDATTACH = string.Empty;
            ccMaster.LENDTRUSTE = string.Empty;
            ccMaster.CPLNAME = string.Empty;
            ccMaster.CPLSTRET1 = string.Empty;
            ccMaster.CPLSTRET2 = string.Empty;
            ccMaster.CPLCITY = string.Empty;
            ccMaster.CPLSTATE = string.Empty;
            ccMaster.CPLZIP = string.Empty;
        }

        /// <summary>
        /// Index picks which realtor slot on ccMaster is cleared: 1 clears the REALTYCO1/RLT1/RL12
        /// fields, 2 clears the REALTYCO2/RLT2/RL22 fields. Any other value matches no case and
        /// leaves the record unchanged.
        /// </summary>
        public void InitializeFileRealtor(short Index)
        {
            switch (Index)
            {
                case 1:
                    {
                        ccMaster.REALTYCO1 = string.Empty;
                        ccMaster.REALTYAGT1 = string.Empty;
                        ccMaster.RLT1AGTCOD = string.Empty;
                        ccMaster.RLT1NAME = string.Empty;
                        ccMaster.RLT1STRET1 = string.Empty;
                        ccMaster.RLT1STRET2 = string.Empty;
                        ccMaster.RLT1CITY = string.Empty;
                        ccMaster.RLT1STATE = string.Empty;
                        ccMaster.RLT1ZIP = string.Empty;
                        ccMaster.RL12STRET1 = string.Empty;
                        ccMaster.RL12STRET2 = string.Empty;
                        ccMaster.RL12CITY = string.Empty;
                        ccMaster.RL12STATE = string.Empty;
                        ccMaster.RL12ZIP = string.Empty;
                        ccMaster.RLT1PHONE1 = string.Empty;
                        ccMaster.RLT1PHEXT1 = string.Empty;
                        ccMaster.RLT1PHONE2 = string.Empty;
                        ccMaster.RLT1PHEXT2 = string.Empty;
                        ccMaster.RLT1FAX = string.Empty;
                        ccMaster.RLT1CONTCT = string.Empty;
                        ccMaster.RLT1EMAIL = string.Empty;
                        ccMaster.RLT1AGTEML = string.Empty;
                        break;
                    }

                case 2:
                    {
                        ccMaster.REALTYCO2 = string.Empty;
                        ccMaster.REALTYAGT2 = string.Empty;
                        ccMaster.RLT2AGTCOD = string.Empty;
                        ccMaster.RLT2NAME = string.Empty;
                        ccMaster.RLT2STRET1 = string.Empty;
                        ccMaster.RLT2STRET2 = string.Empty;
                        ccMaster.RLT2CITY = string.Empty;
                        ccMaster.RLT2STATE = string.Empty;
                        ccMaster.RLT2ZIP = string.Empty;
                        ccMaster.RL22STRET1 = string.Empty;
                        ccMaster.RL22STRET2 = string.Empty;
                        ccMaster.RL22CITY = string.Empty;
                        ccMaster.RL22STATE = string.Empty;
                        ccMaster.RL22ZIP = string.Empty;
                        ccMaster.RLT2PHONE1 = string.Empty;
                        ccMaster.RLT2PHEXT1 = string.Empty;
                        ccMaster.RLT2PHONE2 = string.Empty;
                        ccMaster.RLT2PHEXT2 = string.Empty;
                        ccMaster.RLT2FAX = string.Empty;
                        ccMaster.RLT2CONTCT = string.Empty;
                        ccMaster.RLT2EMAIL = string.Empty;
                        ccMaster.RLT2AGTEML = string.Empty;
                        break;
                    }
            }
        }

        /// <summary>
        /// Clears the searcher name, contacts and both address blocks on ccMaster; SRCHCODE is not
        /// part of this set.
        /// </summary>
        public void InitializeFileSearcher()
        {
            ccMaster.SRCHNAME = string.Empty;
            ccMaster.SRCHSTRET1 = string.Empty;
            ccMaster.SRCHSTRET2 = string.Empty;
            ccMaster.SRCHCITY = string.Empty;
            ccMaster.SRCHSTATE = string.Empty;
            ccMaster.SRCHZIP = string.Empty;
            ccMaster.SRCHCOUNTY = string.Empty;
            ccMaster.SRCHPHONE1 = string.Empty;
            ccMaster.SRCHPHEXT1 = string.Empty;
            ccMaster.SRCHPHONE2 = string.Empty;
            ccMaster.SRCHPHEXT2 = string.Empty;
            ccMaster.SRCHFAX = string.Empty;
            ccMaster.SRCHCONTCT = string.Empty;
            ccMaster.SRCHEMAIL = string.Empty;
            ccMaster.SRH2STRET1 = string.Empty;
            ccMaster.SRH2STRET2 = string.Empty;
            ccMaster.SRH2CITY = string.Empty;
            ccMaster.SRH2STATE = string.Empty;
            ccMaster.SRH2ZIP = string.Empty;
            ccMaster.SRH2COUNTY = string.Empty;
        }

        public string LenderSingleLineAddress()
        {
            string addr = null;
            addr = ccMaster.LENDSTRET1;
            if (!string.IsNullOrWhiteSpace(ccMaster.LENDSTRET2))
            {
                addr += ", " + ccMaster.LENDSTRET2;
            }
            return addr;
        }

        /// <summary>
        /// Builds up to three lines: investor name, street block, then city/state/zip. Each later
        /// part is added only if non-blank, and gets a leading newline only when something is
        /// already in the result.
        /// </summary>
        public string MultiLineInvestorNameAddress()
        {
            string sAddress = null;
            string cardAddress = null;
            string cardCityState = null;

            GetInvestorAddrCityState(ref cardAddress, ref cardCityState);

            // Starting from the name, rather than an empty string, means the street block lands on
            // a second line whenever a name is present.
            sAddress = ccMaster.INVTNAME;

            if (!string.IsNullOrWhiteSpace(cardAddress))
            {
                // The separator check makes a part that turns out to be first appear without a
                // leading newline.
                if (sAddress != string.Empty)
                    sAddress += Environment.NewLine;

                sAddress += cardAddress;
            }

            // City/state text made only of the two joining spaces (no city, state or zip) counts
            // as blank here and is omitted.
            if (!string.IsNullOrWhiteSpace(cardCityState))
            {
                if (sAddress != string.Empty)
                    sAddress += Environment.NewLine;

                sAddress += cardCityState;
            }
            return sAddress;
        }

        /// <summary>
        /// Lender address without the name. Starting from string.Empty means the first non-blank
        /// part has no leading newline; if every part is blank the result is an empty string, not
        /// null.
        /// </summary>
        public string MultiLineLenderAddress()
        {
            string sAddress = null;
            string cardAddress = null;
            string cardCityState = null;

            GetLenderAddrCityState(ref cardAddress, ref cardCityState);
            sAddress = string.Empty;
            if (!string.IsNullOrWhiteSpace(cardAddress))
            {
                if (sAddress != string.Empty)
                    sAddress += Environment.NewLine;

                sAddress += cardAddress;
            }

            if (!string.IsNullOrWhiteSpace(cardCityState))
            {
                if (sAddress != string.Empty)
                    sAddress += Environment.NewLine;

                sAddress += cardCityState;
            }
            return sAddress;
        }

        /// <summary>
        /// Same layout as MultiLineInvestorNameAddress using LENDNAME and the lender address
        /// fields, e.g. "First Bank", "1 Main St", "Troy, NY  12180" become three lines.
        /// </summary>
        public string MultiLineLenderNameAddress()
        {
            string sAddress = null;
            string cardAddress = null;
            string cardCityState = null;

            GetLenderAddrCityState(ref cardAddress, ref cardCityState);

            sAddress = ccMaster.LENDNAME;

            if (!string.IsNullOrWhiteSpace(cardAddress))
            {
                if (sAddress != string.Empty)
                    sAddress += Environment.NewLine;

                sAddress += cardAddress;
            }

            if (!string.IsNullOrWhiteSpace(cardCityState))
            {
                if (sAddress != string.Empty)
                    sAddress += Environment.NewLine;

                sAddress += cardCityState;
            }
            return sAddress;
        }

        /// <summary>
        /// Customer name followed by the customer street and city/state/zip lines, each skipped
        /// when blank.
        /// </summary>
        public string MultiLineCustomerNameAddress()
        {
            string sAddress = null;
            string cardAddress = null;
            string cardCityState = null;

            GetCustomerAddrCityState(ref cardAddress, ref cardCityState);

            sAddress = ccMaster.CUSTNAME;

            if (!string.IsNullOrWhiteSpace(cardAddress))
            {
                if (sAddress != string.Empty)
                    sAddress += Environment.NewLine;

                sAddress += cardAddress;
            }

            if (!string.IsNullOrWhiteSpace(cardCityState))
            {
                if (sAddress != string.Empty)
                    sAddress += Environment.NewLine;

                sAddress += cardCityState;
            }
            return sAddress;
        }

        /// <summary>
        /// Customer address without the name; returns an empty string when street and city/state
        /// are both blank.
        /// </summary>
        public string MultiLineCustomerAddress()
        {
            string sAddress = null;
            string cardAddress = null;
            string cardCityState = null;

            GetCustomerAddrCityState(ref cardAddress, ref cardCityState);
            sAddress = string.Empty;
            if (!string.IsNullOrWhiteSpace(cardAddress))
            {
                if (sAddress != string.Empty)
                    sAddress += Environment.NewLine;

                sAddress += cardAddress;
            }

            if (!string.IsNullOrWhiteSpace(cardCityState))
            {
                if (sAddress != string.Empty)
                    sAddress += Environment.NewLine;

                sAddress += cardCityState;
            }
            return sAddress;
        }
        /// <summary>
        /// Resets the shared ccMaster to new-file values: text fields empty, amounts and counts
        /// zero, flags false, then each party section cleared by its helper. Only a few fields get
        /// other values: FILESTATUS "O", CLOSETYPE 2, INTERDAYYR 365, SETLCHRGS and (through the
        /// customer helper) AGNTREMIT true, and -1 in the four time and base fields.
        /// </summary>
        public void Initialize_Field_Values_CCMASTER()
        {
            // Holds -1, which is assigned to ORDBACKTIM and TOTCOMBASE below; the other two time
            // fields receive the literal -1 instead.
            int intFieldLength = -1;

            ccMaster.TRACKNAME = string.Empty;
            ccMaster.CBANKCODE = string.Empty;
            ccMaster.CUSTCODE = string.Empty;
            ccMaster.SETLAGENT = string.Empty;
            ccMaster.SETLSTREET = string.Empty;
            ccMaster.SETLCITYST = string.Empty;
            ccMaster.SETLPHONE = string.Empty;
            ccMaster.SETLCOUNTY = string.Empty;
            ccMaster.SETLSIGNER = string.Empty;
            ccMaster.BNAMES = string.Empty;
            ccMaster.BNAMESAKA = string.Empty;
            ccMaster.BPROACKNOW = string.Empty;
            ccMaster.SNAMES = string.Empty;
            ccMaster.SNAMESAKA = string.Empty;
            ccMaster.SPROACKNOW = string.Empty;
            // DateTime.MinValue is the reset value for every date field in this method.
            ccMaster.CLOSEDATE = DateTime.MinValue;
            ccMaster.CANCELEDDT = DateTime.MinValue;
            // LENDCODE, INVTRCODE, SRCHCODE and CUSTCODE are cleared here because the section
            // helpers called at the end do not clear them.
            ccMaster.LENDCODE = string.Empty;
            ccMaster.INVTRCODE = string.Empty;
            ccMaster.LOANNO = string.Empty;
            ccMaster.LOANAMOUNT = 0;
            ccMaster.SALESPRICE = 0.0m;
            ccMaster.ORDMADEDAT = DateTime.MinValue;
            ccMaster.ORDMADETIM = -1;
            ccMaster.DUEBACKDAT = DateTime.MinValue;
            ccMaster.DUEBACKTIM = -1;
            ccMaster.ORDBACKDAT = DateTime.MinValue;
            ccMaster.ORDBACKTIM = intFieldLength;
            ccMaster.FILESTATUS = "O";
            ccMaster.CLOSETYPE = 2;
            ccMaster.FHAVACASNO = string.Empty;
            ccMaster.REFINANCE = false;
            ccMaster.INSURED = false;
            ccMaster.DAYSELLER = false;
            ccMaster.TOINCLUSIV = false;
            ccMaster.ORDTAKENBY = 0;
            ccMaster.ORDMKTREP = 0;
            ccMaster.TITLEOPER = 0;
            ccMaster.CLOSEOFCR = string.Empty;
            ccMaster.CLOSEPREP = string.Empty;
            ccMaster.SITLEOPE = string.Empty;
            ccMaster.SORDTAKENB = string.Empty;
            ccMaster.SRDMKTRE = string.Empty;
            ccMaster.ASMPAMOUNT = 0.0m;
            ccMaster.EQTYAMOUNT = 0.0m;
            ccMaster.INTRATE = 0.0m;
            ccMaster.LOANYEARS = 0;
            ccMaster.LOANMONTHS = 0;
            ccMaster.PIINITIAL = 0.0m;
            ccMaster.PIADJMENT = 0.0m;
            ccMaster.b1031Exchange = false;
            ccMaster.bBuyerExchanger = false;
            ccMaster.bSellerExchanger = false;
            ccMaster.FSTPAYDATE = DateTime.MinValue;
            ccMaster.MATURDATE = DateTime.MinValue;
            ccMaster.RECSNDATE = DateTime.MinValue;
            ccMaster.INTBEGDATE = DateTime.MinValue;
            ccMaster.PAYSCHEDUL = 0;
            ccMaster.PMTADJMENT = 0.0m;
            ccMaster.TOTCOMBASE = intFieldLength;
            ccMaster.TOTCOMPCT = 0.0m;
            ccMaster.TOTCOMAMT = 0.0m;
            ccMaster.MLSFEE = false;
            ccMaster.MLSFEEAMT = 0.0m;
            ccMaster.MLSFEEPER = 0.0m;
            ccMaster.MLSFEETOT = 0.0m;
            ccMaster.INTERTYPE = 0;
            ccMaster.INTERDAYYR = 365;
            ccMaster.INTERFMDAT = DateTime.MinValue;
            ccMaster.INTERTODAT = DateTime.MinValue;
            ccMaster.INTERPERDY = 0.0m;
            ccMaster.INTINTERST = 0.0m;
            ccMaster.CUSHIONAMT = 0.0m;
            ccMaster.UWCODE = string.Empty;
            ccMaster.UWAREA = string.Empty;
            ccMaster.UWSTUSE = string.Empty;
            ccMaster.AGNTCODE = string.Empty;
            ccMaster.ORDEREDBY = string.Empty;
            ccMaster.ORDBYCODE = string.Empty;
            ccMaster.AGNTFILENO = string.Empty;
            ccMaster.LENDINSURE = string.Empty;
            ccMaster.LENDATTMNT = string.Empty;
            ccMaster.TITLEVEST = string.Empty;
            ccMaster.TYPEESTATE = 0;
            ccMaster.LNDCEQLOAN = false;
            ccMaster.OWNCEQSALE = false;
            ccMaster.BASEFILE = false;
            ccMaster.PREVFILENO = string.Empty;
            ccMaster.SRCHCODE = string.Empty;
            ccMaster.BNAMESJOIN = string.Empty;
            ccMaster.SNAMESJOIN = string.Empty;
            ccMaster.FILELOCKED = false;
            ccMaster.SETLCHRGS = true;
            ccMaster.ORDERCLASS = string.Empty;
            ccMaster.ORDERTYPE = string.Empty;
            ccMaster.CUSTCLASS = string.Empty;
            ccMaster.AGENTCODE = string.Empty;
            ccMaster.BATCHID = string.Empty;
            ccMaster.BSIGNHUD = string.Empty;
            ccMaster.SSIGNHUD = string.Empty;
            ccMaster.DISBURSEDT = DateTime.MinValue;
            ccMaster.REVERSEMTG = false;
            ccMaster.REVMTGAMT = 0.0m;
            ccMaster.USENEWHUD = 0;
            ccMaster.TECHFEE = 0.0m;
            ccMaster.TECHAPPLY = false;
            ccMaster.ISUPDATED = false;
            ccMaster.INTEGRATED = false;
            ccMaster.DISCPOINTS = 0.0m;
            ccMaster.APPRSPROP = 0.0m;
            ccMaster.FLIPCASH = false;

            // The section helpers run after the top-level fields. They clear disjoint field
            // groups, so their order does not change the outcome.
            InitializeFileLender();
            InitializeFileInvestor();
            InitializeFileSearcher();

            InitializeFileCustomer();

            // Both realtor slots are reset by calling the index-based helper once for each valid
            // index.
            InitializeFileRealtor(1);
            InitializeFileRealtor(2);
        }
        /// <summary>
        /// Copies a lender card into the given record's lender fields, with LENDCODE taken from
        /// MCARDCODE. It writes the same fields InitializeLender clears, plus LENDCODE. It is
        /// static and touches ccMaster only if that record is the one passed in.
        /// </summary>
        public static void SaveFileLender(CARD card, ref CCMasterExt ccm)
        {
            ccm.LENDNAME = card.CARDNAME;
            ccm.LENDCODE = card.MCARDCODE;
            ccm.LENDSTRET1 = card.CARDSTRET1;
            ccm.LENDSTRET2 = card.CARDSTRET2;
            ccm.LENDCITY = card.CARDCITY;
            ccm.LENDSTATE = card.CARDSTATE;
            ccm.LENDZIP = card.CARDZIP;
            ccm.LENDCOUNTY = card.CARDCOUNTY;
            ccm.LENDPHONE1 = card.CARDPHONE1;
            ccm.LENDPHEXT1 = card.CARDPHEXT1;
            ccm.LENDPHONE2 = card.CARDPHONE2;
            ccm.LENDPHEXT2 = card.CARDPHEXT2;
            ccm.LENDFAX = card.CARDFAX;
            ccm.LENDEMAIL = card.CARDEMAIL;
            ccm.LENDCONTCT = card.CARDCONTCT;
            ccm.LND2STRET1 = card.CRD2STRET1;
            ccm.LND2STRET2 = card.CRD2STRET2;
            ccm.LND2CITY = card.CRD2CITY;
            ccm.LND2STATE = card.CRD2STATE;
            ccm.LND2ZIP = card.CRD2ZIP;
            ccm.LND2COUNTY = card.CRD2COUNTY;
            ccm.LENDSHNAME = card.LENDSHNAME;
            ccm.STATEOFINC = card.STATEOFINC;
            ccm.LENDPAYAT = card.LENDPAYAT;
            ccm.LENDLATPCT = card.LENDLATPCT;
            // The two day-count values are cast explicitly to decimal? before being assigned to
            // the record.
            ccm.LENDLATDAY = (decimal?)card.LENDLATDAY;
            ccm.LENDDAYINS = (decimal?)card.LENDDAYINS;
            ccm.LENDVACLS = card.LENDVACLS;
            ccm.LENDATTACH = card.LENDATTACH;
            ccm.LENDTRUSTE = card.LENDTRUSTE;
            ccm.CPLNAME = card.CPLNAME;
            ccm.CPLSTRET1 = card.CPLSTRET1;
            ccm.CPLSTRET2 = card.CPLSTRET2;
            ccm.CPLCITY = card.CPLCITY;
            ccm.CPLSTATE = card.CPLSTATE;
            ccm.CPLZIP = card.CPLZIP;
        }

    }
}
