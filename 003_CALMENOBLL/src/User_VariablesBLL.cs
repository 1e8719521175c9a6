/*
 * Reads USER_VARIABLES definitions, either the whole list or the one matching a UserVarNB value,
 * through a new UserVariablesDAL on each call. This works only in DBF mode; when
 * HelperBLL.SaveToDBF is false, both lookups return null.
 */
using CALMENO.DAL.DBF;
using CALMENO.DAL.EDMX;
using System.Collections.Generic;

namespace CALMENO.BLL
{
    public class User_VariablesBLL
    {
        private DbRoutines _dbEngine;
        private int _ClientID;
        private string _dataPath = string.Empty;

        public User_VariablesBLL(string dataPath, DbRoutines dbEngine)
        {
            this._dbEngine = dbEngine;
            this._dataPath = dataPath;
            _ClientID = HelperBLL.ClientID;
        }

        public List<USER_VARIABLES> GetRecord()
        {
            if (HelperBLL.SaveToDBF)
            {
                return new UserVariablesDAL(_dataPath,_dbEngine).GetRecord();

            }
            return null;
        }

        public USER_VARIABLES GetRecordByUserVarNB(string UserVarNB)
        {
            if (HelperBLL.SaveToDBF)
            {
                return new UserVariablesDAL(_dataPath, _dbEngine).GetRecordByUserVarNB(UserVarNB);

            }
            return null;
        }
    }
}
