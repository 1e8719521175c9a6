/*
 * Deletes TrackAct records for a file number through TrackActDAL in DBF mode. When
 * HelperBLL.SaveToDBF is false it touches nothing and returns false.
 */
using CALMENO.DAL.DBF;
using CALMENO.DAL.EDMX;

namespace CALMENO.BLL
{
    public class TrackActBLL
    {
        private DbRoutines _dbEngine;
        private int _ClientID;
        private string _dataPath = string.Empty;

        public TrackActBLL(string dataPath, DbRoutines dbEngine)
        {
            this._dbEngine = dbEngine;
            this._dataPath = dataPath;
            _ClientID = HelperBLL.ClientID;
        }

        public bool DeleteRecord(string fileNo)
        {
            if (HelperBLL.SaveToDBF)
            {
                return new TrackActDAL(_dataPath, _dbEngine).DeleteRecord(fileNo);
            }
            return false;
        }
    }
}
