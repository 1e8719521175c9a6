/*
 * Reads, deletes and saves salesperson records through a new SalesPersnDAL on each call, gated by
 * HelperBLL.SaveToDBF. When the flag is false, lookups return null and writes return false. The
 * class also exposes a public constant and a static CCMasterExt field alongside the instance
 * methods.
 */
using CALMENO.DAL.DBF;
using CALMENO.DAL.EDMX;
using CALMENO.DAL.EDMX.Models;
using System.Collections.Generic;

namespace CALMENO.BLL
{
    public class SalesPersnBLL
    {
        private CALMENO.DAL.DBF.DbRoutines _dbEngine;
        private int _ClientID;
        private string _dataPath = string.Empty;
        public const short cashSaleTxCode = 3;

        public SalesPersnBLL(string dataPath, CALMENO.DAL.DBF.DbRoutines dbEngine)
        {
            this._dbEngine = dbEngine;
            this._dataPath = dataPath;
            this._ClientID = HelperBLL.ClientID;
        }

        /// <summary>
        /// Being static, this single value is shared by every SalesPersnBLL instance and by any
        /// code that reaches it through the type.
        /// </summary>
        public static CCMasterExt ccMaster;

        /// <summary>
        /// salesNumber is the key passed to the DAL, and the result stays null if SaveToDBF is
        /// false.
        /// </summary>
        public SALESPERSN GetRecord(int salesNumber)
        {
            SALESPERSN salesPerson = null;

            if (HelperBLL.SaveToDBF)
            {
                salesPerson = new SalesPersnDAL(this._dataPath, this._dbEngine).GetRecord(salesNumber);
            }
            return salesPerson;
        }

        public List<SALESPERSN> GetRecord()
        {
            if (HelperBLL.SaveToDBF)
            {
                return new SalesPersnDAL(this._dataPath, this._dbEngine).GetRecord();
            }
            return null;
        }

        



        public bool DeleteRecord(int ID)
        {
            if (HelperBLL.SaveToDBF)
            {
                return new SalesPersnDAL(this._dataPath, this._dbEngine).DeleteRecord(ID);
            }
            return false;
        }

        /// <summary>
        /// Both adding and updating go through the DAL's UpdateRecord, so this method does no
        /// separate insert.
        /// </summary>
        public bool AddUpdateRecord(SALESPERSN entItem)
        {
            if (HelperBLL.SaveToDBF)
            {
                return new SalesPersnDAL(this._dataPath, this._dbEngine).UpdateRecord(entItem);
            }
            return false;
        }



    }
}
