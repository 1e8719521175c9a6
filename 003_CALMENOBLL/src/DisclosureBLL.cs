/*
 * Reads and writes the single DISCLOSURE record of a file number through a per-call DBF
 * data-access object. When HelperBLL.SaveToDBF is false, GetRecord yields null and UpdateRecord
 * yields false with no storage access.
 */
using CALMENO.DAL.DBF;
using CALMENO.DAL.EDMX;

namespace CALMENO.BLL
{
    public class DisclosureBLL
    {
        DbRoutines _dbEngine;
        int _ClientID;
        private string _dataPath = string.Empty;

        public DisclosureBLL(string dataPath, DbRoutines dbEngine)
        {
            _dbEngine = dbEngine;
            _dataPath = dataPath;
            _ClientID = HelperBLL.ClientID;
        }

        public DISCLOSURE GetRecord(string fileNo)
        {
            return HelperBLL.SaveToDBF == true ? new DAL.DBF.DisclosureDAL(_dataPath, _dbEngine).GetRecord(fileNo) : null;
        }

        public bool UpdateRecord(DISCLOSURE entItem, string fileNo)
        {
            return HelperBLL.SaveToDBF == true ? new DAL.DBF.DisclosureDAL(_dataPath, _dbEngine).UpdateRecord(entItem, fileNo) : false;
        }
    }
}
