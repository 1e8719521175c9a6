/*
 * Handles card-group lookup, add, rename and delete by passing each request to a new CardGroupsDAL
 * built from the stored path and engine. HelperBLL.SaveToDBF is read on every call, and when it is
 * false, lookups return null and changes return false without calling the DAL.
 */
#region NameSpaces

using CALMENO.DAL.EDMX;
using System.Collections.Generic;
using System.Linq;

#endregion NameSpaces

namespace CALMENO.BLL
{
    public class CardGroupsBLL
    {
        private DAL.DBF.DbRoutines _dbEngine;
        private int _ClientID;
        private string _dataPath = string.Empty;

        public CardGroupsBLL(string dataPath, DAL.DBF.DbRoutines dbEngine)
        {
            _dbEngine = dbEngine;
            _dataPath = dataPath;
            _ClientID = HelperBLL.ClientID;
        }

        public List<CARDGROUP> GetRecord()
        {
            if (HelperBLL.SaveToDBF)
            {
                // The list comes back sorted by group name in ascending order with the default
                // string comparer, whatever order the DAL returns.
                return new DAL.DBF.CardGroupsDAL(_dataPath, _dbEngine).GetRecord().OrderBy(i => i.CRDGRPNAME).ToList();
            }

            return null;
        }

        public CARDGROUP GetRecord(string GroupName)
        {
            if (HelperBLL.SaveToDBF)
            {
                return new DAL.DBF.CardGroupsDAL(_dataPath, _dbEngine).GetRecord(GroupName);
            }

            return null;
        }

        public bool DeleteRecord(int GroupID)
        {
            if (HelperBLL.SaveToDBF)
            {
                return new DAL.DBF.CardGroupsDAL(_dataPath, _dbEngine).DeleteRecord(GroupID);
            }

            return false;
        }

        public bool UpdateRecord(int GroupID, string groupName)
        {
            // Only the ID and name are set on a fresh entity, so every other CARDGROUP property
            // keeps its default. The entity is built even when SaveToDBF is off.
            CARDGROUP entItem = new CARDGROUP();
            entItem.CRDGRPID = GroupID;
            entItem.CRDGRPNAME = groupName;
            if (HelperBLL.SaveToDBF)
            {
                return new DAL.DBF.CardGroupsDAL(_dataPath, _dbEngine).UpdateRecord(entItem);
            }

            return false;
        }

        public bool AddRecord(CARDGROUP entItem)
        {
            if (HelperBLL.SaveToDBF)
            {
                return new DAL.DBF.CardGroupsDAL(_dataPath, _dbEngine).AddRecord(entItem);
            }

            return false;
        }
    }
}
