/*
 * Describes one party record for COM as a flat set of read-write properties with no methods.
 * IPropertyAddressResponse uses these records as its Sellers array, for example. The first region
 * mirrors fields named after a loan record and is almost all strings. nBSORDER and nBSSENDNOTICE
 * are ints, and nBSFOREIGN is a short. The second region carries values used while the application
 * runs: an intermediary file name, a managed Stream and a StringArray of prefixes.
 */
using System;
using System.Runtime.InteropServices;
using System.IO;

namespace CALMENO.COM.Model.Interface
{
    [Guid("646628ba-1809-4bb7-ab65-f8a1dfcac522")]
    [ComVisible(true)]
    public interface IBsInfo
    {
        #region GAIN Fields GAIN.Loan
        string sBSFILENO { get; set; }
        string sBSFLAG { get; set; }
        int nBSORDER { get; set; }
        string sBSTYPE { get; set; }
        string sBSPREFIX { get; set; }
        string sBSNAME { get; set; }
        string sBSJOINING { get; set; }
        string sBSATTACH { get; set; }
        string sBSSTREET { get; set; }
        string sBSCITY { get; set; }
        string sBSSTATE { get; set; }
        string sBSZIP { get; set; }
        string sBSLASTNAME { get; set; }
        string sBSSOUNDEX { get; set; }
        string sBSSSNTAXID { get; set; }
        string sBSVETERAN { get; set; }
        string sBSUSEINFORMANT { get; set; }
        string sBSACCESSCODE { get; set; }
        string sBSPASSWORD { get; set; }
        int nBSSENDNOTICE { get; set; }
        string sBSFIRST { get; set; }
        string sBSMIDDLE { get; set; }
        string sBSSUFFIX { get; set; }
        string sBSEMAIL1 { get; set; }
        string sBSEMAIL2 { get; set; }
        string sBSEMAIL3 { get; set; }
        string sBSPHONE1 { get; set; }
        string sBSPHONE2 { get; set; }
        string sBSPHONE3 { get; set; }
        string sBSPHONE1EX { get; set; }
        string sBSPHONE2EX { get; set; }
        string sBSPHONE3EX { get; set; }
        string sBSPHONE1TY { get; set; }
        string sBSPHONE2TY { get; set; }
        string sBSPHONE3TY { get; set; }
        string mBSSIGNHUD { get; set; }
        /// <summary>
        /// A short, so COM sees a 16-bit integer (VT_I2) rather than the 32-bit int used by the
        /// other two numeric fields.
        /// </summary>
        short nBSFOREIGN { get; set; }
        string sBSGUID { get; set; }
        #endregion

        #region application fields for system operation
        string sIntermediaryFileName { get; set; }
        /// <summary>
        /// The only member typed as a managed Stream object rather than a string, number or array
        /// class, so it needs System.IO and a caller that can use a .NET stream.
        /// </summary>
        System.IO.Stream oTxtStream { get; set; }
        StringArray sPrefixes { get; set; }
        #endregion
    }
}
