/*
 * Lists recording instruments and adds new ones through RecInstrumDAL. Both calls are gated by
 * HelperBLL.SaveToDBF, giving null or false when it is off.
 */
using CALMENO.DAL.DBF;
using CALMENO.DAL.EDMX;
using System.Collections.Generic;

namespace CALMENO.BLL
{
    public class RecInstrumBLL
    {
        private CALMENO.DAL.DBF.DbRoutines _dbEngine;
        private int _ClientID;
        private string _dataPath = string.Empty;

        public RecInstrumBLL(string dataPath, CALMENO.DAL.DBF.DbRoutines dbEngine)
        {
            this._dbEngine = dbEngine;
            this._dataPath = dataPath;
            this._ClientID = HelperBLL.ClientID;
        }

        public List<RECINSTRUM> GetRecord()
        {
            if (HelperBLL.SaveToDBF)
            {
                return new RecInstrumDAL(this._dataPath, this._dbEngine).GetRecord();
            }
            return null;
        }



        /// <summary>
        /// The instrument name goes to the DAL as a bare string, and nothing is checked here before
        /// the call.
        /// </summary>
        public bool AddRecord(string Instrument)
        {
            if (HelperBLL.SaveToDBF)
            {
                return new RecInstrumDAL(this._dataPath, this._dbEngine).AddRecord(Instrument);
            }
            return false;
        }

    }
}
