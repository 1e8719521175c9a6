/*
 * Loads DISCDESC records from the DBF layer when HelperBLL.SaveToDBF is true, using a data-access
 * object created for the call.
 */
using CALMENO.DAL.DBF;
using CALMENO.DAL.EDMX;
using System.Collections.Generic;

namespace CALMENO.BLL
{
    public class DiscDescBLL
    {
        DbRoutines _dbEngine;
        int _ClientID;
        private string _dataPath = string.Empty;

        public DiscDescBLL(string dataPath, DbRoutines dbEngine)
        {
            _dbEngine = dbEngine;
            _dataPath = dataPath;
            _ClientID = HelperBLL.ClientID;
        }

        public List<DISCDESC> GetRecord(string fileNo)
        {
            // Remains null when the flag is off, which is what the method then returns.
            List<DISCDESC> retVal = null;
            if (HelperBLL.SaveToDBF == true)
                retVal = new DAL.DBF.DiscDescDAL(_dataPath, _dbEngine).GetRecord();
            return retVal;
        }
    }
}
