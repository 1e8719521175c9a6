/*
 * Returns all MANNER records from a DBF data-access object created for the call, or null when
 * HelperBLL.SaveToDBF is false.
 */
using CALMENO.DAL.DBF;
using CALMENO.DAL.EDMX;
using System.Collections.Generic;

namespace CALMENO.BLL
{
    public class MannerBLL
    {
        DbRoutines _dbEngine;
        int _ClientID;
        private string _dataPath = string.Empty;

        public MannerBLL(string dataPath, DbRoutines dbEngine)
        {
            _dbEngine = dbEngine;
            _dataPath = dataPath;
            _ClientID = HelperBLL.ClientID;
        }

        public List<DAL.EDMX.MANNER> GetRecord()
        {
            return HelperBLL.SaveToDBF == true ? new DAL.DBF.MannerDAL(_dataPath, _dbEngine).GetRecord() : null;
        }
    }
}
