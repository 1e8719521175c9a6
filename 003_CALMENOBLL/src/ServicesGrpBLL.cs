/*
 * Returns every service group from a new ServicesGrpDAL while HelperBLL.SaveToDBF is true. The
 * local list starts as null, so with the flag off the caller receives null rather than an empty
 * list.
 */
using CALMENO.DAL.DBF;
using CALMENO.DAL.EDMX;
using System.Collections.Generic;

namespace CALMENO.BLL
{
    public class ServicesGrpBLL
    {
        private CALMENO.DAL.DBF.DbRoutines _dbEngine;
        private int _ClientID;
        private string _dataPath = string.Empty;

        public ServicesGrpBLL(string dataPath, CALMENO.DAL.DBF.DbRoutines dbEngine)
        {
            this._dbEngine = dbEngine;
            this._dataPath = dataPath;
            this._ClientID = HelperBLL.ClientID;
        }

        public List<SERVICEGRP> GetRecord()
        {
            List<SERVICEGRP> list = null;

            if (HelperBLL.SaveToDBF)
            {
                list = new ServicesGrpDAL(this._dataPath, this._dbEngine).GetRecord();

            }
            return list;
        }

    }
}
