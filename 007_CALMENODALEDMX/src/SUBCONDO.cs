/*
 * Holds one SUBCONDO row as a plain data object with only auto-properties and no logic. Every
 * field except the two integer IDs is a string.
 */
using System.Data.Entity;

namespace CALMENO.DAL.EDMX
{
    #region Model
    /// <summary>
    /// Model for table 'SUBCONDO'
    /// </summary>
	public class SUBCONDO
	{
        #region Properties

        public int SubCondoID { get; set; }

        /// <summary>
        /// Non-nullable, so an unset value reads as 0 rather than null.
        /// </summary>
        public int ClientID { get; set; }

        public string CODE { get; set; }

        public string NAME { get; set; }

        public string CITY { get; set; }

        public string STATE { get; set; }

        public string ZIP { get; set; }

        public string COUNTY { get; set; }

        public string BOOKNO { get; set; }

        public string PAGENO { get; set; }

        public string PARCELID { get; set; }

        #endregion
    }
    #endregion
}
