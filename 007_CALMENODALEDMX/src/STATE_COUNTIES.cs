/*
 * Holds one row of the STATE_COUNTIES table as a plain object with only auto-properties, so it
 * runs no logic and every read, write and check happens in the code that uses it. Most columns
 * come in groups that share a numeric suffix from 1201 to 1205. Within a suffix, the same stems
 * repeat under D, M and sometimes R prefixes. Every value-typed column except the identifier is
 * nullable, so callers must handle a missing value in each one. No navigation properties are
 * declared, so related rows must be found by matching key fields.
 */
using System.Data.Entity;

namespace CALMENO.DAL.EDMX
{
    #region Model
    /// <summary>
    /// Model for table 'STATE_COUNTIES'
    /// </summary>
	public class STATE_COUNTIES
	{
        #region Properties

        /// <summary>
        /// This is the only non-nullable number in the class, so a new instance reads 0 here until
        /// it is set. The name is the class name plus ID, which is the pattern Entity Framework's
        /// conventions pick as a key.
        /// </summary>
        public int STATE_COUNTIESID { get; set; }

        public string STATEABBR { get; set; }

        public string COUNTYNAME { get; set; }

        public string CITYNAME { get; set; }

        /// <summary>
        /// Held as a string, unlike the integer ID columns, so comparing it with a numeric ID needs
        /// a conversion.
        /// </summary>
        public string COUNTRYID { get; set; }

        /// <summary>
        /// Kept as text, so leading zeros survive and ordering is by character: "10" sorts before
        /// "9".
        /// </summary>
        public string COUNTYNUM { get; set; }

        /// <summary>
        /// Starts the 1201 group, which has three runs of five columns prefixed D, M and R. The
        /// runs share the same stems in the same order: PAYEE, ADDRS, PAGEQ, PAGE1 and AFTER.
        /// </summary>
        public string DPAYEE1201 { get; set; }

        public string DADDRS1201 { get; set; }

        /// <summary>
        /// This column is short?, while the matching MPAGEQ1201 and RPAGEQ1201 are decimal?. Code
        /// that handles the three runs alike needs a cast here, and this column cannot hold a
        /// fractional value.
        /// </summary>
        public short? DPAGEQ1201 { get; set; }

        public decimal? DPAGE11201 { get; set; }

        /// <summary>
        /// Like every decimal? in the class, a missing value makes lifted arithmetic return null.
        /// For example, DPAGE11201 + DAFTER1201 is null if either one is null, whereas
        /// GetValueOrDefault() on each would count the missing one as 0.
        /// </summary>
        public decimal? DAFTER1201 { get; set; }

        public string MPAYEE1201 { get; set; }

        public string MADDRS1201 { get; set; }

        public decimal? MPAGEQ1201 { get; set; }

        public decimal? MPAGE11201 { get; set; }

        public decimal? MAFTER1201 { get; set; }

        public string RPAYEE1201 { get; set; }

        public string RADDRS1201 { get; set; }

        public decimal? RPAGEQ1201 { get; set; }

        public decimal? RPAGE11201 { get; set; }

        public decimal? RAFTER1201 { get; set; }

        /// <summary>
        /// The three promo columns are short? and stand outside the suffixed groups. Reading .Value
        /// on a null one throws InvalidOperationException, so test HasValue first or use
        /// GetValueOrDefault().
        /// </summary>
        public short? CITYPROMO { get; set; }

        public short? CNTYPROMO { get; set; }

        public short? ASSMPROMO { get; set; }

        /// <summary>
        /// Starts the 1202 group: a D run of eleven columns, from BASED through UDC. The M run that
        /// follows repeats every stem except BASED.
        /// </summary>
        public string DBASED1202 { get; set; }

        public string DASSUM1202 { get; set; }

        public decimal? DROUND1202 { get; set; }

        /// <summary>
        /// Factor and percent columns are separate nullable decimals. For example, with DFACTR1202
        /// = 1.5 and DPER1202 = null, DFACTR1202 * DPER1202 evaluates to null, not 1.5 or 0.
        /// </summary>
        public decimal? DFACTR1202 { get; set; }

        public decimal? DPER1202 { get; set; }

        public string DCKPAY1202 { get; set; }

        public string DADDRS1202 { get; set; }

        public string DSLRCG1202 { get; set; }

        public decimal? DEXEMP1202 { get; set; }

        public string DUDS1202 { get; set; }

        public decimal? DUDC1202 { get; set; }

        public string MASSUM1202 { get; set; }

        public decimal? MROUND1202 { get; set; }

        public decimal? MFACTR1202 { get; set; }

        public decimal? MPER1202 { get; set; }

        public string MCKPAY1202 { get; set; }

        public string MADDRS1202 { get; set; }

        public string MSLRCG1202 { get; set; }

        public decimal? MEXEMP1202 { get; set; }

        public string MUDS1202 { get; set; }

        public decimal? MUDC1202 { get; set; }

        /// <summary>
        /// Starts the 1203 group, which follows the 1202 layout: a D run of eleven columns, then an
        /// M run without BASED.
        /// </summary>
        public string DBASED1203 { get; set; }

        public string DASSUM1203 { get; set; }

        public decimal? DROUND1203 { get; set; }

        public decimal? DFACTR1203 { get; set; }

        public decimal? DPER1203 { get; set; }

        public string DCKPAY1203 { get; set; }

        public string DADDRS1203 { get; set; }

        public string DSLRCG1203 { get; set; }

        public decimal? DEXEMP1203 { get; set; }

        public string DUDS1203 { get; set; }

        public decimal? DUDC1203 { get; set; }

        public string MASSUM1203 { get; set; }

        public decimal? MROUND1203 { get; set; }

        public decimal? MFACTR1203 { get; set; }

        public decimal? MPER1203 { get; set; }

        /// <summary>
        /// This is the only EXCES column in the class. It sits in the M run of 1203 and has no
        /// counterpart in 1202 or in any D run, so code written generically across those groups
        /// must treat it on its own.
        /// </summary>
        public string MEXCES1203 { get; set; }

        public string MCKPAY1203 { get; set; }

        public string MADDRS1203 { get; set; }

        public string MSLRCG1203 { get; set; }

        public decimal? MEXEMP1203 { get; set; }

        public string MUDS1203 { get; set; }

        public decimal? MUDC1203 { get; set; }

        /// <summary>
        /// Starts the 1204 group: a D run with the 1203 stems plus a leading DESC column, with no M
        /// run. Four numbered blocks follow it.
        /// </summary>
        public string DDESC1204 { get; set; }

        public string DBASED1204 { get; set; }

        public string DASSUM1204 { get; set; }

        public decimal? DROUND1204 { get; set; }

        public decimal? DFACTR1204 { get; set; }

        public decimal? DPER1204 { get; set; }

        public string DCKPAY1204 { get; set; }

        public string DADDRS1204 { get; set; }

        public string DSLRCG1204 { get; set; }

        public decimal? DEXEMP1204 { get; set; }

        public string DUDS1204 { get; set; }

        public decimal? DUDC1204 { get; set; }

        /// <summary>
        /// Block 1 of four. Each block has DESC, BASE and ASSU strings, then six rows of FRM, TO,
        /// RND, FTR and PER decimals. A row's columns end in two digits: the first runs 0 to 5 for
        /// the row and the second equals the block number. So FRM1204_23 is row 2 of block 3.
        /// </summary>
        public string DESC1204_1 { get; set; }

        public string BASE1204_1 { get; set; }

        public string ASSU1204_1 { get; set; }

        /// <summary>
        /// Nothing in the class ties FRM to TO. A row where both are null and a row where FRM is
        /// greater than TO are stored the same way, so readers must decide how to treat such rows.
        /// </summary>
        public decimal? FRM1204_01 { get; set; }

        public decimal? TO1204_01 { get; set; }

        public decimal? RND1204_01 { get; set; }

        public decimal? FTR1204_01 { get; set; }

        public decimal? PER1204_01 { get; set; }

        public decimal? FRM1204_11 { get; set; }

        public decimal? TO1204_11 { get; set; }

        public decimal? RND1204_11 { get; set; }

        public decimal? FTR1204_11 { get; set; }

        public decimal? PER1204_11 { get; set; }

        public decimal? FRM1204_21 { get; set; }

        public decimal? TO1204_21 { get; set; }

        public decimal? RND1204_21 { get; set; }

        public decimal? FTR1204_21 { get; set; }

        public decimal? PER1204_21 { get; set; }

        public decimal? FRM1204_31 { get; set; }

        public decimal? TO1204_31 { get; set; }

        public decimal? RND1204_31 { get; set; }

        public decimal? FTR1204_31 { get; set; }

        public decimal? PER1204_31 { get; set; }

        public decimal? FRM1204_41 { get; set; }

        public decimal? TO1204_41 { get; set; }

        public decimal? RND1204_41 { get; set; }

        public decimal? FTR1204_41 { get; set; }

        public decimal? PER1204_41 { get; set; }

        public decimal? FRM1204_51 { get; set; }

        public decimal? TO1204_51 { get; set; }

        public decimal? RND1204_51 { get; set; }

        public decimal? FTR1204_51 { get; set; }

        public decimal? PER1204_51 { get; set; }

        /// <summary>
        /// Block 2 has the same layout as block 1, and every row column ends in 2.
        /// </summary>
        public string DESC1204_2 { get; set; }

        public string BASE1204_2 { get; set; }

        public string ASSU1204_2 { get; set; }

        public decimal? FRM1204_02 { get; set; }

        public decimal? TO1204_02 { get; set; }

        public decimal? RND1204_02 { get; set; }

        public decimal? FTR1204_02 { get; set; }

        public decimal? PER1204_02 { get; set; }

        public decimal? FRM1204_12 { get; set; }

        public decimal? TO1204_12 { get; set; }

        public decimal? RND1204_12 { get; set; }

        public decimal? FTR1204_12 { get; set; }

        public decimal? PER1204_12 { get; set; }

        public decimal? FRM1204_22 { get; set; }

        public decimal? TO1204_22 { get; set; }

        public decimal? RND1204_22 { get; set; }

        public decimal? FTR1204_22 { get; set; }

        public decimal? PER1204_22 { get; set; }

        public decimal? FRM1204_32 { get; set; }

        public decimal? TO1204_32 { get; set; }

        public decimal? RND1204_32 { get; set; }

        public decimal? FTR1204_32 { get; set; }

        public decimal? PER1204_32 { get; set; }

        public decimal? FRM1204_42 { get; set; }

        public decimal? TO1204_42 { get; set; }

        public decimal? RND1204_42 { get; set; }

        public decimal? FTR1204_42 { get; set; }

        public decimal? PER1204_42 { get; set; }

        public decimal? FRM1204_52 { get; set; }

        public decimal? TO1204_52 { get; set; }

        public decimal? RND1204_52 { get; set; }

        public decimal? FTR1204_52 { get; set; }

        public decimal? PER1204_52 { get; set; }

        /// <summary>
        /// Block 3 has the same layout, and every row column ends in 3.
        /// </summary>
        public string DESC1204_3 { get; set; }

        public string BASE1204_3 { get; set; }

        public string ASSU1204_3 { get; set; }

        public decimal? FRM1204_03 { get; set; }

        public decimal? TO1204_03 { get; set; }

        public decimal? RND1204_03 { get; set; }

        public decimal? FTR1204_03 { get; set; }

        public decimal? PER1204_03 { get; set; }

        public decimal? FRM1204_13 { get; set; }

        public decimal? TO1204_13 { get; set; }

        public decimal? RND1204_13 { get; set; }

        public decimal? FTR1204_13 { get; set; }

        public decimal? PER1204_13 { get; set; }

        public decimal? FRM1204_23 { get; set; }

        public decimal? TO1204_23 { get; set; }

        public decimal? RND1204_23 { get; set; }

        public decimal? FTR1204_23 { get; set; }

        public decimal? PER1204_23 { get; set; }

        public decimal? FRM1204_33 { get; set; }

        public decimal? TO1204_33 { get; set; }

        public decimal? RND1204_33 { get; set; }

        public decimal? FTR1204_33 { get; set; }

        public decimal? PER1204_33 { get; set; }

        public decimal? FRM1204_43 { get; set; }

        public decimal? TO1204_43 { get; set; }

        public decimal? RND1204_43 { get; set; }

        public decimal? FTR1204_43 { get; set; }

        public decimal? PER1204_43 { get; set; }

        public decimal? FRM1204_53 { get; set; }

        public decimal? TO1204_53 { get; set; }

        public decimal? RND1204_53 { get; set; }

        public decimal? FTR1204_53 { get; set; }

        public decimal? PER1204_53 { get; set; }

        /// <summary>
        /// Block 4 has the same layout, and every row column ends in 4.
        /// </summary>
        public string DESC1204_4 { get; set; }

        public string BASE1204_4 { get; set; }

        public string ASSU1204_4 { get; set; }

        public decimal? FRM1204_04 { get; set; }

        public decimal? TO1204_04 { get; set; }

        public decimal? RND1204_04 { get; set; }

        public decimal? FTR1204_04 { get; set; }

        public decimal? PER1204_04 { get; set; }

        public decimal? FRM1204_14 { get; set; }

        public decimal? TO1204_14 { get; set; }

        public decimal? RND1204_14 { get; set; }

        public decimal? FTR1204_14 { get; set; }

        public decimal? PER1204_14 { get; set; }

        public decimal? FRM1204_24 { get; set; }

        public decimal? TO1204_24 { get; set; }

        public decimal? RND1204_24 { get; set; }

        public decimal? FTR1204_24 { get; set; }

        public decimal? PER1204_24 { get; set; }

        public decimal? FRM1204_34 { get; set; }

        public decimal? TO1204_34 { get; set; }

        public decimal? RND1204_34 { get; set; }

        public decimal? FTR1204_34 { get; set; }

        public decimal? PER1204_34 { get; set; }

        public decimal? FRM1204_44 { get; set; }

        public decimal? TO1204_44 { get; set; }

        public decimal? RND1204_44 { get; set; }

        public decimal? FTR1204_44 { get; set; }

        public decimal? PER1204_44 { get; set; }

        public decimal? FRM1204_54 { get; set; }

        public decimal? TO1204_54 { get; set; }

        public decimal? RND1204_54 { get; set; }

        public decimal? FTR1204_54 { get; set; }

        /// <summary>
        /// This ends the 1204 blocks: 4 blocks of 6 rows with 5 decimals each, which is 120 decimal
        /// columns.
        /// </summary>
        public decimal? PER1204_54 { get; set; }

        /// <summary>
        /// The 1205 group is a single D run with the same twelve stems as DDESC1204 through
        /// DUDC1204. It has no M run and no blocks.
        /// </summary>
        public string DDESC1205 { get; set; }

        public string DBASED1205 { get; set; }

        public string DASSUM1205 { get; set; }

        public decimal? DROUND1205 { get; set; }

        public decimal? DFACTR1205 { get; set; }

        public decimal? DPER1205 { get; set; }

        public string DCKPAY1205 { get; set; }

        public string DADDRS1205 { get; set; }

        public string DSLRCG1205 { get; set; }

        public decimal? DEXEMP1205 { get; set; }

        public string DUDS1205 { get; set; }

        public decimal? DUDC1205 { get; set; }

        /// <summary>
        /// This flag has three values. A test like CLERKPAYEE == true treats null as false, while
        /// CLERKPAYEE != false treats null as true, so the test chosen decides how unset rows
        /// behave.
        /// </summary>
        public bool? CLERKPAYEE { get; set; }

        /// <summary>
        /// Nullable here, while SUBCONDO, TAXLOCATE and TAXNAME declare ClientID as int. A filter
        /// such as x.ClientID == id is false for rows where this is null, so those rows never match
        /// any client.
        /// </summary>
        public int? ClientID { get; set; }

        /// <summary>
        /// Another three-valued flag. GetValueOrDefault() reads null as false.
        /// </summary>
        public bool? USEINSTRMT { get; set; }

        #endregion
    }
    #endregion
}
