/*
 * Data holder with no logic: nullable decimal amounts, nullable bool switches, nullable dates and
 * a few strings, keyed by GFEID and tied to CCMasterID. Both longs are non-nullable and read 0
 * until set, while every other field can be null, which is distinct from 0 or false. Nothing here
 * links a switch to its amounts, so for example CANINTRISE and INTMAX can hold any combination,
 * and callers decide which values apply.
 */
namespace CALMENO.DAL.EDMX
{
    using System;
    
    public partial class GFE
    {
        public long GFEID { get; set; }
        public long CCMasterID { get; set; }
        /// <summary>
        /// MONTHPIMIP holds an amount while the three flags after it are nullable bools; each flag
        /// is independent of the amount.
        /// </summary>
        public Nullable<decimal> MONTHPIMIP { get; set; }
        public Nullable<bool> MONTHPRINC { get; set; }
        public Nullable<bool> MONTHINTER { get; set; }
        public Nullable<bool> MONTHMIP { get; set; }
        public Nullable<bool> CANINTRISE { get; set; }
        public Nullable<decimal> INTMAX { get; set; }
        public Nullable<System.DateTime> INTCHNGDT { get; set; }
        /// <summary>
        /// INTCNGEVER is a string, unlike the decimal and date fields around it, so any value it
        /// holds is free text here.
        /// </summary>
        public string INTCNGEVER { get; set; }
        public Nullable<System.DateTime> INTCHNGAFT { get; set; }
        public Nullable<decimal> INTCHNGPCT { get; set; }
        public Nullable<decimal> INTLOW { get; set; }
        public Nullable<decimal> INTHIGH { get; set; }
        public Nullable<bool> CANLOANRIS { get; set; }
        public Nullable<decimal> LOANMAX { get; set; }
        public Nullable<bool> CANPAYRISE { get; set; }
        public Nullable<System.DateTime> PAYRISEDT { get; set; }
        public Nullable<decimal> PAYRISEAMT { get; set; }
        public Nullable<decimal> PAYRISEMAX { get; set; }
        public Nullable<bool> PREPAYPNLT { get; set; }
        public Nullable<decimal> PREPAYMAX { get; set; }
        public Nullable<bool> BALLOONPMT { get; set; }
        public Nullable<decimal> BALLOONAMT { get; set; }
        public Nullable<decimal> BALLOONYRS { get; set; }
        public Nullable<System.DateTime> BALLOONDT { get; set; }
        public Nullable<bool> YOUPAYESC { get; set; }
        public Nullable<decimal> MNTHESCROW { get; set; }
        public Nullable<decimal> TOTMONTHPY { get; set; }
        public Nullable<bool> INCLPT { get; set; }
        public Nullable<bool> INCLFI { get; set; }
        public Nullable<bool> INCLHI { get; set; }
        /// <summary>
        /// Each INCLEXn flag has a matching INCLEXnNAM string; the two are set separately and
        /// nothing keeps them in step.
        /// </summary>
        public Nullable<bool> INCLEX1 { get; set; }
        public string INCLEX1NAM { get; set; }
        public Nullable<bool> INCLEX2 { get; set; }
        public string INCLEX2NAM { get; set; }
        public Nullable<bool> INCLEX3 { get; set; }
        public string INCLEX3NAM { get; set; }
        public Nullable<decimal> ORIGINFEE { get; set; }
        public Nullable<decimal> CREDPOINT { get; set; }
        public Nullable<decimal> ADJORIGIN { get; set; }
        public Nullable<decimal> REQWESEL { get; set; }
        public Nullable<decimal> LENDINSURE { get; set; }
        public Nullable<decimal> OWNINSURE { get; set; }
        public Nullable<decimal> REQUSEL { get; set; }
        public Nullable<decimal> RECORDFEE { get; set; }
        public Nullable<decimal> TRANSFEE { get; set; }
        /// <summary>
        /// Currency amounts in this class are decimal, so adding values such as 0.10 and 0.20 gives
        /// exactly 0.30.
        /// </summary>
        public Nullable<decimal> INITESCROW { get; set; }
        public Nullable<bool> ESCINCPTAX { get; set; }
        public Nullable<bool> ESCINCINSR { get; set; }
        public Nullable<bool> ESCINCOTHR { get; set; }
        public string ESCOTHRNAM { get; set; }
        public Nullable<decimal> DLYINTCHRG { get; set; }
        public Nullable<decimal> INTPERDAY { get; set; }
        public Nullable<decimal> INITNODAYS { get; set; }
        public Nullable<System.DateTime> CLOSEDATE { get; set; }
        public Nullable<decimal> HOMEINSURE { get; set; }
        public Nullable<bool> EXTRA { get; set; }
    }
}
