/*
 * Adds, updates, reads and deletes tax locate entries in either the DBF store, through
 * TaxLocateDAL, or the static CALMENO.DAL.Tax methods, chosen per call by HelperBLL.SaveToDBF.
 * Each method here has a path for both stores. The errMessage parameters are passed only to the
 * database add and update calls; the DBF path never touches them.
 */
using CALMENO.DAL;
using CALMENO.DAL.DBF;
using CALMENO.DAL.EDMX.Models;
using System.Collections.Generic;

namespace CALMENO.BLL
{
    public class TaxLocateBLL
    {
        private DbRoutines _dbEngine;
        /// <summary>
        /// Captured at construction and used by the add, update and delete calls. The two GetRecord
        /// overloads read HelperBLL.ClientID at call time instead.
        /// </summary>
        private int _ClientID;
        private string _dataPath = string.Empty;

        public TaxLocateBLL(string dataPath, DbRoutines dbEngine)
        {
            this._dbEngine = dbEngine;
            this._dataPath = dataPath;
            _ClientID = HelperBLL.ClientID;
        }

        public bool AddRecord(TaxLocate tLocate, ref string errMessage)
        {
            if (HelperBLL.SaveToDBF)
            {
                return new TaxLocateDAL(_dataPath, _dbEngine).AddRecord(tLocate);
            }
            else
            {
                return CALMENO.DAL.Tax.AddTaxLocate(tLocate, _ClientID, ref errMessage);
            }
        }

        public bool UpdateRecord(TaxLocate tLocate, ref string errMessage)
        {
            if (HelperBLL.SaveToDBF)
            {
                return new TaxLocateDAL(_dataPath, _dbEngine).UpdateRecord(tLocate);
            }
            else
            {
                return CALMENO.DAL.Tax.UpdateTaxLocate(tLocate, _ClientID, ref errMessage);
            }
        }

        public Dictionary<string, string> GetRecord(string TaxAName)
        {
            if (HelperBLL.SaveToDBF)
            {
                // The DBF lookup passes true as its second argument, while the database path looks
                // up by TaxAName and client ID only.
                return new TaxLocateDAL(_dataPath, _dbEngine).GetRecord(TaxAName, true);
            }
            else
            {
                return CALMENO.DAL.Tax.GetSearchStringByTaxNameID(TaxAName, HelperBLL.ClientID);
            }
        }

        public TaxLocate GetRecord(int TaxAidNo)
        {
            if (HelperBLL.SaveToDBF)
            {
                return new TaxLocateDAL(_dataPath, _dbEngine).GetRecord(TaxAidNo);
            }
            else
            {
                return CALMENO.DAL.Tax.GetTaxLocateByID(TaxAidNo, HelperBLL.ClientID);
            }
        }

        public bool DeleteRecord(int TaxAidNo, ref string errMessage)
        {
            if (HelperBLL.SaveToDBF)
            {
                // Neither store receives errMessage here, so it keeps whatever value the caller
                // set.
                return new TaxLocateDAL(_dataPath, _dbEngine).DeleteRecord(TaxAidNo);
            }
            else
            {
                return CALMENO.DAL.Tax.DeleteTaxLocateByID(TaxAidNo, _ClientID);
            }
        }
    }
}
