/*
 * Routes OffcItem work for a file number and item event to a DBF data-access object created per
 * call, gated on HelperBLL.SaveToDBF. That work covers delete, read, add-or-update, last sequence
 * and field metadata. With the flag off, reads give null, writes false and the sequence 0.
 */
using CALMENO.DAL.DBF;
using CALMENO.DAL.EDMX.Models;

namespace CALMENO.BLL
{
    public class OffcItemBLL
    {
        DbRoutines _dbEngine;
        int _ClientID;

        private string _dataPath = string.Empty;

        public OffcItemBLL(string dataPath, DbRoutines dbEngine)
        {
            _dbEngine = dbEngine;
            _dataPath = dataPath;
            _ClientID = HelperBLL.ClientID;
        }

        public bool DeleteRecord(string fileNo, int ItemEvent)
        {
            return HelperBLL.SaveToDBF == true ? new DAL.DBF.OffcItemDAL(_dataPath, _dbEngine).DeleteRecord(fileNo, ItemEvent) : false;
        }

        public OffcItem GetRecord(string fileNo, int ItemEvent)
        {
            return HelperBLL.SaveToDBF == true ? new DAL.DBF.OffcItemDAL(_dataPath, _dbEngine).GetRecord(fileNo, ItemEvent) : null;

        }

        public bool AddUpdateRecord(string fileNo, OffcItem entItem)
        {
            return HelperBLL.SaveToDBF == true ? new DAL.DBF.OffcItemDAL(_dataPath, _dbEngine).AddupdateRecord(fileNo, entItem) : false;

        }
        public int GetLastSequence(string fileNo)
        {
            return HelperBLL.SaveToDBF == true ? new DAL.DBF.OffcItemDAL(_dataPath, _dbEngine).GetLastSequence(fileNo) : 0;
        }

        /// <summary>
        /// Results come back through the ref parameters. With the flag off they keep the caller's
        /// values, so initialize them before the call.
        /// </summary>
        public void GetFieldProperties(string propertyName, ref string fieldType, ref int fieldLength, ref int fieldDecimals)
        {
            if (HelperBLL.SaveToDBF == true)
                new DAL.DBF.OffcItemDAL(_dataPath, _dbEngine).GetFieldProperties(propertyName, ref fieldType, ref fieldLength, ref fieldDecimals);
        }
    }
}
