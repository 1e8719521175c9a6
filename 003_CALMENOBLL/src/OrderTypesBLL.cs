/*
 * Returns all order types from a new OrderTypesDAL when HelperBLL.SaveToDBF is true. When the flag
 * is false it returns null instead of an empty list, so any caller that enumerates the result must
 * guard against null.
 */
using CALMENO.DAL.DBF;
using CALMENO.DAL.EDMX;
using System.Collections.Generic;

namespace CALMENO.BLL
{
    public class OrderTypesBLL
    {
        private CALMENO.DAL.DBF.DbRoutines _dbEngine;
        private int _ClientID;
        private string _dataPath = string.Empty;

        public OrderTypesBLL(string dataPath, CALMENO.DAL.DBF.DbRoutines dbEngine)
        {
            this._dbEngine = dbEngine;
            this._dataPath = dataPath;
            this._ClientID = HelperBLL.ClientID;
        }

        public List<ORDERTYPE> GetRecord()
        {
            if (HelperBLL.SaveToDBF)
            {
                return new OrderTypesDAL(this._dataPath, this._dbEngine).GetRecord();
            }
            return null;
        }
    }
}
