/*
 * Routes sub-condo lookups, code listings and edits to one of two stores, chosen on each call by
 * HelperBLL.SaveToDBF. In DBF mode the work goes to a SubCondoDAL built from the data path and
 * DbRoutines engine. Otherwise it goes to the static CALMENO.DAL.SubCondoDAL methods, keyed by the
 * client ID. The flag is read per call, so one instance follows any change to it, and each DBF
 * call builds a fresh DAL, so no DAL state carries between calls.
 */
using System.Collections.Generic;
using System.Linq;
using CALMENO.DAL.DBF;
using CALMENO.DAL.EDMX;

namespace CALMENO.BLL
{
    public class SubCondoBLL
    {
        private DbRoutines _dbEngine;
        /// <summary>
        /// Copied from HelperBLL.ClientID once in the constructor, so a later change there does not
        /// reach this instance.
        /// </summary>
        private int _ClientID;
        private string _dataPath = string.Empty;

        public SubCondoBLL(string dataPath, DbRoutines dbEngine)
        {
            this._dbEngine = dbEngine;
            this._dataPath = dataPath;
            _ClientID = HelperBLL.ClientID;
        }

        public SUBCONDO GetRecord(string Code)
        {
            if (HelperBLL.SaveToDBF)
            {
                return new SubCondoDAL(_dataPath, _dbEngine).GetRecord(Code);
            }
            else
            {
                return CALMENO.DAL.SubCondoDAL.GetSubCondoByCode(Code, _ClientID);
            }
        }

        public Dictionary<int, string> GetCodes()
        {
            if (HelperBLL.SaveToDBF)
            {
                // ToDictionary throws if two records share a SubCondoID, so a repeated ID stops
                // the whole listing.
                var values = new SubCondoDAL(_dataPath, _dbEngine).GetRecord()
                                    .ToDictionary(i => i.SubCondoID, i => i.CODE);

                return values;
            }
            else
            {
                return CALMENO.DAL.SubCondoDAL.GeSubCondoNames(_ClientID);
            }
        }

        public bool AddRecord(SUBCONDO condo)
        {
            if (HelperBLL.SaveToDBF)
            {
                return new SubCondoDAL(_dataPath, _dbEngine).AddRecord(condo);
            }
            else
            {
                // This branch returns true whenever AddSubCondo returns without throwing; nothing
                // from that call is checked.
                CALMENO.DAL.SubCondoDAL.AddSubCondo(condo, _ClientID);
                return true;
            }
        }

        public bool UpdateRecord(SUBCONDO condo, int SubCondoID)
        {
            if (HelperBLL.SaveToDBF)
            {
                // The DBF store locates the row from the condo object alone; SubCondoID is used
                // only by the database branch.
                return new SubCondoDAL(_dataPath, _dbEngine).UpdateRecord(condo);
            }
            else
            {
                CALMENO.DAL.SubCondoDAL.UpdateSubCondo(SubCondoID, condo, _ClientID);
                return true;
            }
        }

        public bool DeleteRecord(string Code, int SubCondoID)
        {
            if (HelperBLL.SaveToDBF)
            {
                // DBF deletes by Code and the database by SubCondoID, so callers must pass both to
                // serve either mode.
                return new SubCondoDAL(_dataPath, _dbEngine).DeleteRecord(Code);
            }
            else
            {
                CALMENO.DAL.SubCondoDAL.DeleteSubCondo(SubCondoID, _ClientID);
                return true;
            }
        }
    }
}
