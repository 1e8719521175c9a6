/*
 * Forwards Endorsement reads, list updates and deletes to a DBF data-access object built per call,
 * gated on HelperBLL.SaveToDBF. Records are selected by the three UWText strings together or, for
 * one delete overload, by integer ID. With the flag off, reads return null and writes return
 * false.
 */
using CALMENO.DAL;
using CALMENO.DAL.DBF;
using CALMENO.DAL.EDMX.Models;
using System.Collections.Generic;

namespace CALMENO.BLL
{
    public class EndorsementBLL
    {
        DbRoutines _dbEngine;
        int _ClientID;

        private string _dataPath = string.Empty;

        public EndorsementBLL(string dataPath, DbRoutines dbEngine)
        {
            _dbEngine = dbEngine;
            _dataPath = dataPath;
            _ClientID = HelperBLL.ClientID;
        }

        public List<Endorsement> GetRecord(string UWText, string UWTextState, string UWTextStateArea)
        {
            return HelperBLL.SaveToDBF == true ? new DAL.DBF.EndorsementDAL(_dataPath, _dbEngine).GetRecord(UWText, UWTextState, UWTextStateArea) : null;
        }
        
        /// <summary>
        /// Passes the whole list to the DAL in one call and returns its single result.
        /// </summary>
        public bool UpdateRecord(List<Endorsement> entItems)
        {
            return HelperBLL.SaveToDBF == true ? new DAL.DBF.EndorsementDAL(_dataPath, _dbEngine).UpdateRecord(entItems) : false;
        }

        public bool DeleteRecord(int ID)
        {
            return HelperBLL.SaveToDBF == true ? new DAL.DBF.EndorsementDAL(_dataPath, _dbEngine).DeleteRecord(ID) : false;
        }
        public bool DeleteRecord(string UWText, string UWTextState, string UWTextStateArea)
        {
            return HelperBLL.SaveToDBF == true ? new DAL.DBF.EndorsementDAL(_dataPath, _dbEngine).DeleteRecord(UWText,UWTextState,UWTextStateArea) : false;
        }
    }
}
