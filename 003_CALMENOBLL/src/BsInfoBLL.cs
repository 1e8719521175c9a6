#region NameSpaces

using CALMENO.DAL.EDMX;
using CALMENO.DAL.EDMX.Models;
using System.Collections.Generic;
using System.Linq;

#endregion NameSpaces

namespace CALMENO.BLL
{
    public class BsInfoBLL
    {
        private DAL.DBF.DbRoutines _dbEngine;
        private int _ClientID;
        private string _dataPath = string.Empty;

        public BsInfoBLL(string dataPath, DAL.DBF.DbRoutines dbEngine)
        {
            _dbEngine = dbEngine;
            _dataPath = dataPath;
            _ClientID = HelperBLL.ClientID;
        }

        /// <summary>
        /// Returns null when the dBase store is not in use.
        /// </summary>
        public List<BSINFO> GetRecord(string fileNo)
        {
            List<BSINFO> bsInfos = null;

            if (HelperBLL.SaveToDBF)
            {
                bsInfos = new DAL.DBF.BsInfoDAL(_dataPath, _dbEngine).GetRecord(fileNo);
            }

            return bsInfos;
        }

        /// <summary>
        /// Pairs each buyer or seller with its corporate details. Only rows with BSTYPE "C" get a
        /// match, and the match is the first corporate row whose CORPFLAG and CORPORDER equal the
        /// party's BSFLAG and BSORDER. cCorpClass stays null for other party types, and also when no
        /// corporate row has that flag and order.
        /// </summary>
        public List<BuyerSeller> GetRecord(string fileNo, bool IncludeBsCorp)
        {
            List<BSINFO> bsInfos = null;
            List<BSCORP> bsCorp = null;
            List<BuyerSeller> buyerSellers = new List<BuyerSeller>();

            if (HelperBLL.SaveToDBF)
            {
                bsInfos = new DAL.DBF.BsInfoDAL(_dataPath, _dbEngine).GetRecord(fileNo);
                // Both lists are read for the same file number, so matching on flag and order only
                // pairs rows from one file.
                bsCorp = new DAL.DBF.BsCorpDAL(_dataPath, _dbEngine).GetRecord(fileNo);
            }

            foreach (var bsInfo in bsInfos)
            {
                BuyerSeller buyerSeller = new BuyerSeller();
                buyerSeller.bsInfo = bsInfo;
                if (bsInfo.BSTYPE == "C")
                {
                    buyerSeller.cCorpClass = bsCorp.Where(i => i.CORPFLAG == bsInfo.BSFLAG && i.CORPORDER == bsInfo.BSORDER).FirstOrDefault();
                }
                buyerSellers.Add(buyerSeller);
            }

            return buyerSellers;
        }

        /// <summary>
        /// Passes bsFlag on to the data layer together with the file number.
        /// </summary>
        public bool UpdateRecord(List<BSINFO> entItems, string fileNo, string bsFlag)
        {
            if (HelperBLL.SaveToDBF)
            {
                return new DAL.DBF.BsInfoDAL(_dataPath, _dbEngine).UpdateRecord(entItems, fileNo, bsFlag);
            }

            return false;
        }

        /// <summary>
        /// Passes only the rows and the file number to the data layer, with no flag.
        /// </summary>
        public bool UpdateRecord(List<BSINFO> entItems, string fileNo)
        {
            if (HelperBLL.SaveToDBF)
            {
                return new DAL.DBF.BsInfoDAL(_dataPath, _dbEngine).UpdateRecord(entItems, fileNo);
            }

            return false;
        }

        /// <summary>
        /// A party is identified by file number, flag and order, so the order must be the one
        /// stored on the row.
        /// </summary>
        public bool DeleteRecord(string fileNo, string bsFlag, int bsOrder)
        {
            if (HelperBLL.SaveToDBF)
            {
                return new DAL.DBF.BsInfoDAL(_dataPath, _dbEngine).DeleteRecord(fileNo, bsFlag, bsOrder);
            }

            return false;
        }
    }
}
