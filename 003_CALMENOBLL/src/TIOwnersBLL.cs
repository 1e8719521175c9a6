/*
 * Forwards owner-record reads and writes for a file to a new TiOwnersDAL on each call, but only in
 * DBF mode. When HelperBLL.SaveToDBF is false, GetRecord returns null and both write overloads
 * return false without touching storage.
 */
using CALMENO.DAL;
using CALMENO.DAL.DBF;
using CALMENO.DAL.EDMX;
using CALMENO.DAL.EDMX.Models;

namespace CALMENO.BLL
{
    public class TIOwnersBLL
    {
        private DbRoutines _dbEngine;
        private int _ClientID;
        private string _dataPath = string.Empty;

        public TIOwnersBLL(string dataPath, DbRoutines dbEngine)
        {
            this._dbEngine = dbEngine;
            this._dataPath = dataPath;
            _ClientID = HelperBLL.ClientID;
        }

        public TIOWNER GetRecord(string FileNo)
        {
            if (HelperBLL.SaveToDBF)
            {
                return new TiOwnersDAL(_dataPath, _dbEngine).GetRecord(FileNo);
            }
            return null;
        }

        public bool AddUpdateRecord(TIOwner entItem, string FileNo)
        {
            if (HelperBLL.SaveToDBF)
            {
                // The object form maps to the DAL's UpdateRecord, while the six-string overload
                // below maps to AddUpdateRecord with UW and batch keys.
                return new TiOwnersDAL(_dataPath, _dbEngine).UpdateRecord(entItem, FileNo);
            }
            else
            {
                return false;
            }
        }

        public bool AddUpdateRecord(string fileNo, string uwCode, string uwState, string uwArea, string uwAgentCode, string BatchID)
        {
            if (HelperBLL.SaveToDBF)
            {
                return new TiOwnersDAL(_dataPath, _dbEngine).AddUpdateRecord(fileNo, uwCode, uwState, uwArea, uwAgentCode, BatchID);
            }
            else
            {
                return false;
            }
        }
    }
}
