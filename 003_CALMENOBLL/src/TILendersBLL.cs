/*
 * Forwards lender queries and writes for a file to a new TiLendersDAL on each call in DBF mode.
 * When HelperBLL.SaveToDBF is false, reads give null and every check or write gives false.
 */
using CALMENO.DAL;
using CALMENO.DAL.DBF;
using CALMENO.DAL.EDMX.Models;
using CALMENO.DAL.EDMX;

namespace CALMENO.BLL
{
    public class TILendersBLL
    {
        private DbRoutines _dbEngine;
        private int _ClientID;
        private string _dataPath = string.Empty;

        public TILendersBLL(string dataPath, DbRoutines dbEngine)
        {
            this._dbEngine = dbEngine;
            this._dataPath = dataPath;
            _ClientID = HelperBLL.ClientID;
        }

        /// <summary>
        /// Returns true when the DAL returns a non-null record for this file number, UW code and
        /// policy number. It returns false both when the DAL returns null and outside DBF mode, so
        /// callers cannot tell those two cases apart.
        /// </summary>
        public bool UWCodePolicyExistsForFile(string fileNo, string UWCode, string PolicyNo)
        {
            if (HelperBLL.SaveToDBF)
            {
                TILENDER tILENDER = new TiLendersDAL(_dataPath, _dbEngine).GetRecord(fileNo, UWCode, PolicyNo);
                if (tILENDER != null)
                    return true;
                else
                    return false;
            }
            return false;
        }

        public TILENDER GetRecord(string FileNo)
        {
            if (HelperBLL.SaveToDBF)
            {
                return new TiLendersDAL(_dataPath, _dbEngine).GetRecord(FileNo);
            }
            return null;
        }

        public bool AddUpdateRecord(Tilender entItem, string FileNo)
        {
            if (HelperBLL.SaveToDBF)
            {
                // The object form calls the DAL's UpdateRecord, while the six-string overload
                // below calls AddUpdateRecord.
                return new TiLendersDAL(_dataPath, _dbEngine).UpdateRecord(entItem, FileNo);
            }
            else
            {
                return false;
            }
        }

        public bool AddUpdateRecord(string fileNo, string uwCode, string uwState, string uwArea, string uwAgentCode, string BatchID)
        {
            if (HelperBLL.SaveToDBF)
            {
                return new TiLendersDAL(_dataPath, _dbEngine).AddUpdateRecord(fileNo, uwCode, uwState, uwArea, uwAgentCode, BatchID);
            }
            else
            {
                return false;
            }
        }
    }
}
