/*
 * Removes parcel records through a new ParcelDAL, either for a whole file number or for one
 * property within it. Each overload returns false without a DAL call when HelperBLL.SaveToDBF is
 * false.
 */
using CALMENO.DAL.DBF;
using CALMENO.DAL.EDMX;

namespace CALMENO.BLL
{
    public class ParcelBLL
    {
        private CALMENO.DAL.DBF.DbRoutines _dbEngine;
        private int _ClientID;
        private string _dataPath = string.Empty;

        public ParcelBLL(string dataPath, CALMENO.DAL.DBF.DbRoutines dbEngine)
        {
            this._dbEngine = dbEngine;
            this._dataPath = dataPath;
            this._ClientID = HelperBLL.ClientID;
        }

        

        public bool DeleteRecord(string FileNo)
        {
            if (HelperBLL.SaveToDBF)
            {
                return new ParcelDAL(this._dataPath, this._dbEngine).DeleteRecord(FileNo);
            }
            return false;
        }
        /// <summary>
        /// Adds propId to the file number so the delete is narrowed to one property, where the
        /// single-argument overload passes only FileNo.
        /// </summary>
        public bool DeleteRecord(string FileNo,long propId)
        {
            if (HelperBLL.SaveToDBF)
            {
                return new ParcelDAL(this._dataPath, this._dbEngine).DeleteRecord(FileNo, propId);
            }
            return false;
        }



    }
}
