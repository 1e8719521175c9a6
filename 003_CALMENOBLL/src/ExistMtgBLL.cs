/*
 * Reads, updates and deletes EXISTMTG records for a file number, optionally narrowed to a property
 * ident, through a per-call DBF data-access object gated on HelperBLL.SaveToDBF. With the flag
 * off, reads return null, the update returns false and the delete returns an empty list.
 */
using CALMENO.DAL.DBF;
using CALMENO.DAL.EDMX;
using System.Collections.Generic;

namespace CALMENO.BLL
{
    public class ExistMtgBLL
    {
        DbRoutines _dbEngine;
        int _ClientID;
        private string _dataPath = string.Empty;

        public ExistMtgBLL(string dataPath, DbRoutines dbEngine)
        {
            _dbEngine = dbEngine;
            _dataPath = dataPath;
            _ClientID = HelperBLL.ClientID;
        }

        public List<DAL.EDMX.EXISTMTG> GetRecord(string FileNo)
        {
            if (HelperBLL.SaveToDBF == true)
                return new DAL.DBF.ExistMtgDAL(_dataPath, _dbEngine).GetRecord(FileNo);
            else
                return null;
        }

        public List<DAL.EDMX.EXISTMTG> GetRecord(string FileNo, int PropIdent)
        {
            if (HelperBLL.SaveToDBF == true)
                return new DAL.DBF.ExistMtgDAL(_dataPath, _dbEngine).GetRecord(FileNo, PropIdent);
            else
                return null;
        }

        public bool UpdateRecord(DAL.EDMX.EXISTMTG entItem, string FileNo)
        {
            return HelperBLL.SaveToDBF == true ? new DAL.DBF.ExistMtgDAL(_dataPath, _dbEngine).UpdateRecord(entItem, FileNo) : false;
        }

        /// <summary>
        /// Returns the integer list the DAL reports from the delete, the same type
        /// ExistMtgAtBLL.DeleteRecord accepts. When the flag is off it returns an empty list rather
        /// than null, so callers can loop over it without a null check.
        /// </summary>
        public List<int> DeleteRecord(string FileNo, int PropIdent)
        {
            if (HelperBLL.SaveToDBF == true)
                return new DAL.DBF.ExistMtgDAL(_dataPath, _dbEngine).DeleteRecord(FileNo, PropIdent);
            else
                return new List<int>();
        }
    }
}
