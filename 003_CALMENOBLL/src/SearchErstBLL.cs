/*
 * Reads, adds, updates and deletes SEARCHERST rows through a new SearchErstDAL on each call, but
 * only when HelperBLL.SaveToDBF is true. Unlike the operator and salesperson classes, adding and
 * updating are separate methods mapped to separate DAL calls. When the flag is off, reads return
 * null and writes return false.
 */
using CALMENO.DAL.DBF;
using CALMENO.DAL.EDMX;
using System.Collections.Generic;

namespace CALMENO.BLL
{
    public class SearchErstBLL
    {
        private CALMENO.DAL.DBF.DbRoutines _dbEngine;
        private int _ClientID;
        private string _dataPath = string.Empty;

        public SearchErstBLL(string dataPath, CALMENO.DAL.DBF.DbRoutines dbEngine)
        {
            this._dbEngine = dbEngine;
            this._dataPath = dataPath;
            this._ClientID = HelperBLL.ClientID;
        }

        /// <summary>
        /// SearchCode selects which rows come back, and the DAL's list is returned as is.
        /// </summary>
        public List<SEARCHERST> GetRecord(string SearchCode)
        {
            if (HelperBLL.SaveToDBF)
            {
                return new SearchErstDAL(this._dataPath, this._dbEngine).GetRecord(SearchCode);
            }
            return null;
        }

        /// <summary>
        /// Deletes by the numeric SRCHID rather than by search code.
        /// </summary>
        public bool DeleteRecord(int SRCHID)
        {
            if (HelperBLL.SaveToDBF)
            {
                return new SearchErstDAL(this._dataPath, this._dbEngine).DeleteRecord(SRCHID);
            }
            return false;
        }

        public bool AddRecord(SEARCHERST entItem)
        {
            if (HelperBLL.SaveToDBF)
            {
                return new SearchErstDAL(this._dataPath, this._dbEngine).AddRecord(entItem);
            }
            return false;
        }

        public bool UpdateRecord(SEARCHERST entItem)
        {
            if (HelperBLL.SaveToDBF)
            {
                return new SearchErstDAL(this._dataPath, this._dbEngine).UpdateRecord(entItem);
            }
            return false;
        }
    }
}
