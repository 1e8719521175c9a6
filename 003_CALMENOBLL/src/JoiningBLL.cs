/*
 * Lists, saves and deletes JOINING records through a DBF data-access object created per call,
 * gated on HelperBLL.SaveToDBF. Reads give null and writes give false when the flag is off.
 */
using CALMENO.DAL.DBF;
using CALMENO.DAL.EDMX;
using System.Collections.Generic;

namespace CALMENO.BLL
{
    public class JoiningBLL
    {
        DbRoutines _dbEngine;
        int _ClientID;

        public JoiningBLL(string dataPath, DbRoutines dbEngine)
        {
            _dbEngine = dbEngine;
            _dataPath = dataPath;
            _ClientID = HelperBLL.ClientID;
        }

        /// <summary>
        /// Declared after the constructor, but its initializer still runs before the constructor
        /// body, so the constructor's assignment wins.
        /// </summary>
        private string _dataPath = string.Empty;

        public List<JOINING> GetRecord()
        {
            return HelperBLL.SaveToDBF == true ? new DAL.DBF.JoiningDAL(_dataPath,_dbEngine).GetRecord() : null;
        }

        /// <summary>
        /// Both adding and updating go through the DAL's UpdateRecord.
        /// </summary>
        public bool AddUpdateRecord(JOINING entItem)
        {
            return HelperBLL.SaveToDBF == true ? new DAL.DBF.JoiningDAL(_dataPath, _dbEngine).UpdateRecord(entItem) : false;
        }
    
        public bool DeleteRecord(string joiningName)
        {           
            return HelperBLL.SaveToDBF == true ? new DAL.DBF.JoiningDAL(_dataPath, _dbEngine).DeleteRecord(joiningName) : false;
        }

    }
}
