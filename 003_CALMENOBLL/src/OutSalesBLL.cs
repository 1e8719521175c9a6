/*
 * Deletes the out-sales entry matching both a file number and PropIdent through a new OutSalesDAL,
 * only while HelperBLL.SaveToDBF is set. With the flag off it returns false and deletes nothing.
 */
using CALMENO.DAL.DBF;
using CALMENO.DAL.EDMX;

namespace CALMENO.BLL
{
    public class OutSalesBLL
    {
        private CALMENO.DAL.DBF.DbRoutines _dbEngine;
        private int _ClientID;
        private string _dataPath = string.Empty;

        public OutSalesBLL(string dataPath, CALMENO.DAL.DBF.DbRoutines dbEngine)
        {
            this._dbEngine = dbEngine;
            this._dataPath = dataPath;
            this._ClientID = HelperBLL.ClientID;
        }

        public bool DeleteRecord(string fileNo, int PropIdent)
        {
            if (HelperBLL.SaveToDBF)
            {
                return new OutSalesDAL(this._dataPath, this._dbEngine).DeleteRecord(fileNo, PropIdent);

            }
            return false;
        }

    }
}
