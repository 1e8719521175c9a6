/*
 * Returns all OffcEvnt records from a DBF data-access object created for the call, or null when
 * HelperBLL.SaveToDBF is false.
 */
using CALMENO.DAL.DBF;
using CALMENO.DAL.EDMX.Models;
using System.Collections.Generic;

namespace CALMENO.BLL
{
    public class OffcEvntBLL
    {
        DbRoutines _dbEngine;
        int _ClientID;
        private string _dataPath = string.Empty;

        public OffcEvntBLL(string dataPath, DbRoutines dbEngine)
        {
            _dbEngine = dbEngine;
            _dataPath = dataPath;
            _ClientID = HelperBLL.ClientID;
        }

        public List<OffcEvnt> GetRecord()
        {
            return HelperBLL.SaveToDBF == true ? new DAL.DBF.OffcEvntDAL(_dataPath, _dbEngine).GetRecord() : null;
        }
    }
}
