/*
 * Wraps TiEndorsementsDAL to read, add, update and delete a file's endorsement rows, and supplies
 * a blank endorsement. Most methods test a copy of the SaveToDBF flag taken at construction, so a
 * later change to the flag does not affect them. The six-argument UpdateRecord reads
 * HelperBLL.SaveToDBF at call time instead. Outside DBF mode, reads return null and writes return
 * false.
 */
using CALMENO.DAL.DBF;
using CALMENO.DAL.EDMX.Models;
using System;
using System.Collections.Generic;

namespace CALMENO.BLL
{
    public class TIEndorsementsBLL
    {
        private DbRoutines _dbEngine;
        private int _ClientID;
        /// <summary>
        /// Snapshot of HelperBLL.SaveToDBF taken in the constructor and tested by every method
        /// except the six-argument UpdateRecord.
        /// </summary>
        private bool _SaveToDBF;
        private string _dataPath = string.Empty;

        public TIEndorsementsBLL(string dataPath, DbRoutines dbEngine)
        {
            this._dbEngine = dbEngine;
            this._dataPath = dataPath;
            _ClientID = HelperBLL.ClientID;
            _SaveToDBF = HelperBLL.SaveToDBF;
        }

        public List<TIEndorsements> GetRecord(string fileNo)
        {
            if (_SaveToDBF)
            {
                return new TiEndorsementsDAL(_dataPath, _dbEngine).GetRecord(fileNo);
            }
            return null;
        }

        public List<TIEndorsements> GetRecord(string fileNo, string uwCode, string UWArea, string UWState)
        {
            if (_SaveToDBF)
            {
                // The DAL takes the keys in the order uwCode, UWState, UWArea, fileNo, which
                // differs from this method's parameters; keep that mapping when editing.
                return new TiEndorsementsDAL(_dataPath, _dbEngine).GetRecord(uwCode, UWState, UWArea, fileNo);
            }
            return null;
        }

        public bool AddRecord(TIEndorsements entItem, string fileNo)
        {
            if (_SaveToDBF)
            {
                return new TiEndorsementsDAL(_dataPath, _dbEngine).AddRecord(entItem, fileNo);
            }
            else
                return false;
        }

        public bool UpdateRecord(TIEndorsements entItem, string fileNo)
        {
            if (_SaveToDBF)
            {
                return new TiEndorsementsDAL(_dataPath, _dbEngine).UpdateRecord(entItem, fileNo);
            }
            else
                return false;
        }

        public bool DeleteRecord(string FileNo, string UWCode, string uwState, string uwArea, string EndorsementName)
        {
            if (_SaveToDBF)
            {
                // The DAL expects EndorsementName first and FileNo last, the reverse of this
                // method's parameter order.
                return new TiEndorsementsDAL(_dataPath, _dbEngine).DeleteRecord(EndorsementName, UWCode, uwState, uwArea, FileNo);
            }
            else
                return false;
        }

        public bool DeleteRecord(string FileNo, string EndorsementName)
        {
            if (_SaveToDBF)
            {
                // This two-key form passes only the endorsement name and file number, without UW
                // code, state or area.
                return new TiEndorsementsDAL(_dataPath, _dbEngine).DeleteRecord(EndorsementName, FileNo);
            }
            else
                return false;
        }

        public bool UpdateRecord(string fileNo, string uwCode, string uwState, string uwArea, string UWAgentCode, string BatchID)
        {
            // Reads the live flag rather than _SaveToDBF, so this overload can take a different
            // branch than the others on the same instance.
            if (HelperBLL.SaveToDBF)
            {
                return new TiEndorsementsDAL(_dataPath, _dbEngine).UpdateRecord(fileNo, uwCode, uwState, uwArea, UWAgentCode, BatchID);
            }
            else
            {
                return false;
            }
        }

        /// <summary>
        /// Every field set here gets a neutral value: empty strings for codes and numbers, zero
        /// dollar amounts, DateTime.MinValue for both dates, -1 for both times, STATUS "T" and
        /// ENDHUD "F". The method is static, so it needs no data path or engine.
        /// </summary>
        public static TIEndorsements Initialize()
        {
            var temp = new TIEndorsements();
            temp.UWCODE = string.Empty;
            temp.UWSTATE = string.Empty;
            temp.UWAREA = string.Empty;
            temp.ENDNAME = string.Empty;
            temp.ENDNUMBER = string.Empty;
            temp.POLICYCD = string.Empty;
            temp.POLICYNO = string.Empty;
            temp.PREMIUMDLR = 0;
            temp.REMITDLR = 0;
            temp.ISSUEDATE = DateTime.MinValue;
            temp.ISSUETIME = -1;
            temp.EFFDATE = DateTime.MinValue;
            temp.EFFTIME = -1;
            temp.STATUS = "T";
            temp.BATCHID = string.Empty;
            temp.AGENTCODE = string.Empty;
            temp.ENDHUD = "F";

            return temp;
        }
    }
}
