/*
 * Reads user values stored for a file, either all of them or the one matching a user variable,
 * through a new UserValuesDAL on each call. This works only in DBF mode; otherwise both lookups
 * return null.
 */
using CALMENO.DAL.DBF;
using CALMENO.DAL.EDMX;
using System.Collections.Generic;

namespace CALMENO.BLL
{
    public class UserValuesBLL
    {
        private DbRoutines _dbEngine;
        private int _ClientID;
        private string _dataPath = string.Empty;

        public UserValuesBLL(string dataPath, DbRoutines dbEngine)
        {
            this._dbEngine = dbEngine;
            this._dataPath = dataPath;
            _ClientID = HelperBLL.ClientID;
        }

        public List<UserValue> GetRecord(string fileNo)
        {
            if (HelperBLL.SaveToDBF)
            {
                return new UserValuesDAL(_dataPath, _dbEngine).GetRecord(fileNo);

            }
            return null;
        }

        public UserValue GetRecordByUserVar(string fileNo, string userVar)
        {
            if (HelperBLL.SaveToDBF)
            {
                // The DAL takes userVar first and fileNo second, the reverse of this method's
                // parameter order.
                return new UserValuesDAL(_dataPath, _dbEngine).GetRecordByUserVar(userVar, fileNo);

            }
            return null;
        }
    }
}
