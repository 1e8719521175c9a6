/*
 * Manages ESCROW_BANKS records. It builds a blank record with defaults and routes list,
 * single-record, update and delete calls to a DBF data-access object created per call. Each routed
 * call checks HelperBLL.SaveToDBF first; when it is false, reads fall through to null and writes
 * to false. Exceptions from the DAL are caught and rethrown, so they still reach the caller.
 */
using CALMENO.DAL.DBF;
using CALMENO.DAL.EDMX;
using CALMENO.DAL.EDMX.Models;
using System;
using System.Collections.Generic;

namespace CALMENO.BLL
{
    public class Escrow_BanksBLL
    {
        DbRoutines _dbEngine;
        int _ClientID;

        private string _dataPath = string.Empty;
        public Escrow_BanksBLL(string dataPath, DbRoutines dbEngine)
        {
            _dbEngine = dbEngine;
            _dataPath = dataPath;
            _ClientID = HelperBLL.ClientID;
        }

        /// <summary>
        /// Every text field set here starts as an empty string, every numeric field as zero and
        /// every flag as false. A new bank therefore reaches the form or the DAL with none of these
        /// fields null.
        /// </summary>
        public ESCROW_BANKS Initialize_Field_Values()
        {
            ESCROW_BANKS entItem = new ESCROW_BANKS()
            {
                BankCode = string.Empty,
                BankName = string.Empty,
                Address1 = string.Empty,
                Address2 = string.Empty,
                CityState = string.Empty,
                BankAccountNo = string.Empty,
                Phone = string.Empty,
                BankBegBal = 0,
                BankEndBal = 0,
                BankStmBal = 0,
                BankAdjTrn = 0,
                BankAcctMO = 0,
                BankAcctTDA = 0,
                BankAcctYR = 0,
                BankRecoMO = 0,
                BankRecoDA = 0,
                BankRecoYR = 0,
                BankWipdMO = 0,
                BankWipdDA = 0,
                BankWipdYR = 0,
                BankPurgMO = 0,
                BankPurgDA = 0,
                BankPurgYR = 0,
                BankStmCrd = 0,
                BankStmChg = 0,
                BankVchrNO = 0,
                BciAcctSTC = 0,
                BCIAcctENC = 0,
                BCICknoSTC = 0,
                BCICknoENC = 0,
                BCIDateENC = 0,
                BCIDateFMT = 0,
                BCIAmtSTC = 0,
                BCIAmtENC = 0,
                BankDteTYP = 0,
                BankCkSTK = string.Empty,
                BankCkpPOS = string.Empty,
                ChkCopies = 0,
                ChkInvtory = false,
                ChkLowNme = 0,
                ChkHinNmbr = 0,
                PPUsePp = false,
                AuditTrail = false,
                MdyMoStmts = false,
                BankCkPPR = 0,
                BankABANo = string.Empty,
                BankAutoDT = false,
                PRTSecLine = false,
                SecLineX = 0,
                SecLineY = 0,
                SecLineAng = 0
            };
            return entItem;
        }

        /// <summary>
        /// OnlyBankNames is handed to the DAL unchanged, and the DAL decides what it limits.
        /// </summary>
        public List<ESCROW_BANKS> GetRecord(bool OnlyBankNames)
        {
            try
            {
                if (HelperBLL.SaveToDBF == true)
                    return new DAL.DBF.ESCROW_BANKSsDAL(_dataPath, _dbEngine).GetRecord(OnlyBankNames);

            }
            catch (Exception ex)
            {
                throw ex;
            }
            // Reached only when the flag is off, because the flag-on branch either returns or
            // rethrows.
            return null;
        }


        /// <summary>
        /// Looks up one bank by its code, returning null when the flag is off.
        /// </summary>
        public ESCROW_BANKS GetRecord(string BankCode)
        {
            try
            {
                if (HelperBLL.SaveToDBF == true)
                    return new DAL.DBF.ESCROW_BANKSsDAL(_dataPath, _dbEngine).GetRecord(BankCode);

            }
            catch (Exception ex)
            {
                throw ex;
            }
            return null;
        }
        
        /// <summary>
        /// RecordAdded goes by ref to the DAL, which may set it. With the flag off the method
        /// returns false and leaves RecordAdded as the caller set it.
        /// </summary>
        public bool UpdateRecord(ESCROW_BANKS entItem, ref bool RecordAdded)
        {
            try
            {
                if (HelperBLL.SaveToDBF == true)
                {
                    return new DAL.DBF.ESCROW_BANKSsDAL(_dataPath, _dbEngine).UpdateRecord(entItem, ref RecordAdded);
                }
            }
            catch (Exception ex)
            {
                throw ex;
            }
            return false;
        }
        /// <summary>
        /// Deletes by bank code. A false result means either the flag was off or the DAL reported
        /// failure.
        /// </summary>
        public bool DeleteRecord(string BankCode)
        {
            try
            {
                if (HelperBLL.SaveToDBF == true)
                {
                    return new DAL.DBF.ESCROW_BANKSsDAL(_dataPath, _dbEngine).DeleteRecord(BankCode);
                }
            }
            catch (Exception ex)
            {
                throw ex;
            }
            return false;
        }
    }
}
