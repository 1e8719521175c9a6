/*
 * Lists, adds, updates and deletes SERVICE rows through a new ServicesDAL for each call, gated by
 * HelperBLL.SaveToDBF. When the flag is false, GetRecord returns null, but the three write methods
 * return true even though nothing was written. Callers cannot rely on a true result to mean the
 * DAL ran.
 */
using CALMENO.DAL.DBF;
using CALMENO.DAL.EDMX;
using System.Collections.Generic;

namespace CALMENO.BLL
{
    public class ServicesBLL
    {
        private CALMENO.DAL.DBF.DbRoutines _dbEngine;
        private int _ClientID;
        private string _dataPath = string.Empty;

        public ServicesBLL(string dataPath, CALMENO.DAL.DBF.DbRoutines dbEngine)
        {
            this._dbEngine = dbEngine;
            this._dataPath = dataPath;
            this._ClientID = HelperBLL.ClientID;
        }

        public List<SERVICE> GetRecord()
        {
            List<SERVICE> list = null;

            if (HelperBLL.SaveToDBF)
            {
                list = new ServicesDAL(this._dataPath, this._dbEngine).GetRecord();

            }
            return list;
        }

        public bool UpdateRecord(SERVICE entItem)
        {
            if (HelperBLL.SaveToDBF)
            {
                return new ServicesDAL(this._dataPath, this._dbEngine).UpdateRecord(entItem);

            }
            return true;
        }

        /// <summary>
        /// RecordExists is passed by ref so the DAL can set it. When SaveToDBF is false it keeps
        /// whatever value the caller passed in.
        /// </summary>
        public bool AddRecord(SERVICE entItem, ref bool RecordExists)
        {
            if (HelperBLL.SaveToDBF)
            {
                return new ServicesDAL(this._dataPath, this._dbEngine).AddRecord(entItem, ref RecordExists);

            }
            return true;
        }
        /// <summary>
        /// Takes a long id, where most delete methods in these classes take an int.
        /// </summary>
        public bool DeleteRecord(long ID)
        {
            if (HelperBLL.SaveToDBF)
            {
                return new ServicesDAL(this._dataPath, this._dbEngine).DeleteRecord(ID);

            }
            return true;
        }
    }
}
