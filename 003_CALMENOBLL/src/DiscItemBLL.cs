/*
 * Reads and saves DISCITEM rows for a file number through a DBF data-access object created on each
 * call, gated on HelperBLL.SaveToDBF. It also builds blank items for callers to fill in. When the
 * flag is off, GetRecord returns null and UpdateRecord returns false.
 */
using CALMENO.DAL.DBF;
using System.Collections.Generic;
using System.Dynamic;
using CALMENO.DAL.EDMX;

namespace CALMENO.BLL
{
    public class DiscItemBLL
    {
        DbRoutines _dbEngine;
        int _ClientID;
        private string _dataPath = string.Empty;

        public DiscItemBLL(string dataPath, DbRoutines dbEngine)
        {
            _dbEngine = dbEngine;
            _dataPath = dataPath;
            _ClientID = HelperBLL.ClientID;
        }

        public List<DISCITEM> GetRecord(string fileNo)
        {

            if (HelperBLL.SaveToDBF == true)
                return new CALMENO.DAL.DBF.DiscItemsDAL(_dataPath, _dbEngine).GetRecord(fileNo);
            else
                return null;
        }

        /// <summary>
        /// Hands the whole list and the file number to the DAL in one call, and returns whatever
        /// the DAL reports.
        /// </summary>
        public bool UpdateRecord(List<CALMENO.DAL.EDMX.DISCITEM> items, string fileNo)
        {
            return HelperBLL.SaveToDBF == true ? new CALMENO.DAL.DBF.DiscItemsDAL(_dataPath, _dbEngine).UpdateRecord(items, fileNo) : false;

        }

        /// <summary>
        /// Static, so it needs no data path or engine. Text fields start as empty strings rather
        /// than null, LINENO and PAYEETYPE start at -1, amounts at 0, flags false, and FIRSTTIME
        /// and TITLEINCOM hold the strings "T" and "F".
        /// </summary>
        public static DAL.EDMX.DISCITEM GetNewItem()
        {
            DAL.EDMX.DISCITEM newItem = new DAL.EDMX.DISCITEM()
            {
                ID = 0,
                SECTION = string.Empty,
                LINENO = -1,
                DESCNAME = string.Empty,
                DESCKEY = string.Empty,
                PAYEETYPE = -1,
                PAYEECODE = string.Empty,
                PAYEENAME = string.Empty,
                PAYEEADDRS = string.Empty,
                PAIDATBUY = 0,
                PAIDPOCBUY = 0,
                PAIDATSEL = 0,
                PAIDPOCSEL = 0,
                PAIDLENDER = 0,
                PAIDOTHER = 0,
                PAIDTOTAL = 0,
                ANNUAL = 0,
                MONTHS = 0,
                PERMONTH = 0,
                PROCODE = string.Empty,
                PROINITIAL = 0,
                FINANCED = false,
                SELLERCRDT = false,
                TYPECODE = string.Empty,
                FIRSTTIME = "T",
                TITLEINCOM = "F",
                TITLEADJ = 0,
                WITHHOLD = 0,
                CHECK = 0
            };
            return newItem;
        }
    }
}
