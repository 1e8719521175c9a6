/*
 * Deletes rows by EMTGIDENT values, one ID at a time, through a single DBF data-access object
 * shared across the loop, when HelperBLL.SaveToDBF is true.
 */
using CALMENO.DAL.DBF;
using System.Collections.Generic;

namespace CALMENO.BLL
{
    public class ExistMtgAtBLL
    {
        DbRoutines _dbEngine;
        int _ClientID;
        private string _dataPath = string.Empty;

        public ExistMtgAtBLL(string dataPath, DbRoutines dbEngine)
        {
            _dbEngine = dbEngine;
            _dataPath = dataPath;
            _ClientID = HelperBLL.ClientID;
        }

        public bool DeleteRecord(List<int> EMTGIDENTList)
        {
            if (HelperBLL.SaveToDBF == true)
            {
                var existMtgAtDAL = new DAL.DBF.ExistMtgAtDAL(_dataPath, _dbEngine);
                // An empty list deletes nothing. A null list throws here when the flag is on.
                foreach (var EMTGIDENT in EMTGIDENTList)
                {
                    existMtgAtDAL.DeleteRecord(EMTGIDENT);
                }
            }
            // The result is true in every case, whatever the flag or the per-ID DAL results.
            return true;
        }
    }
}
