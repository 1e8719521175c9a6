/*
 * Reads VARIABLE records through a new VariablesDAL on each call, either all of them, those in one
 * group, or those matching a long name. This works only in DBF mode; outside it every method
 * returns null, so callers must handle null as well as an empty list.
 */
using CALMENO.DAL.DBF;
using CALMENO.DAL.EDMX;
using CALMENO.DAL.EDMX.Models;
using System.Collections.Generic;

namespace CALMENO.BLL
{
    public class VariablesBLL
    {
        private DbRoutines _dbEngine;
        private int _ClientID;
        private string _dataPath = string.Empty;

        public VariablesBLL(string dataPath, DbRoutines dbEngine)
        {
            this._dbEngine = dbEngine;
            this._dataPath = dataPath;
            _ClientID = HelperBLL.ClientID;
        }

        public List<VARIABLE> GetRecord()
        {
            if (HelperBLL.SaveToDBF)
            {
                return new VariablesDAL(_dataPath, _dbEngine).GetRecord();
            }
            return null;
        }

        public List<VARIABLE> GetRecord(string GroupName)
        {
            if (HelperBLL.SaveToDBF)
            {
                return new VariablesDAL(_dataPath, _dbEngine).GetRecord(GroupName);

            }
            return null;

        }

        /// <summary>
        /// Returns one record for the long name, while GetRecordByLongNameAll below returns every
        /// match as a list.
        /// </summary>
        public VARIABLE GetRecordByLongName(string longName)
        {
            if (HelperBLL.SaveToDBF)
            {
                return new VariablesDAL(_dataPath, _dbEngine).GetRecordbyLongName(longName);

            }
            return null;

        }

        public List<VARIABLE> GetRecordByLongNameAll(string longName)
        {
            if (HelperBLL.SaveToDBF)
            {
                return new VariablesDAL(_dataPath, _dbEngine).GetRecordbyLongNameAll(longName);

            }
            return null;

        }
    }
}
