/*
 * Deletes an event for a file number through OffcItemDAL, the same data-access object OffcItemBLL
 * uses. It returns false without deleting when HelperBLL.SaveToDBF is off.
 */
using CALMENO.DAL.DBF;

namespace CALMENO.BLL
{
    public class OfficeCalenderBll
    {
        DbRoutines _dbEngine;
        int _ClientID;

        private string _dataPath = string.Empty;

        public OfficeCalenderBll(string dataPath, DbRoutines dbEngine)
        {
            _dbEngine = dbEngine;
            _dataPath = dataPath;
            _ClientID = HelperBLL.ClientID;
        }

        public bool DeleteRecord(string fileNo, int EventID)
        {
            return HelperBLL.SaveToDBF == true ? new DAL.DBF.OffcItemDAL(_dataPath, _dbEngine).DeleteRecord(fileNo, EventID) : false;
        }
    }
}
