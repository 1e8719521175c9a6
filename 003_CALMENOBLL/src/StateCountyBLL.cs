/*
 * Business-layer access to state, county and city records kept in DBF storage, plus a way to build
 * a blank record in memory. Each data method creates a new StateCountyDAL from the stored data
 * path and DbRoutines handle and forwards the call, but only while HelperBLL.SaveToDBF is true.
 * When that flag is false, nothing is read or written: reads return null, and writes and deletes
 * return false. Single-record reads run PopulateArray on a found entity before returning it, and
 * the default-record builder does the same after filling every field. The list read returns the
 * DAL's list without that step.
 */
using CALMENO.DAL.DBF;
using CALMENO.DAL.EDMX.Models;
using System.Collections.Generic;

namespace CALMENO.BLL
{
    public class StateCountyBLL
    {
        /// <summary>
        /// Database handle given at construction. It is passed unchanged to every StateCountyDAL
        /// this class creates; this class never replaces or releases it.
        /// </summary>
        private DbRoutines _dbEngine;
        /// <summary>
        /// Read from HelperBLL.ClientID once, in the constructor. A later change to
        /// HelperBLL.ClientID does not reach an instance that already exists.
        /// </summary>
        int _ClientID;
        /// <summary>
        /// Location handed to each StateCountyDAL. The constructor always overwrites the
        /// empty-string initializer, so that value is never seen by a method.
        /// </summary>
        string _dataPath = string.Empty;
        /// <summary>
        /// No argument is checked here. A null path or engine only surfaces when a DAL call is
        /// made, and only if HelperBLL.SaveToDBF is true at that moment.
        /// </summary>
        public StateCountyBLL(string dataPath, DbRoutines dbEngine)
        {
            _dbEngine = dbEngine;
            _dataPath = dataPath;
            _ClientID = HelperBLL.ClientID;
        }
        #region Functions
        /// <summary>
        /// Looks up one record by state abbreviation, county and city. The result is null if
        /// HelperBLL.SaveToDBF is false or the DAL finds nothing. A found entity gets PopulateArray
        /// before the caller sees it.
        /// </summary>
        public StateCounties GetRecord(string StateAbbr, string Countyname, string CityName)
        {
            StateCounties ent = null;
            if (HelperBLL.SaveToDBF)
                ent = new StateCountyDAL(_dataPath, _dbEngine).GetRecord(StateAbbr, Countyname, CityName);
            // Covers both null cases (storage switched off, or no match), so PopulateArray is
            // never called on a null reference.
            if (ent != null)
                ent.PopulateArray();
            return ent;
        }

        /// <summary>
        /// Returns false both when storage is switched off and when the DAL reports false, so a
        /// caller cannot tell those two cases apart from the result alone.
        /// </summary>
        public bool DeleteRecord(string StateAbbr, string Countyname, string CityName)
        {
            bool flag = false;
            if (HelperBLL.SaveToDBF)
                flag = new CALMENO.DAL.DBF.StateCountyDAL(_dataPath, _dbEngine).DeleteRecord(StateAbbr, Countyname, CityName);
            return flag;
        }

        /// <summary>
        /// Overload keyed on state and county only; it follows the same flag check, null handling
        /// and PopulateArray step as the three-key version.
        /// </summary>
        public StateCounties GetRecord(string StateAbbr, string CountyName)
        {
            StateCounties ent = null;
            if (HelperBLL.SaveToDBF)
                ent = new CALMENO.DAL.DBF.StateCountyDAL(_dataPath, _dbEngine).GetRecord(StateAbbr, CountyName);
            if (ent != null)
                ent.PopulateArray();
            return ent;
        }

        /// <summary>
        /// Returns the DAL's list as is, with the flag passed through unchanged. The elements do
        /// not get PopulateArray here, unlike the single-record reads. When storage is off the
        /// result is null, not an empty list, so callers must check for null before iterating.
        /// </summary>
        public List<StateCounties> GetRecord(bool GetOnlyStateCountyCity)
        {
            List<StateCounties> Counties = null;
            if (HelperBLL.SaveToDBF)
                Counties = new CALMENO.DAL.DBF.StateCountyDAL(_dataPath, _dbEngine).GetRecord(GetOnlyStateCountyCity);
            return Counties;
        }
        /// <summary>
        /// Inserts or updates through the DAL, which is the only code here that can set
        /// recordAdded. If HelperBLL.SaveToDBF is false, the method returns false and recordAdded
        /// keeps whatever value the caller passed in, so callers should initialise it before the
        /// call.
        /// </summary>
        public bool AddUpdateRecord(StateCounties entItem,ref bool recordAdded)
        {
            bool flag = false;
            if (HelperBLL.SaveToDBF)
                flag = new CALMENO.DAL.DBF.StateCountyDAL(_dataPath, _dbEngine).AddUpdateRecord(entItem, ref recordAdded);
            return flag;
        }
        /// <summary>
        /// Builds a new entity in memory with every listed text field set to an empty string, every
        /// numeric field set to zero and both flags set to false. Nothing is written to storage;
        /// passing the result to AddUpdateRecord is what would save it. PopulateArray runs last, as
        /// for fetched single records.
        /// </summary>
        public StateCounties GetDefaultValueRecord()
        {
            // Reset to 0 before every use, so each cast below yields decimal zero. For example,
            // dVal = 0 followed by (decimal)dVal gives 0m, the same value as the literal 0 used
            // for a few fields.
            double dVal;
            StateCounties ent = new StateCounties();
            ent.STATEABBR = string.Empty;
            ent.COUNTYNAME = string.Empty;
            ent.CITYNAME = string.Empty;
            ent.COUNTRYID = string.Empty;
            ent.COUNTYNUM = string.Empty;
            ent.DPAYEE1201 = string.Empty;
            ent.DADDRS1201 = string.Empty;
            // Set from the literal 0 directly instead of through dVal. The stored value is the
            // same zero either way.
            ent.DPAGEQ1201 = 0;
            dVal = 0;
            ent.DPAGE11201 = (decimal)dVal;
            dVal = 0;
            ent.DAFTER1201 = (decimal)dVal;
            ent.MPAYEE1201 = string.Empty;
            ent.MADDRS1201 = string.Empty;
            dVal = 0;
            ent.MPAGEQ1201 = (decimal)dVal;
            dVal = 0;
            ent.MPAGE11201 = (decimal)dVal;
            dVal = 0;
            ent.MAFTER1201 = (decimal)dVal;
            ent.RPAYEE1201 = string.Empty;
            ent.RADDRS1201 = string.Empty;
            dVal = 0;
            ent.RPAGEQ1201 = (decimal)dVal;
            dVal = 0;
            ent.RPAGE11201 = (decimal)dVal;
            dVal = 0;
            ent.RAFTER1201 = (decimal)dVal;
            // The three promo fields are set straight to 0, like the field above.
            ent.CITYPROMO = 0;
            ent.CNTYPROMO = 0;
            ent.ASSMPROMO = 0;

            // Fields ending in 1202 come in a D-prefixed set and an M-prefixed set with the same
            // layout. The D set also has DBASED1202, which the M set does not.
            ent.DBASED1202 = string.Empty;
            ent.DASSUM1202 = string.Empty;
            dVal = 0;
            ent.DROUND1202 = (decimal)dVal;
            dVal = 0;
            ent.DFACTR1202 = (decimal)dVal;
            dVal = 0;
            ent.DPER1202 = (decimal)dVal;
            ent.DCKPAY1202 = string.Empty;
            ent.DADDRS1202 = string.Empty;
            ent.DSLRCG1202 = string.Empty;
            dVal = 0;
            ent.DEXEMP1202 = (decimal)dVal;
            ent.DUDS1202 = string.Empty;
            dVal = 0;
            ent.DUDC1202 = (decimal)dVal;

            // M-prefixed counterpart of the D set above, without a based field.
            ent.MASSUM1202 = string.Empty;
            dVal = 0;
            ent.MROUND1202 = (decimal)dVal;
            dVal = 0;
            ent.MFACTR1202 = (decimal)dVal;
            dVal = 0;
            ent.MPER1202 = (decimal)dVal;
            ent.MCKPAY1202 = string.Empty;
            ent.MADDRS1202 = string.Empty;
            ent.MSLRCG1202 = string.Empty;
            dVal = 0;
            ent.MEXEMP1202 = (decimal)dVal;
            ent.MUDS1202 = string.Empty;
            dVal = 0;
            ent.MUDC1202 = (decimal)dVal;

            // Fields ending in 1203 repeat the 1202 layout for the D set.
            ent.DBASED1203 = string.Empty;
            ent.DASSUM1203 = string.Empty;
            dVal = 0;
            ent.DROUND1203 = (decimal)dVal;
            dVal = 0;
            ent.DFACTR1203 = (decimal)dVal;
            dVal = 0;
            ent.DPER1203 = (decimal)dVal;
            ent.DCKPAY1203 = string.Empty;
            ent.DADDRS1203 = string.Empty;
            ent.DSLRCG1203 = string.Empty;
            dVal = 0;
            ent.DEXEMP1203 = (decimal)dVal;
            ent.DUDS1203 = string.Empty;
            dVal = 0;
            ent.DUDC1203 = (decimal)dVal;
            
            // Unlike the 1202 M set, this one also has MEXCES1203, which is cleared to an empty
            // string below.
            ent.MASSUM1203 = string.Empty;
            dVal = 0;
            ent.MROUND1203 = (decimal)dVal;
            dVal = 0;
            ent.MFACTR1203 = (decimal)dVal;
            dVal = 0;
            ent.MPER1203 = (decimal)dVal;
            ent.MEXCES1203 = string.Empty;
            ent.MCKPAY1203 = string.Empty;
            ent.MADDRS1203 = string.Empty;
            ent.MSLRCG1203 = string.Empty;
            dVal = 0;
            ent.MEXEMP1203 = (decimal)dVal;
            ent.MUDS1203 = string.Empty;
            dVal = 0;
            ent.MUDC1203 = (decimal)dVal;

            // The 1204 group has only a D-prefixed set, and it adds a description field
            // (DDESC1204) not present in the 1202 or 1203 groups.
            ent.DDESC1204 = string.Empty;
            ent.DBASED1204 = string.Empty;
            ent.DASSUM1204 = string.Empty;
            dVal = 0;
            ent.DROUND1204 = (decimal)dVal;
            dVal = 0;
            ent.DFACTR1204 = (decimal)dVal;
            dVal = 0;
            ent.DPER1204 = (decimal)dVal;
            ent.DCKPAY1204 = string.Empty;
            ent.DADDRS1204 = string.Empty;
            ent.DSLRCG1204 = string.Empty;
            dVal = 0;
            ent.DEXEMP1204 = (decimal)dVal;
            ent.DUDS1204 = string.Empty;
            dVal = 0;
            ent.DUDC1204 = (decimal)dVal;

            // Four numbered blocks follow, with suffixes _1 to _4. Each has DESC, BASE and ASSU
            // text fields and six rows of FRM, TO, RND, FTR and PER numbers. In a name such as
            // FRM1204_23, the first digit after the underscore is the row (0 to 5) and the second
            // is the block (3). That gives 6 rows × 5 numbers = 30 numeric fields per block, 120
            // in all, and every one is set to zero.
            ent.DESC1204_1 = string.Empty;
            ent.BASE1204_1 = string.Empty;
            ent.ASSU1204_1 = string.Empty;
            dVal = 0;
            ent.FRM1204_01 = (decimal)dVal;
            dVal = 0;
            ent.TO1204_01 = (decimal)dVal;
            dVal = 0;
            ent.RND1204_01 = (decimal)dVal;
            dVal = 0;
            ent.FTR1204_01 = (decimal)dVal;
            dVal = 0;
            ent.PER1204_01 = (decimal)dVal;

            // Row 1 of block 1.
            dVal = 0;
            ent.FRM1204_11 = (decimal)dVal;
            dVal = 0;
            ent.TO1204_11 = (decimal)dVal;
            dVal = 0;
            ent.RND1204_11 = (decimal)dVal;
            dVal = 0;
            ent.FTR1204_11 = (decimal)dVal;
            dVal = 0;
            ent.PER1204_11 = (decimal)dVal;

            dVal = 0;
            ent.FRM1204_21 = (decimal)dVal;
            dVal = 0;
            ent.TO1204_21 = (decimal)dVal;
            dVal = 0;
            ent.RND1204_21 = (decimal)dVal;
            dVal = 0;
            ent.FTR1204_21 = (decimal)dVal;
            dVal = 0;
            ent.PER1204_21 = (decimal)dVal;
            dVal = 0;
            ent.FRM1204_31 = (decimal)dVal;
            dVal = 0;
            ent.TO1204_31 = (decimal)dVal;
            dVal = 0;
            ent.RND1204_31 = (decimal)dVal;
            dVal = 0;
            ent.FTR1204_31 = (decimal)dVal;
            dVal = 0;
            ent.PER1204_31 = (decimal)dVal;
            dVal = 0;
            ent.FRM1204_41 = (decimal)dVal;
            dVal = 0;
            ent.TO1204_41 = (decimal)dVal;
            dVal = 0;
            ent.RND1204_41 = (decimal)dVal;
            dVal = 0;
            ent.FTR1204_41 = (decimal)dVal;
            dVal = 0;
            ent.PER1204_41 = (decimal)dVal;
            dVal = 0;
            ent.FRM1204_51 = (decimal)dVal;
            dVal = 0;
            ent.TO1204_51 = (decimal)dVal;
            dVal = 0;
            ent.RND1204_51 = (decimal)dVal;
            dVal = 0;
            ent.FTR1204_51 = (decimal)dVal;
            dVal = 0;
            ent.PER1204_51 = (decimal)dVal;
            // Block 2 starts: its three text fields, then rows 0 to 5, whose names end in 2.
            ent.DESC1204_2 = string.Empty;
            ent.BASE1204_2 = string.Empty;
            ent.ASSU1204_2 = string.Empty;
            dVal = 0;
            ent.FRM1204_02 = (decimal)dVal;
            dVal = 0;
            ent.TO1204_02 = (decimal)dVal;
            dVal = 0;
            ent.RND1204_02 = (decimal)dVal;
            dVal = 0;
            ent.FTR1204_02 = (decimal)dVal;
            dVal = 0;
            ent.PER1204_02 = (decimal)dVal;
            dVal = 0;
            ent.FRM1204_12 = (decimal)dVal;
            dVal = 0;
            ent.TO1204_12 = (decimal)dVal;
            dVal = 0;
            ent.RND1204_12 = (decimal)dVal;
            dVal = 0;
            ent.FTR1204_12 = (decimal)dVal;
            dVal = 0;
            ent.PER1204_12 = (decimal)dVal;

            dVal = 0;
            ent.FRM1204_22 = (decimal)dVal;
            dVal = 0;
            ent.TO1204_22 = (decimal)dVal;
            dVal = 0;
            ent.RND1204_22 = (decimal)dVal;
            dVal = 0;
            ent.FTR1204_22 = (decimal)dVal;
            dVal = 0;
            ent.PER1204_22 = (decimal)dVal;
            dVal = 0;
            ent.FRM1204_32 = (decimal)dVal;
            dVal = 0;
            ent.TO1204_32 = (decimal)dVal;
            dVal = 0;
            ent.RND1204_32 = (decimal)dVal;
            dVal = 0;
            ent.FTR1204_32 = (decimal)dVal;
            dVal = 0;
            ent.PER1204_32 = (decimal)dVal;
            dVal = 0;
            ent.FRM1204_42 = (decimal)dVal;
            dVal = 0;
            ent.TO1204_42 = (decimal)dVal;
            dVal = 0;
            ent.RND1204_42 = (decimal)dVal;
            dVal = 0;
            ent.FTR1204_42 = (decimal)dVal;
            dVal = 0;
            ent.PER1204_42 = (decimal)dVal;
            dVal = 0;
            ent.FRM1204_52 = (decimal)dVal;
            dVal = 0;
            ent.TO1204_52 = (decimal)dVal;
            dVal = 0;
            ent.RND1204_52 = (decimal)dVal;
            dVal = 0;
            ent.FTR1204_52 = (decimal)dVal;
            dVal = 0;
            ent.PER1204_52 = (decimal)dVal;
            // Block 3 uses the same layout, with names ending in 3.
            ent.DESC1204_3 = string.Empty;
            ent.BASE1204_3 = string.Empty;
            ent.ASSU1204_3 = string.Empty;
            dVal = 0;
            ent.FRM1204_03 = (decimal)dVal;
            dVal = 0;
            ent.TO1204_03 = (decimal)dVal;
            dVal = 0;
            ent.RND1204_03 = (decimal)dVal;
            dVal = 0;
            ent.FTR1204_03 = (decimal)dVal;
            dVal = 0;
            ent.PER1204_03 = (decimal)dVal;
            dVal = 0;
            ent.FRM1204_13 = (decimal)dVal;
            dVal = 0;
            ent.TO1204_13 = (decimal)dVal;
            dVal = 0;
            ent.RND1204_13 = (decimal)dVal;
            dVal = 0;
            ent.FTR1204_13 = (decimal)dVal;
            dVal = 0;
            ent.PER1204_13 = (decimal)dVal;
            dVal = 0;
            ent.FRM1204_23 = (decimal)dVal;
            dVal = 0;
            ent.TO1204_23 = (decimal)dVal;
            dVal = 0;
            ent.RND1204_23 = (decimal)dVal;
            dVal = 0;
            ent.FTR1204_23 = (decimal)dVal;
            dVal = 0;
            ent.PER1204_23 = (decimal)dVal;
            dVal = 0;
            ent.FRM1204_33 = (decimal)dVal;
            dVal = 0;
            ent.TO1204_33 = (decimal)dVal;
            dVal = 0;
            ent.RND1204_33 = (decimal)dVal;
            dVal = 0;
            ent.FTR1204_33 = (decimal)dVal;
            dVal = 0;
            ent.PER1204_33 = (decimal)dVal;
            dVal = 0;
            ent.FRM1204_43 = (decimal)dVal;
            dVal = 0;
            ent.TO1204_43 = (decimal)dVal;
            dVal = 0;
            ent.RND1204_43 = (decimal)dVal;
            dVal = 0;
            ent.FTR1204_43 = (decimal)dVal;
            dVal = 0;
            ent.PER1204_43 = (decimal)dVal;
            dVal = 0;
            ent.FRM1204_53 = (decimal)dVal;
            dVal = 0;
            ent.TO1204_53 = (decimal)dVal;
            dVal = 0;
            ent.RND1204_53 = (decimal)dVal;
            dVal = 0;
            ent.FTR1204_53 = (decimal)dVal;
            dVal = 0;
            ent.PER1204_53 = (decimal)dVal;
            // Block 4 uses the same layout, with names ending in 4. It is the last block of the
            // 1204 group.
            ent.DESC1204_4 = string.Empty;
            ent.BASE1204_4 = string.Empty;
            ent.ASSU1204_4 = string.Empty;
            dVal = 0;
            ent.FRM1204_04 = (decimal)dVal;
            dVal = 0;
            ent.TO1204_04 = (decimal)dVal;
            dVal = 0;
            ent.RND1204_04 = (decimal)dVal;
            dVal = 0;
            ent.FTR1204_04 = (decimal)dVal;
            dVal = 0;
            ent.PER1204_04 = (decimal)dVal;
            dVal = 0;
            ent.FRM1204_14 = (decimal)dVal;
            dVal = 0;
            ent.TO1204_14 = (decimal)dVal;
            dVal = 0;
            ent.RND1204_14 = (decimal)dVal;
            dVal = 0;
            ent.FTR1204_14 = (decimal)dVal;
            dVal = 0;
            ent.PER1204_14 = (decimal)dVal;
            dVal = 0;
            ent.FRM1204_24 = (decimal)dVal;
            dVal = 0;
            ent.TO1204_24 = (decimal)dVal;
            dVal = 0;
            ent.RND1204_24 = (decimal)dVal;
            dVal = 0;
            ent.FTR1204_24 = (decimal)dVal;
            dVal = 0;
            ent.PER1204_24 = (decimal)dVal;
            dVal = 0;
            ent.FRM1204_34 = (decimal)dVal;
            dVal = 0;
            ent.TO1204_34 = (decimal)dVal;
            dVal = 0;
            ent.RND1204_34 = (decimal)dVal;
            dVal = 0;
            ent.FTR1204_34 = (decimal)dVal;
            dVal = 0;
            ent.PER1204_34 = (decimal)dVal;
            dVal = 0;
            ent.FRM1204_44 = (decimal)dVal;
            dVal = 0;
            ent.TO1204_44 = (decimal)dVal;
            dVal = 0;
            ent.RND1204_44 = (decimal)dVal;
            dVal = 0;
            ent.FTR1204_44 = (decimal)dVal;
            dVal = 0;
            ent.PER1204_44 = (decimal)dVal;
            dVal = 0;
            ent.FRM1204_54 = (decimal)dVal;
            dVal = 0;
            ent.TO1204_54 = (decimal)dVal;
            dVal = 0;
            ent.RND1204_54 = (decimal)dVal;
            dVal = 0;
            ent.FTR1204_54 = (decimal)dVal;
            dVal = 0;
            ent.PER1204_54 = (decimal)dVal;

            // The 1205 group has the same D-prefixed fields as the 1204 D set, including the
            // description, and has no M set or numbered blocks.
            ent.DDESC1205 = string.Empty;
            ent.DBASED1205 = string.Empty;
            ent.DASSUM1205 = string.Empty;
            dVal = 0;
            ent.DROUND1205 = (decimal)dVal;
            dVal = 0;
            ent.DFACTR1205 = (decimal)dVal;
            dVal = 0;
            ent.DPER1205 = (decimal)dVal;
            ent.DCKPAY1205 = string.Empty;
            ent.DADDRS1205 = string.Empty;
            ent.DSLRCG1205 = string.Empty;
            dVal = 0;
            ent.DEXEMP1205 = (decimal)dVal;
            ent.DUDS1205 = string.Empty;
            dVal = 0;
            ent.DUDC1205 = (decimal)dVal;
            // CLERKPAYEE and USEINSTRMT are the only boolean fields set here, and both start as
            // false.
            ent.CLERKPAYEE = false;
            ent.USEINSTRMT = false;
            // Called after every assignment above, so it works on the finished default values.
            // This is the same step the single-record GetRecord overloads apply to a found entity.
            ent.PopulateArray();
            return ent;
        }
    }
    #endregion Functions
}
