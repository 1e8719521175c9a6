/*
 * Holds one TAXNAME row as a plain data object with only auto-properties. Its two integer IDs
 * default to 0 and its strings default to null.
 */
using System.Data.Entity;

namespace CALMENO.DAL.EDMX
{
    #region Model
    /// <summary>
    /// Model for table 'TAXNAME'
    /// </summary>
	public class TAXNAME
	{
        #region Properties

        public int TaxNameID { get; set; }

        public int ClientID { get; set; }

        public string TAXAUTHOR { get; set; }

        public string TAXSRCHCD { get; set; }

        #endregion
    }
    #endregion
}
