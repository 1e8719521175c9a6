/*
 * Lists tax authorities as an ID-to-name dictionary and fetches a single authority record. Each
 * call uses either TaxNameDAL for the DBF store or CALMENO.DAL.Tax, depending on
 * HelperBLL.SaveToDBF. Both methods read HelperBLL.ClientID at call time rather than the _ClientID
 * captured in the constructor.
 */
using CALMENO.DAL;
using CALMENO.DAL.DBF;
using CALMENO.DAL.EDMX;
using System;
using System.Collections.Generic;
using System.Linq;

namespace CALMENO.BLL
{
    public class TaxNameBLL
    {
        private DbRoutines _dbEngine;
        private int _ClientID;
        private string _dataPath = string.Empty;

        public TaxNameBLL(string dataPath, DbRoutines dbEngine)
        {
            this._dbEngine = dbEngine;
            this._dataPath = dataPath;
            _ClientID = HelperBLL.ClientID;
        }

        /// <summary>
        /// function to return all authors
        /// </summary>
        /// <returns></returns>
        public Dictionary<int, string> GetRecord()
        {
            try
            {
                if (HelperBLL.SaveToDBF)
                {
                    // Keys come from TaxNameID and values from TAXAUTHOR; ToDictionary throws if a
                    // TaxNameID repeats.
                    var values = new TaxNameDAL(_dataPath, _dbEngine).GetRecord()
                                     .ToDictionary(i => i.TaxNameID, i => i.TAXAUTHOR);

                    return values;
                }
                else
                {
                    return CALMENO.DAL.Tax.GetTaxAuthors(HelperBLL.ClientID);
                }
            }
            catch (Exception ex)
            {
                throw ex;
            }
        }

        /// <summary>
        /// Function to return a record.
        /// </summary>
        /// <param name="TaxName">Name of valid Tax Agency.</param>
        /// <param name="TaxNameID">Not used in DBF</param>
        /// <returns>Return Null in case record not present.</returns>
        public TAXNAME GetRecord(string TaxName, int TaxNameID)
        {
            // The DBF store looks up by TaxName and the database by TaxNameID, so each store uses
            // only one of the two arguments; pass both so either mode finds the record.
            if (HelperBLL.SaveToDBF)
            {
                return new TaxNameDAL(_dataPath, _dbEngine).GetRecord(TaxName);
            }
            else
            {
                return CALMENO.DAL.Tax.GetTaxAuthorByID(TaxNameID, HelperBLL.ClientID);
            }
        }
    }
}
