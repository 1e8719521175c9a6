/*
 * Passes CUSTSSVC reads and writes through to a DBF data-access object created per call, gated on
 * HelperBLL.SaveToDBF. With the flag off, reads give null while update, add and delete all report
 * true, even though nothing was written.
 */
using CALMENO.DAL.DBF;
using CALMENO.DAL.EDMX;
using System.Collections.Generic;

namespace CALMENO.BLL
{
    public class CustsSvcsBLL
    {
        DbRoutines _dbEngine;
        int _ClientID;
        private string _dataPath = string.Empty;

        public CustsSvcsBLL(string dataPath, DbRoutines dbEngine)
        {
            _dbEngine = dbEngine;
            _dataPath = dataPath;
            _ClientID = HelperBLL.ClientID;
        }

        public List<DAL.EDMX.CUSTSSVC> GetRecord()
        {
            // Starts as null so that the flag-off path returns null.
            List<DAL.EDMX.CUSTSSVC> retVal = null;

            if (HelperBLL.SaveToDBF == true)
                retVal = new DAL.DBF.CustsSvcsDAL(_dataPath, _dbEngine).GetRecord();

            return retVal;
        }

        public List<DAL.EDMX.CUSTSSVC> GetRecord(string Code)
        {
            List<DAL.EDMX.CUSTSSVC> retVal = null;

            if (HelperBLL.SaveToDBF == true)
                retVal = new DAL.DBF.CustsSvcsDAL(_dataPath, _dbEngine).GetRecord(Code);

            return retVal;
        }

        public bool UpdateRecord(DAL.EDMX.CUSTSSVC entItem)
        {
            return HelperBLL.SaveToDBF == true ? new DAL.DBF.CustsSvcsDAL(_dataPath, _dbEngine).UpdateRecord(entItem) : true;
        }

        /// <summary>
        /// RecordExists is passed by ref straight to the DAL, which may set it. With the flag off
        /// it keeps the caller's value and the method returns true.
        /// </summary>
        public bool AddRecord(DAL.EDMX.CUSTSSVC entItem, ref bool RecordExists)
        {

            return HelperBLL.SaveToDBF == true ? new DAL.DBF.CustsSvcsDAL(_dataPath, _dbEngine).AddRecord(entItem, ref RecordExists) : true;
        }

        public bool DeleteRecord(long ID)
        {
            return HelperBLL.SaveToDBF == true ? new DAL.DBF.CustsSvcsDAL(_dataPath, _dbEngine).DeleteRecord(ID) : true;
        }


    }
}
