/*
 * Reads, deletes and updates property records through a new PropertyDAL for each call, with every
 * call gated by HelperBLL.SaveToDBF. A property can be found by file number and property number,
 * by its PropIdent alone, or listed for a whole file. When the flag is false, reads return null
 * and writes return false.
 */
using CALMENO.DAL.DBF;
using CALMENO.DAL.EDMX;
using System.Collections.Generic;

namespace CALMENO.BLL
{
    public class PropertyBLL
    {
        private CALMENO.DAL.DBF.DbRoutines _dbEngine;
        private int _ClientID;
        private string _dataPath = string.Empty;
        public PropertyBLL(string dataPath, CALMENO.DAL.DBF.DbRoutines dbEngine)
        {
            this._dbEngine = dbEngine;
            this._dataPath = dataPath;
            this._ClientID = HelperBLL.ClientID;
        }

        /// <summary>
        /// hideMessage defaults to false and is passed through unchanged to the DAL lookup by file
        /// and property number.
        /// </summary>
        public PROPERTY GetRecord(string fileNo,int propNo, bool hideMessage = false)
        {
            PROPERTY property = null;

            if (HelperBLL.SaveToDBF)
            {
                property = new PropertyDAL(this._dataPath, this._dbEngine).GetRecord(fileNo,propNo, hideMessage);
            }
            return property;
        }


        /// <summary>
        /// Returns the DAL's list of all properties under fileNo, or null when SaveToDBF is off.
        /// </summary>
        public List<PROPERTY> GetRecord(string fileNo)
        {
            List<PROPERTY> properties = null;

            if (HelperBLL.SaveToDBF)
            {
                properties = new PropertyDAL(this._dataPath, this._dbEngine).GetRecord(fileNo);
            }
            return properties;
        }


        public PROPERTY GetRecord(int PropIdent)
        {
            PROPERTY property = null;

            if (HelperBLL.SaveToDBF)
            {
                property = new PropertyDAL(this._dataPath, this._dbEngine).GetRecord(PropIdent);
            }
            return property;
        }

        public bool DeleteRecord(int PropertyIdentifier)
        {
            if (HelperBLL.SaveToDBF)
            {
                return new PropertyDAL(this._dataPath, this._dbEngine).DeleteRecord(PropertyIdentifier);
            }
            return false;
        }

        /// <summary>
        /// fileNo travels next to the entity, so the DAL receives the file to update under as a
        /// separate value rather than reading it from entItem here.
        /// </summary>
        public bool UpdateRecord(PROPERTY entItem, string fileNo)
        {
            if (HelperBLL.SaveToDBF)
            {
                return new PropertyDAL(this._dataPath, this._dbEngine).UpdateRecord(entItem, fileNo);
            }
            return false;
        }





    }
}
