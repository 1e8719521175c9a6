/*
 * Routes reads, deletes and updates of CRITITEM records to a DBF data-access object that is built
 * fresh on each call from the stored data path and engine. Every method checks HelperBLL.SaveToDBF
 * first. When it is false, reads return null and writes return false without touching storage.
 */
using CALMENO.DAL.DBF;
using System.Collections.Generic;
using System.Dynamic;

namespace CALMENO.BLL
{
    public class CritItemsBLL
    {
        DbRoutines _dbEngine;
        int _ClientID;
        private string _dataPath = string.Empty;

        public CritItemsBLL(string dataPath, CALMENO.DAL.DBF.DbRoutines dbEngine)
        {
            _dbEngine = dbEngine;
            _dataPath = dataPath;
            // The client ID is copied once here. A later change to HelperBLL.ClientID does not
            // reach an existing instance.
            _ClientID = HelperBLL.ClientID;
        }

        public List<CALMENO.DAL.EDMX.CRITITEM> GetRecord(string fileNo)
        {
            if (HelperBLL.SaveToDBF == true)
                return new CALMENO.DAL.DBF.CritItemsDAL(_dataPath, _dbEngine).GetRecord(fileNo);
            else
                return null;
        }

        public CALMENO.DAL.EDMX.CRITITEM GetRecord(int ID)
        {
            if (HelperBLL.SaveToDBF == true)
                return new CALMENO.DAL.DBF.CritItemsDAL(_dataPath, _dbEngine).GetRecord(ID);
            else
                return null;
        }

        public bool DeleteRecord(string fileNo)
        {
            return HelperBLL.SaveToDBF == true ? new CALMENO.DAL.DBF.CritItemsDAL(_dataPath, _dbEngine).DeleteRecord(fileNo) : false;
        }

        public bool UpdateRecord(string FileNo, int ID, string MtgPayeeNameAddress)
        {
            return HelperBLL.SaveToDBF == true ? new CALMENO.DAL.DBF.CritItemsDAL(_dataPath, _dbEngine).UpdateRecord(FileNo, ID, MtgPayeeNameAddress) : false;
        }
    }
}
