/*
 * Reads template records and template types through a new TemplatesDAL on each call, only in DBF
 * mode. Outside DBF mode, the record lookups return null.
 */
using CALMENO.DAL.DBF;
using CALMENO.DAL.EDMX.Models;
using System.Collections.Generic;

namespace CALMENO.BLL
{
    public class TemplateBLL
    {
        private DbRoutines _dbEngine;
        private int _ClientID;
        private string _dataPath = string.Empty;

        public TemplateBLL(string dataPath, DbRoutines dbEngine)
        {
            this._dbEngine = dbEngine;
            this._dataPath = dataPath;
            _ClientID = HelperBLL.ClientID;
        }

        public List<Templates> GetRecord()
        {
            if (HelperBLL.SaveToDBF)
            {
                return new TemplatesDAL(_dataPath, _dbEngine).GetRecord();
            }
            return null;
        }

        public string GetTypeByName(string name)
        {
            if (HelperBLL.SaveToDBF)
            {
                return new TemplatesDAL(_dataPath, _dbEngine).GetTypeByName(name);
            }
            // Outside DBF mode this returns an empty string rather than null, so callers test for
            // "" here but for null in the other two methods.
            return "";
        }

        public Templates GetRecordByName(string name)
        {
            if (HelperBLL.SaveToDBF)
            {
                return new TemplatesDAL(_dataPath, _dbEngine).GetRecordByName(name);
            }
            return null;
        }
    }
}
