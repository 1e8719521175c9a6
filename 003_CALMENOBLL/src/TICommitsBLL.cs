/*
 * Reads and writes commitment records for a file only in DBF mode, through a new TiCommitsDAL
 * built on each call from the data path and engine. When HelperBLL.SaveToDBF is false, every
 * method returns null or false without touching any store.
 */
using CALMENO.DAL.DBF;
using CALMENO.DAL.EDMX.Models;

namespace CALMENO.BLL
{
    public class TICommitsBLL
    {
        private DbRoutines _dbEngine;
        private int _ClientID;
        private string _dataPath = string.Empty;

        public TICommitsBLL(string dataPath, DbRoutines dbEngine)
        {
            this._dbEngine = dbEngine;
            this._dataPath = dataPath;
            _ClientID = HelperBLL.ClientID;
        }

        public Ticommits GetRecord(string FileNo)
        {
            if (HelperBLL.SaveToDBF)
            {
                return new TiCommitsDAL(_dataPath, _dbEngine).GetRecord(FileNo);
            }
            return null;
        }

        /// <summary>
        /// In DBF mode the DAL may set fileNoUsed. Otherwise false is returned and fileNoUsed keeps
        /// the value the caller passed.
        /// </summary>
        public bool UWCommitmentNumberUsed(string fileno, string uwCode, string uwState, string CommitNo, ref string fileNoUsed)
        {
            if (HelperBLL.SaveToDBF)
            {
                return new TiCommitsDAL(_dataPath, _dbEngine).UWCommitmentNumberUsed(fileno, uwCode, uwState, CommitNo, ref fileNoUsed);
            }
            else
            {
                return false;
            }
        }

        public bool AddUpdateRecord(Ticommits entItem, string FileNo)
        {
            if (HelperBLL.SaveToDBF)
            {
                // The object overload maps to the DAL's UpdateRecord, while the four-string
                // overload below maps to its AddUpdateRecord.
                return new TiCommitsDAL(_dataPath, _dbEngine).UpdateRecord(entItem, FileNo);
            }
            else
            {
                return false;
            }
        }

        public bool AddUpdateRecord(string fileNo, string uwCode, string uwState, string uwArea)
        {
            if (HelperBLL.SaveToDBF)
            {
                return new TiCommitsDAL(_dataPath, _dbEngine).AddUpdateRecord(fileNo, uwCode, uwState, uwArea);
            }
            else
            {
                return false;
            }
        }
    }
}
