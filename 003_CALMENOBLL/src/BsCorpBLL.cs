/*
 * Forwards reads, updates and deletes of corporate rows for a file number to a DBF data-access
 * object, which is built fresh on each call from the stored data path and engine. Every method
 * checks HelperBLL.SaveToDBF at call time, and when it is false, reads return null and writes
 * return false.
 */
#region NameSpaces

using CALMENO.DAL.EDMX;
using System.Collections.Generic;

#endregion NameSpaces

namespace CALMENO.BLL
{
    public class BsCorpBLL
    {
        private DAL.DBF.DbRoutines _dbEngine;
        private int _ClientID;
        private string _dataPath = string.Empty;

        public BsCorpBLL(string dataPath, DAL.DBF.DbRoutines dbEngine)
        {
            _dbEngine = dbEngine;
            _dataPath = dataPath;
            // The client ID is copied once here, so a later change to HelperBLL.ClientID does not
            // reach an existing instance.
            _ClientID = HelperBLL.ClientID;
        }

        public List<BSCORP> GetRecord(string fileNo)
        {
            if (HelperBLL.SaveToDBF)
            {
                return new DAL.DBF.BsCorpDAL(_dataPath, _dbEngine).GetRecord(fileNo);
            }

            return null;
        }

        public bool UpdateRecord(List<BSCORP> entItems, string fileNo, string corpFlag)
        {
            if (HelperBLL.SaveToDBF)
            {
                return new DAL.DBF.BsCorpDAL(_dataPath, _dbEngine).UpdateRecord(entItems, fileNo, corpFlag);
            }

            return false;
        }

        public bool DeleteRecord(string fileNo, string corpFlag, int order)
        {
            if (HelperBLL.SaveToDBF)
            {
                return new DAL.DBF.BsCorpDAL(_dataPath, _dbEngine).DeleteRecord(fileNo, corpFlag, order);
            }

            return false;
        }
    }
}
