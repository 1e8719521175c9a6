/*
 * Reads and saves settlement charge items (SetlChrgs) through SetlChrgsDAL. Items can be fetched
 * for a whole file, for one item number, or for a list of item numbers merged into one result.
 * Every instance method is gated by HelperBLL.SaveToDBF and returns null or false when it is off.
 * The static GetNewItem builds a blank item with every field preset, so new rows start from known
 * empty, zero, false or DateTime.MinValue values.
 */
using CALMENO.DAL;
using CALMENO.DAL.DBF;
using CALMENO.DAL.EDMX;
using CALMENO.DAL.EDMX.Models;
using System;
using System.Collections.Generic;

namespace CALMENO.BLL
{
    public class SetlChrgsBLL
    {
        private CALMENO.DAL.DBF.DbRoutines _dbEngine;
        private int _ClientID;
        private string _dataPath = string.Empty;

        public SetlChrgsBLL(string dataPath, DbRoutines dbEngine)
        {
            this._dbEngine = dbEngine;
            this._dataPath = dataPath;
            this._ClientID = HelperBLL.ClientID;
        }

        /// <summary>
        /// Queries one DAL instance once per item number and concatenates the results in ItemNos
        /// order. For example, ItemNos ["1","2"] returning 2 and 3 rows gives 5 rows, and a
        /// repeated item number repeats its rows. An empty ItemNos returns an empty list. A null
        /// ItemNos makes the foreach throw.
        /// </summary>
        public List<SetlChrgs> GetRecord(string fileNo,List<string> ItemNos)
        {
            if (HelperBLL.SaveToDBF)
            {
                List<SetlChrgs> listToret = new List<SetlChrgs>();
                // One DAL instance is reused across the loop instead of being built once per item.
                SetlChrgsDAL setlChrgsDAL = new SetlChrgsDAL(this._dataPath, this._dbEngine);

                foreach (var itemNo in ItemNos)
                {
                    List<SetlChrgs> itemList = setlChrgsDAL.GetRecord(fileNo, itemNo);
                    // AddRange throws if the DAL returns null for any item, so each per-item call
                    // is expected to give a list.
                    listToret.AddRange(itemList);
                }

                return listToret;
            }
            return null;
        }
        /// <summary>
        /// Returns all settlement items under fileNo in a single DAL call.
        /// </summary>
        public List<SetlChrgs> GetRecord(string fileNo)
        {
            if (HelperBLL.SaveToDBF)
            {
                return new SetlChrgsDAL(this._dataPath, this._dbEngine).GetRecord(fileNo);
            }
            return null;
        }
        /// <summary>
        /// Narrows the query to one item number within the file.
        /// </summary>
        public List<SetlChrgs> GetRecord(string fileNo,string ItemNo)
        {
            if (HelperBLL.SaveToDBF)
            {
                return new SetlChrgsDAL(this._dataPath, this._dbEngine).GetRecord(fileNo, ItemNo);
            }
            return null;
        }

        /// <summary>
        /// Updates a single item under fileno, while the AddUpdateRecord overloads below let the
        /// DAL insert as well.
        /// </summary>
        public Boolean UpdateRecord(string fileno, SetlChrgs entITem)
        {
            
            if (HelperBLL.SaveToDBF)
            {
                return new SetlChrgsDAL(this._dataPath, this._dbEngine).UpdateRecord(fileno,entITem);
            }
            return false;
        }

        /// <summary>
        /// The whole list goes to the DAL in one call, and any per-item looping happens there
        /// rather than here.
        /// </summary>
        public Boolean AddUpdateRecord(string fileno, List<SetlChrgs> entItems)
        {
            if (HelperBLL.SaveToDBF)
            {
                return new SetlChrgsDAL(this._dataPath, this._dbEngine).AddUpdateRecord(fileno, entItems);
            }
            return false;
        }
        public Boolean AddUpdateRecord(string fileno, SetlChrgs entITem)
        {
            if (HelperBLL.SaveToDBF)
            {
                return new SetlChrgsDAL(this._dataPath, this._dbEngine).AddUpdateRecord(fileno, entITem);
            }
            return false;
        }

        /// <summary>
        /// Needs no instance, data path or SaveToDBF check, because nothing is read or written.
        /// </summary>
        public static SetlChrgs GetNewItem()
        {
            // The file number starts empty, so the caller must set SITMFILENO before the item can
            // belong to a file.
            SetlChrgs settlementItem = new SetlChrgs()
            {
                SITMFILENO = string.Empty
            };
            settlementItem.SITMNO = 0;
            settlementItem.SITMSUB = string.Empty;
            settlementItem.SITMDESC = string.Empty;
            settlementItem.SITMPAYCD = 0;
            settlementItem.SITMPAYEE = string.Empty;
            settlementItem.SITMNAME = string.Empty;
            settlementItem.SITMADDRX = string.Empty;
            settlementItem.SITMPOC = false;
            settlementItem.SITMPERCNT = 0;
            settlementItem.SITMREGZ = false;
            settlementItem.SITMDOCS = 0;
            settlementItem.SITMPAGES = 0;
            settlementItem.SITMANNUAL = 0;
            settlementItem.SITMMONTHS = 0;
            settlementItem.SITMMOAMT = 0;
            settlementItem.SITMMODUE = 0;
            settlementItem.SITMPROCOD = string.Empty;
            // The from and thru dates start at DateTime.MinValue rather than null, so code reading
            // them must treat MinValue as "not set".
            settlementItem.SITMFROM = DateTime.MinValue;
            settlementItem.SITMTHRU = DateTime.MinValue;
            settlementItem.SITMTOTAL = 0;
            settlementItem.SITMBUYER = 0;
            settlementItem.SITMSELLER = 0;
            settlementItem.SITMPOCSRC = 0;
            settlementItem.SITMGFE = false;
            settlementItem.SITMGFECRG = 0;
            settlementItem.SITMFRSTIN = false;
            settlementItem.SITMTOTCNG = false;
            settlementItem.SITMAPPGFE = false;
            settlementItem.SITMSHOWTS = false;
            settlementItem.SITMPOCAMT = 0;
            settlementItem.SITMPOCPAR = false;
            settlementItem.SITMACTION = string.Empty;
            return settlementItem;
        }
        
    }
}
