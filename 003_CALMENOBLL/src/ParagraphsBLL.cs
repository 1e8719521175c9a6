/*
 * Fetches paragraph records filtered by a type string from ParagraphsDAL, gated by
 * HelperBLL.SaveToDBF.
 */
using CALMENO.DAL.DBF;
using CALMENO.DAL.EDMX;
using System;
using System.Collections.Generic;

namespace CALMENO.BLL
{
    public class ParagraphsBLL
    {
        private CALMENO.DAL.DBF.DbRoutines _dbEngine;
        private int _ClientID;
        private string _dataPath = string.Empty;

        public ParagraphsBLL(string dataPath, CALMENO.DAL.DBF.DbRoutines dbEngine)
        {
            this._dbEngine = dbEngine;
            this._dataPath = dataPath;
            this._ClientID = HelperBLL.ClientID;
        }



        public List<PARAGRAPH> GetRecord(string Type)
        {
            // The list starts as null, so when SaveToDBF is false the caller gets null, not an
            // empty list.
            List<PARAGRAPH> list = null;

            if (HelperBLL.SaveToDBF)
            {
                // Type is forwarded unchanged, and no trimming or validation happens at this
                // level.
                list = new ParagraphsDAL(this._dataPath, this._dbEngine).GetRecord(Type);

            }
            return list;
        }



    }
}
