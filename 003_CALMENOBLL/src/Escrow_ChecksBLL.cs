/*
 * Counts Escrow_ChecksDAL rows for a bank code through a DBF data-access object created per call.
 * Exceptions from the DAL are rethrown to the caller.
 */
using CALMENO.DAL.DBF;
using CALMENO.DAL.EDMX.Models;
using System;

namespace CALMENO.BLL
{
    public class Escrow_ChecksBLL
    {
        DbRoutines _dbEngine;
        int _ClientID;
        private string _dataPath = string.Empty;

        public Escrow_ChecksBLL(string dataPath, DbRoutines dbEngine)
        {
            _dbEngine = dbEngine;
            _dataPath = dataPath;
            _ClientID = HelperBLL.ClientID;
        }

        public int GetCount(string BankCode)
        {
            try
            {
                if (HelperBLL.SaveToDBF == true)
                    return new DAL.DBF.Escrow_ChecksDAL(_dataPath, _dbEngine).GetCount(BankCode);


            }
            catch (Exception ex)
            {
                throw ex;
            }
            // Zero is returned when HelperBLL.SaveToDBF is off, as well as when the DAL finds no
            // rows.
            return 0;
        }
    }
}
