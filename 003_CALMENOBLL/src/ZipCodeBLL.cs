using CALMENO.DAL.DBF;
using CALMENO.DAL.EDMX;
using System.Collections.Generic;

namespace CALMENO.BLL
{
    /// <summary>
    /// Looks up ZIPCODE rows by zip code or by state through a new ZipCodeDAL on each call. This
    /// works only in DBF mode; when HelperBLL.SaveToDBF is false, both lookups return null rather
    /// than an empty list.
    /// </summary>
    public class ZipCodeBLL
    {
        private DbRoutines _dbEngine;
        private int _ClientID;
        private string _dataPath = string.Empty;

        public ZipCodeBLL(string dataPath, DbRoutines dbEngine)
        {
            this._dbEngine = dbEngine;
            this._dataPath = dataPath;
            _ClientID = HelperBLL.ClientID;
        }

        public List<ZIPCODE> GetRecordByZip(string Zip)
        {
            if (HelperBLL.SaveToDBF)
            {
                return new ZipCodeDAL(_dataPath, _dbEngine).GetRecordByZip(Zip);
            }
            return null;
        }

        public List<ZIPCODE> GetRecord(string State)
        {
            if(HelperBLL.SaveToDBF)
            {
                return new ZipCodeDAL(_dataPath, _dbEngine).GetRecord(State);
            }
            return null;
        }
    }
}
