using System;
using CALMENO.COM.Model.Interface;
using System.EnterpriseServices;
using System.Runtime.InteropServices;
using System.IO;

namespace CALMENO.COM.Model
{
    /// <summary>
    /// BsInfoClass.
    /// </summary>
    [Guid("2ac971f4-2395-4312-8ee1-5cf5e2f16857")]
    [ComVisible(true)]
    [ClassInterface(ClassInterfaceType.None)]
    public class BsInfo : ServicedComponent, IBsInfo
    {

        #region Constructor
        /// <summary>
        /// Initializes a new instance of the <see cref="BsInfo" /> class.
        /// </summary>
        public BsInfo()
        {
            // sPrefixes is created here so COM clients find an object rather than null on a new
            // instance. The other reference properties of this class, such as oTxtStream and the
            // strings, start as null.
            sPrefixes = new StringArray();
        }
        #endregion Constructor

        #region Public properties
        /// <summary>
        /// Gets or sets the s bsfileno.
        /// </summary>
        /// <value>
        /// The s bsfileno.
        /// </value>
        public string sBSFILENO { get; set; }

        /// <summary>
        /// Gets or sets the s bsflag.
        /// </summary>
        /// <value>
        /// The s bsflag.
        /// </value>
        public string sBSFLAG { get; set; }

        /// <summary>
        /// Gets or sets the n bsorder.
        /// </summary>
        /// <value>
        /// The n bsorder.
        /// </value>
        public int nBSORDER { get; set; }

        /// <summary>
        /// Gets or sets the s bstype.
        /// </summary>
        /// <value>
        /// The s bstype.
        /// </value>
        public string sBSTYPE { get; set; }

        /// <summary>
        /// Gets or sets the s bsprefix.
        /// </summary>
        /// <value>
        /// The s bsprefix.
        /// </value>
        public string sBSPREFIX { get; set; }

        /// <summary>
        /// Gets or sets the s bsname.
        /// </summary>
        /// <value>
        /// The s bsname.
        /// </value>
        public string sBSNAME { get; set; }

        /// <summary>
        /// Gets or sets the s bsjoining.
        /// </summary>
        /// <value>
        /// The s bsjoining.
        /// </value>
        public string sBSJOINING { get; set; }

        /// <summary>
        /// Gets or sets the s bsattach.
        /// </summary>
        /// <value>
        /// The s bsattach.
        /// </value>
        public string sBSATTACH { get; set; }

        /// <summary>
        /// Gets or sets the s bsstreet.
        /// </summary>
        /// <value>
        /// The s bsstreet.
        /// </value>
        public string sBSSTREET { get; set; }

        /// <summary>
        /// Gets or sets the city of the s bs.
        /// </summary>
        /// <value>
        /// The city of the s bs.
        /// </value>
        public string sBSCITY { get; set; }

        /// <summary>
        /// Gets or sets the s bsstate.
        /// </summary>
        /// <value>
        /// The s bsstate.
        /// </value>
        public string sBSSTATE { get; set; }

        /// <summary>
        /// Gets or sets the s bszip.
        /// </summary>
        /// <value>
        /// The s bszip.
        /// </value>
        public string sBSZIP { get; set; }

        /// <summary>
        /// Gets or sets the s bslastname.
        /// </summary>
        /// <value>
        /// The s bslastname.
        /// </value>
        public string sBSLASTNAME { get; set; }

        /// <summary>
        /// Gets or sets the s bssoundex.
        /// </summary>
        /// <value>
        /// The s bssoundex.
        /// </value>
        public string sBSSOUNDEX { get; set; }

        /// <summary>
        /// Gets or sets the s bsssntaxid.
        /// </summary>
        /// <value>
        /// The s bsssntaxid.
        /// </value>
        public string sBSSSNTAXID { get; set; }

        /// <summary>
        /// Gets or sets the s bsveteran.
        /// </summary>
        /// <value>
        /// The s bsveteran.
        /// </value>
        public string sBSVETERAN { get; set; }

        /// <summary>
        /// Gets or sets the s bsus einformant.
        /// </summary>
        /// <value>
        /// The s bsus einformant.
        /// </value>
        public string sBSUSEINFORMANT { get; set; }

        /// <summary>
        /// Gets or sets the s bsaccess code.
        /// </summary>
        /// <value>
        /// The s bsaccess code.
        /// </value>
        public string sBSACCESSCODE { get; set; }

        /// <summary>
        /// Gets or sets the s bspassword.
        /// </summary>
        /// <value>
        /// The s bspassword.
        /// </value>
        public string sBSPASSWORD { get; set; }

        /// <summary>
        /// Gets or sets the n bssendnotice.
        /// </summary>
        /// <value>
        /// The n bssendnotice.
        /// </value>
        public int nBSSENDNOTICE { get; set; }

        /// <summary>
        /// Gets or sets the s bsfirst.
        /// </summary>
        /// <value>
        /// The s bsfirst.
        /// </value>
        public string sBSFIRST { get; set; }

        /// <summary>
        /// Gets or sets the s bsmiddle.
        /// </summary>
        /// <value>
        /// The s bsmiddle.
        /// </value>
        public string sBSMIDDLE { get; set; }

        /// <summary>
        /// Gets or sets the s bssuffix.
        /// </summary>
        /// <value>
        /// The s bssuffix.
        /// </value>
        public string sBSSUFFIX { get; set; }

        /// <summary>
        /// Gets or sets the s bsemail1.
        /// </summary>
        /// <value>
        /// The s bsemail1.
        /// </value>
        public string sBSEMAIL1 { get; set; }

        /// <summary>
        /// Gets or sets the s bsemail2.
        /// </summary>
        /// <value>
        /// The s bsemail2.
        /// </value>
        public string sBSEMAIL2 { get; set; }

        /// <summary>
        /// Gets or sets the s bsemail3.
        /// </summary>
        /// <value>
        /// The s bsemail3.
        /// </value>
        public string sBSEMAIL3 { get; set; }

        /// <summary>
        /// Gets or sets the s bsphone1.
        /// </summary>
        /// <value>
        /// The s bsphone1.
        /// </value>
        public string sBSPHONE1 { get; set; }

        /// <summary>
        /// Gets or sets the s bsphone2.
        /// </summary>
        /// <value>
        /// The s bsphone2.
        /// </value>
        public string sBSPHONE2 { get; set; }

        /// <summary>
        /// Gets or sets the s bsphone3.
        /// </summary>
        /// <value>
        /// The s bsphone3.
        /// </value>
        public string sBSPHONE3 { get; set; }

        /// <summary>
        /// Gets or sets the s bsphone1ex.
        /// </summary>
        /// <value>
        /// The s bsphone1ex.
        /// </value>
        public string sBSPHONE1EX { get; set; }

        /// <summary>
        /// Gets or sets the s bsphone2ex.
        /// </summary>
        /// <value>
        /// The s bsphone2ex.
        /// </value>
        public string sBSPHONE2EX { get; set; }

        /// <summary>
        /// Gets or sets the s bsphone3ex.
        /// </summary>
        /// <value>
        /// The s bsphone3ex.
        /// </value>
        public string sBSPHONE3EX { get; set; }

        /// <summary>
        /// Gets or sets the s bsphone1ty.
        /// </summary>
        /// <value>
        /// The s bsphone1ty.
        /// </value>
        public string sBSPHONE1TY { get; set; }

        /// <summary>
        /// Gets or sets the s bsphone2ty.
        /// </summary>
        /// <value>
        /// The s bsphone2ty.
        /// </value>
        public string sBSPHONE2TY { get; set; }

        /// <summary>
        /// Gets or sets the s bsphone3ty.
        /// </summary>
        /// <value>
        /// The s bsphone3ty.
        /// </value>
        public string sBSPHONE3TY { get; set; }

        /// <summary>
        /// Gets or sets the m bssign hud.
        /// </summary>
        /// <value>
        /// The m bssign hud.
        /// </value>
        public string mBSSIGNHUD { get; set; }

        /// <summary>
        /// Gets or sets the n bsforeign.
        /// </summary>
        /// <value>
        /// The n bsforeign.
        /// </value>
        public short nBSFOREIGN { get; set; }


        /// <summary>
        /// Gets or sets the s bsguid.
        /// </summary>
        /// <value>
        /// The s bsguid.
        /// </value>
        public string sBSGUID { get; set; }

        /// <summary>
        /// Gets or sets the name of the s intermediary file.
        /// </summary>
        /// <value>
        /// The name of the s intermediary file.
        /// </value>
        public string sIntermediaryFileName { get; set; }

        /// <summary>
        /// Gets or sets the o TXT stream.
        /// </summary>
        /// <value>
        /// The o TXT stream.
        /// </value>
        public Stream oTxtStream { get; set; }

        /// <summary>
        /// Gets or sets the s prefixes.
        /// </summary>
        /// <value>
        /// The s prefixes.
        /// </value>
        public StringArray sPrefixes { get; set; }
        #endregion Public properties

    }
}
