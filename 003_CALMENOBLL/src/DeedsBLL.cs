/*
 * Deletes the deed record for a file number and property ID through a per-call DBF data-access
 * object. It returns false without deleting when HelperBLL.SaveToDBF is off.
 */
using CALMENO.DAL.DBF;

namespace CALMENO.BLL
{
    public class DeedsBLL
    {
        DbRoutines _dbEngine;
        int _ClientID;
        private string _dataPath = string.Empty;

        public DeedsBLL(string dataPath, DbRoutines dbEngine)
        {
            _dbEngine = dbEngine;
            _dataPath = dataPath;
            _ClientID = HelperBLL.ClientID;
        }

        public bool DeleteRecord(string fileNo, int PropertyID)
        {
            return HelperBLL.SaveToDBF == true ? new DAL.DBF.DeedsDAL(_dataPath, _dbEngine).DeleteRecord(fileNo, PropertyID) : false;
        }
    }
}
