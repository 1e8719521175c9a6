/*
 * Reads, deletes and saves operator records through OperatorsDAL, but only while
 * HelperBLL.SaveToDBF is true at the moment of the call. When it is false, reads return null and
 * writes return false without touching storage. Each call builds a new OperatorsDAL from the data
 * path and DbRoutines engine that the constructor stored, so no DAL state carries over from one
 * call to the next.
 */
using CALMENO.DAL.DBF;
using CALMENO.DAL.EDMX;
using System.Collections.Generic;

namespace CALMENO.BLL
{
    public class OperatorBLL
    {
        private CALMENO.DAL.DBF.DbRoutines _dbEngine;
        private int _ClientID;
        private string _dataPath = string.Empty;

        public OperatorBLL(string dataPath, CALMENO.DAL.DBF.DbRoutines dbEngine)
        {
            this._dbEngine = dbEngine;
            this._dataPath = dataPath;
            // ClientID is copied once here, so a later change to HelperBLL.ClientID does not reach
            // an instance that already exists.
            this._ClientID = HelperBLL.ClientID;
        }


        public OPERATOR GetRecord(string operName)
        {
            if (HelperBLL.SaveToDBF)
            {
                return new OperatorsDAL(this._dataPath, this._dbEngine).GetRecord(operName);
            }
            return null;
        }

        public List<OPERATOR> GetRecord()
        {
            if (HelperBLL.SaveToDBF)
            {
                return new OperatorsDAL(this._dataPath, this._dbEngine).GetRecord();
            }
            return null;
        }

        /// <summary>
        /// Looks up by numeric id, where the other single-record overload looks up by operator
        /// name.
        /// </summary>
        public OPERATOR GetRecord(int OperatorID)
        {
            if (HelperBLL.SaveToDBF)
            {
                return new OperatorsDAL(this._dataPath, this._dbEngine).GetRecord(OperatorID);
            }
            return null;
        }

        public bool DeleteRecord(int OperatorID)
        {
            if (HelperBLL.SaveToDBF)
            {
                return new OperatorsDAL(this._dataPath, this._dbEngine).DeleteRecord(OperatorID);
            }
            return false;
        }

        /// <summary>
        /// Adding and updating both go through the DAL's UpdateRecord, and this class has no
        /// separate add path.
        /// </summary>
        public bool AddUpdateRecord(OPERATOR entitem)
        {
            if (HelperBLL.SaveToDBF)
            {
                return new OperatorsDAL(this._dataPath, this._dbEngine).UpdateRecord(entitem);
            }
            return false;
        }


    }
}
