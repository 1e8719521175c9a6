/*
 * Holds one TAXLOCATE row as a plain data object with only auto-properties. The using System line
 * is needed for the DateTime? type of TAXMILDATE.
 */
using System;
using System.Data.Entity;

namespace CALMENO.DAL.EDMX
{
    #region Model
    /// <summary>
    /// Model for table 'TAXLOCATE'
    /// </summary>
	public class TAXLOCATE
	{
        #region Properties

        public int TaxLocateID { get; set; }

        public int ClientID { get; set; }

        public int TAXANAMEID { get; set; }

        public string TAXASRCHST { get; set; }

        public string TAXAPAYABL { get; set; }

        public string TAXASTRET1 { get; set; }

        public string TAXASTRET2 { get; set; }

        public string TAXACITY { get; set; }

        public string TAXASTATE { get; set; }

        public string TAXAZIP { get; set; }

        public string TAXACOUNTY { get; set; }

        public string TAXAPHONE { get; set; }

        public string TAXACONTCT { get; set; }

        public string TAXAMISC { get; set; }

        public int? TAXAIDNO { get; set; }

        /// <summary>
        /// TAXMILRATE, TAXMILDATE and TAXMILEXMP are each nullable, so any one of them may be unset
        /// while the others hold values.
        /// </summary>
        public decimal? TAXMILRATE { get; set; }

        public DateTime? TAXMILDATE { get; set; }

        public decimal? TAXMILEXMP { get; set; }

        /// <summary>
        /// Same name and type as TAXNAME.TAXSRCHCD, but no navigation property links the two
        /// classes, so any match between them must be written as an explicit join.
        /// </summary>
        public string TAXSRCHCD { get; set; }

        #endregion
    }
    #endregion
}
