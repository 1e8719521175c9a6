/*
 * Reads, adds, updates and deletes UW code records through UwCodesDAL, with single records keyed
 * by UW code, state and area, and provides a blank record to fill in. Every instance method checks
 * HelperBLL.SaveToDBF on each call and builds a fresh DAL. Outside DBF mode, reads return null and
 * writes return false, with no other store behind them. Results come straight from the DAL without
 * filtering or reshaping.
 */
using CALMENO.DAL;
using CALMENO.DAL.DBF;
using CALMENO.DAL.EDMX;
using CALMENO.DAL.EDMX.Models;
using System.Collections.Generic;

namespace CALMENO.BLL
{
    public class UWCodesBLL
    {
        private DbRoutines _dbEngine;
        private int _ClientID;
        private string _dataPath = string.Empty;

        public UWCodesBLL(string dataPath, DbRoutines dbEngine)
        {
            this._dbEngine = dbEngine;
            this._dataPath = dataPath;
            _ClientID = HelperBLL.ClientID;
        }

        /// <summary>
        /// OnlyCodeandName is passed straight to the DAL, which decides how much of each record to
        /// fill.
        /// </summary>
        public List<UWCodes> GetRecord(bool OnlyCodeandName)
        {
            if (HelperBLL.SaveToDBF)
            {
                 return new UwCodesDAL(_dataPath, _dbEngine).GetRecord(OnlyCodeandName);
            }
            return null;
        }

        /// <summary>
        /// Returns a list for one code, whereas the three-key overload below returns a single
        /// record for code, state and area.
        /// </summary>
        public List<UWCodes> GetRecordByCode(string uwCode)
        {
            if (HelperBLL.SaveToDBF)
            {
                return new UwCodesDAL(_dataPath, _dbEngine).GetRecordByCode(uwCode);

            }
            return null;
        }

        /// <summary>
        /// Both code and name go to the DAL as given; the DAL decides how they are matched.
        /// </summary>
        public List<UWCodes> GetRecord(string uwCode, string uwName)
        {
            if (HelperBLL.SaveToDBF)
            {
                return new UwCodesDAL(_dataPath, _dbEngine).GetRecord(uwCode, uwName);
            }
            return null;

        }

        /// <summary>
        /// The same code, state and area triple that DeleteRecord takes picks out the one record
        /// returned here.
        /// </summary>
        public UWCodes GetRecord(string UWCode, string uwState, string uwArea)
        {
            if (HelperBLL.SaveToDBF)
            {
                return new UwCodesDAL(_dataPath, _dbEngine).GetRecord(UWCode, uwState, uwArea);
            }
            return null;

        }

        /// <summary>
        /// Returns the area strings the DAL finds for a code and state, such as for filling a
        /// choice list before a three-key lookup.
        /// </summary>
        public List<string> GetUWAreas(string UWCode, string uwState)
        {
            if (HelperBLL.SaveToDBF)
            {
                return new UwCodesDAL(_dataPath, _dbEngine).GetUWAreas(UWCode, uwState);
            }
            return null;

        }

        public bool UpdateRecord(UWCodes entItem)
        {
            if (HelperBLL.SaveToDBF)
            {
                return new UwCodesDAL(_dataPath, _dbEngine).UpdateRecord(entItem);
            }
            else
                return false;
        }

        public bool AddRecord(UWCodes entItem)
        {
            if (HelperBLL.SaveToDBF)
            {
                return new UwCodesDAL(_dataPath, _dbEngine).AddRecord(entItem);
            }
            else
                return false;
        }

        public bool DeleteRecord(string UWCode, string uwState, string uwArea)
        {
            if (HelperBLL.SaveToDBF)
            {
                return new UwCodesDAL(_dataPath, _dbEngine).DeleteRecord(UWCode, uwState, uwArea);
            }
            else
                return false;
        }

        /// <summary>
        /// Sets each field it touches to a blank value: string.Empty for every string and 0 for the
        /// four numeric fields ENDREMIT, POLREMIT, REMITOPT and SIMOCHRG. Any field not set here
        /// keeps the value the UWCodes constructor gives it. The method is static, so callers can
        /// get a blank record without a data path or engine, fill it in and pass it to AddRecord.
        /// </summary>
        public static UWCodes Initialize()
        {
            var temp = new UWCodes();
            temp.BATCHIDS = string.Empty;
            temp.CHKLPOLNOS = string.Empty;
            temp.CHKOPOLNOS = string.Empty;
            temp.EMAILADDR = string.Empty;
            temp.ENDREMIT = 0;
            temp.LPOLNOSF1 = string.Empty;
            temp.LPOLNOSF2 = string.Empty;
            temp.LPOLNOSF3 = string.Empty;
            temp.LPOLNOST1 = string.Empty;
            temp.LPOLNOST2 = string.Empty;
            temp.LPOLNOST3 = string.Empty;
            temp.MUWCODE = string.Empty;
            temp.OPOLNOSF1 = string.Empty;
            temp.OPOLNOSF2 = string.Empty;
            temp.OPOLNOSF3 = string.Empty;
            temp.OPOLNOST1 = string.Empty;
            temp.OPOLNOST2 = string.Empty;
            temp.OPOLNOST3 = string.Empty;
            temp.POLREMIT = 0;
            temp.REMITOPT = 0;
            temp.REMITPAYEE = string.Empty;
            temp.SIMOCHRG = 0;
            temp.UWAGNTCODE = string.Empty;
            temp.UWAREA = string.Empty;
            temp.UWAUTOCNUM = string.Empty;
            temp.UWCITY = string.Empty;
            temp.UWCNUMSEED = string.Empty;
            temp.UWDOCSPATH = string.Empty;
            temp.UWFAX = string.Empty;
            temp.UWNAME = string.Empty;
            temp.UWPHONE = string.Empty;
            temp.UWPHONE2 = string.Empty;
            temp.UWSTATE = string.Empty;
            temp.UWSTRET1 = string.Empty;
            temp.UWSTRET2 = string.Empty;
            temp.UWSTUSE = string.Empty;
            temp.UWZIP = string.Empty;

            return temp;
        }
    }
}
