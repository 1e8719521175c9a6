/*
 * Returns all FILEPROP records from a DBF data-access object created for the call, or null when
 * HelperBLL.SaveToDBF is false.
 */
using CALMENO.DAL.DBF;
using System.Collections.Generic;

namespace CALMENO.BLL
{
    public class FilePropBLL
    {
        DbRoutines _dbEngine;
        int _ClientID;
        private string _dataPath = string.Empty;

        public FilePropBLL(string dataPath, DbRoutines dbEngine)
        {
            _dbEngine = dbEngine;
            _dataPath = dataPath;
            _ClientID = HelperBLL.ClientID;
        }

        public List<DAL.EDMX.FILEPROP> GetRecord()
        {
            return HelperBLL.SaveToDBF == true ? new DAL.DBF.FilePropDAL(_dataPath, _dbEngine).GetRecord() : null;
        }
    }
}
