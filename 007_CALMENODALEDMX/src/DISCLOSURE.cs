/*
 * Holds one wide row under a non-nullable DisclosureID and CCMasterID, with fields grouped by
 * name: LOANINC, INTINC, PAYINC, PENINC and BALINC groups, four numbered PROJ groups, lettered
 * TOTAL amounts, ESTCLOS and FINCLOS value sets with CHG flags and RSN strings, and license and
 * NMLS identifier strings. Every other value-type property is nullable and every string may be
 * null, so null means never set, not zero. No property is computed from another; keeping related
 * values consistent is left to whatever code sets them.
 */
namespace CALMENO.DAL.EDMX
{
    using System;
    
    public partial class DISCLOSURE
    {
        public long DisclosureID { get; set; }
        public long CCMasterID { get; set; }
        public Nullable<System.DateTime> DATEISSUED { get; set; }
        public string PURPOSEDES { get; set; }
        public string PRODUCT { get; set; }
        public string MICNO { get; set; }
        /// <summary>
        /// LOANINC, INTINC, PAYINC, PENINC and BALINC are three-state flags, each followed by its
        /// own MON and MAX values; nothing here clears those values when the flag is false or null.
        /// </summary>
        public Nullable<bool> LOANINC { get; set; }
        public Nullable<int> LOANINCMON { get; set; }
        public Nullable<decimal> LOANINCMAX { get; set; }
        public Nullable<bool> INTINC { get; set; }
        /// <summary>
        /// INTINCMON and INTINCSTYR are ints while INTINCPCT and INTINCMXYR are decimals, so
        /// fractional values fit only in the last two.
        /// </summary>
        public Nullable<int> INTINCMON { get; set; }
        public Nullable<int> INTINCSTYR { get; set; }
        public Nullable<decimal> INTINCPCT { get; set; }
        public Nullable<decimal> INTINCMXYR { get; set; }
        public Nullable<int> PAYPERIOD { get; set; }
        public Nullable<bool> PAYINC { get; set; }
        public Nullable<int> PAYINCMON { get; set; }
        /// <summary>
        /// The PAY group carries three more ints than the others, PAYINCYR, PAYINCMAXY and
        /// PAYINCINTO, besides its MON and MAX values.
        /// </summary>
        public Nullable<int> PAYINCYR { get; set; }
        public Nullable<decimal> PAYINCMAX { get; set; }
        public Nullable<int> PAYINCMAXY { get; set; }
        public Nullable<int> PAYINCINTO { get; set; }
        public Nullable<bool> PENINC { get; set; }
        public Nullable<decimal> PENINCMAX { get; set; }
        public Nullable<int> PENINCMON { get; set; }
        public Nullable<bool> BALINC { get; set; }
        public Nullable<decimal> BALINCMAX { get; set; }
        public Nullable<int> BALINCMON { get; set; }
        /// <summary>
        /// PROJ values come in four numbered groups, 1 to 4, each with SEQ, START and END ints and
        /// MINPI, MAXPI, MI, ESC, ESTMN and ESTMX decimals; a fifth group would need new
        /// properties, as there is no collection.
        /// </summary>
        public Nullable<int> PROJSEQ1 { get; set; }
        public Nullable<int> PROJSTART1 { get; set; }
        public Nullable<int> PROJEND1 { get; set; }
        public Nullable<decimal> PROJMINPI1 { get; set; }
        public Nullable<decimal> PROJMAXPI1 { get; set; }
        /// <summary>
        /// PROJINTOLY appears only once, among the group-1 fields, with no counterpart in groups 2
        /// to 4.
        /// </summary>
        public Nullable<bool> PROJINTOLY { get; set; }
        public Nullable<decimal> PROJMI1 { get; set; }
        public Nullable<decimal> PROJESC1 { get; set; }
        public Nullable<decimal> PROJESTMN1 { get; set; }
        public Nullable<decimal> PROJESTMX1 { get; set; }
        public Nullable<int> PROJSEQ2 { get; set; }
        public Nullable<int> PROJSTART2 { get; set; }
        public Nullable<int> PROJEND2 { get; set; }
        public Nullable<decimal> PROJMINPI2 { get; set; }
        public Nullable<decimal> PROJMAXPI2 { get; set; }
        public Nullable<decimal> PROJMI2 { get; set; }
        public Nullable<decimal> PROJESC2 { get; set; }
        public Nullable<decimal> PROJESTMN2 { get; set; }
        public Nullable<decimal> PROJESTMX2 { get; set; }
        public Nullable<int> PROJSEQ3 { get; set; }
        public Nullable<int> PROJSTART3 { get; set; }
        public Nullable<int> PROJEND3 { get; set; }
        public Nullable<decimal> PROJMINPI3 { get; set; }
        public Nullable<decimal> PROJMAXPI3 { get; set; }
        public Nullable<decimal> PROJMI3 { get; set; }
        public Nullable<decimal> PROJESC3 { get; set; }
        public Nullable<decimal> PROJESTMN3 { get; set; }
        public Nullable<decimal> PROJESTMX3 { get; set; }
        public Nullable<int> PROJSEQ4 { get; set; }
        public Nullable<int> PROJSTART4 { get; set; }
        public Nullable<int> PROJEND4 { get; set; }
        public Nullable<decimal> PROJMINPI4 { get; set; }
        public Nullable<decimal> PROJMAXPI4 { get; set; }
        public Nullable<decimal> PROJMI4 { get; set; }
        public Nullable<decimal> PROJESC4 { get; set; }
        public Nullable<decimal> PROJESTMN4 { get; set; }
        public Nullable<decimal> PROJESTMX4 { get; set; }
        /// <summary>
        /// PROJTOTAL is a separate stored value; nothing here sums PROJESTMN or PROJESTMX across
        /// the four groups into it.
        /// </summary>
        public Nullable<decimal> PROJTOTAL { get; set; }
        public Nullable<bool> PROPTAXES { get; set; }
        public Nullable<bool> PROPTAXESC { get; set; }
        public Nullable<bool> HOMEOWN { get; set; }
        public Nullable<bool> HOMEOWNESC { get; set; }
        /// <summary>
        /// DOCSDEED, PAGESDEED, DOCSMTG and PAGESMTG are int counts, while TOTALDEED and TOTALMTG
        /// are decimals; none is derived from the others.
        /// </summary>
        public Nullable<int> DOCSDEED { get; set; }
        public Nullable<int> PAGESDEED { get; set; }
        public Nullable<int> DOCSMTG { get; set; }
        public Nullable<int> PAGESMTG { get; set; }
        public Nullable<decimal> TOTALDEED { get; set; }
        public Nullable<decimal> TOTALMTG { get; set; }
        public Nullable<int> LATEDAYS { get; set; }
        public Nullable<decimal> TOTALAB { get; set; }
        public Nullable<decimal> TOTALAS { get; set; }
        public Nullable<decimal> TOTALAO { get; set; }
        public Nullable<decimal> TOTALBB { get; set; }
        public Nullable<decimal> TOTALBS { get; set; }
        public Nullable<decimal> TOTALBO { get; set; }
        public Nullable<decimal> TOTALCB { get; set; }
        public Nullable<decimal> TOTALCS { get; set; }
        public Nullable<decimal> TOTALCO { get; set; }
        public Nullable<decimal> TOTALDB { get; set; }
        public Nullable<decimal> TOTALDBAC { get; set; }
        public Nullable<decimal> TOTALDBPOC { get; set; }
        public Nullable<decimal> TOTALDS { get; set; }
        public Nullable<decimal> TOTALDSAC { get; set; }
        public Nullable<decimal> TOTALDSPOC { get; set; }
        public Nullable<decimal> TOTALDO { get; set; }
        public Nullable<decimal> TOTALEB { get; set; }
        public Nullable<decimal> TOTALES { get; set; }
        public Nullable<decimal> TOTALEO { get; set; }
        public Nullable<decimal> TOTALFB { get; set; }
        public Nullable<decimal> TOTALFS { get; set; }
        public Nullable<decimal> TOTALFO { get; set; }
        public Nullable<decimal> TOTALGB { get; set; }
        public Nullable<decimal> TOTALGS { get; set; }
        public Nullable<decimal> TOTALGO { get; set; }
        public Nullable<decimal> TOTALHB { get; set; }
        public Nullable<decimal> TOTALHS { get; set; }
        public Nullable<decimal> TOTALHO { get; set; }
        public Nullable<decimal> TOTALIB { get; set; }
        public Nullable<decimal> TOTALIBAC { get; set; }
        public Nullable<decimal> TOTALIBPOC { get; set; }
        public Nullable<decimal> TOTALIS { get; set; }
        public Nullable<decimal> TOTALISAC { get; set; }
        public Nullable<decimal> TOTALISPOC { get; set; }
        public Nullable<decimal> TOTALIO { get; set; }
        public Nullable<decimal> TOTALJB { get; set; }
        public Nullable<decimal> TOTALJBAC { get; set; }
        public Nullable<decimal> TOTALJBPOC { get; set; }
        public Nullable<decimal> TOTALJS { get; set; }
        public Nullable<decimal> TOTALJSAC { get; set; }
        public Nullable<decimal> TOTALJSPOC { get; set; }
        public Nullable<decimal> TOTALJO { get; set; }
        public Nullable<decimal> TOTALJCBAC { get; set; }
        public Nullable<decimal> TOTALJCBPO { get; set; }
        public Nullable<decimal> TOTALJCSAC { get; set; }
        public Nullable<decimal> TOTALJCSPO { get; set; }
        public Nullable<decimal> TOTALJCO { get; set; }
        public Nullable<decimal> TOTALK { get; set; }
        public Nullable<decimal> TOTALL { get; set; }
        public Nullable<decimal> TOTALM { get; set; }
        public Nullable<decimal> TOTALN { get; set; }
        /// <summary>
        /// Closing values follow an ESTCLOS estimate, FINCLOS final, CHG flag and RSN string per
        /// suffix, e.g. ESTCLOSFIN, FINCLOSFIN, CLOSFINCHG, CLOSFINRSN; the CHG flag is not
        /// computed by comparing estimate and final.
        /// </summary>
        public Nullable<decimal> ESTCLOSCST { get; set; }
        public Nullable<bool> CLOSCSTCHG { get; set; }
        public string CLOSCSTRSN { get; set; }
        /// <summary>
        /// CLOSCSTTOL is the only TOL value in this pattern, a decimal kept beside the CST
        /// estimate.
        /// </summary>
        public Nullable<decimal> CLOSCSTTOL { get; set; }
        /// <summary>
        /// For the POC and CST suffixes the final values are declared much further down, as
        /// FINCLOSPOC and FINCLOSCST, not beside their estimates.
        /// </summary>
        public Nullable<decimal> ESTCLOSPOC { get; set; }
        public Nullable<bool> CLOSPOCCHG { get; set; }
        public string CLOSPOCRSN { get; set; }
        public Nullable<decimal> ESTCLOSFIN { get; set; }
        public Nullable<decimal> FINCLOSFIN { get; set; }
        public Nullable<bool> CLOSFINCHG { get; set; }
        public string CLOSFINRSN { get; set; }
        public Nullable<decimal> ESTCLOSDWN { get; set; }
        public Nullable<decimal> FINCLOSDWN { get; set; }
        public Nullable<bool> CLOSDWNCHG { get; set; }
        public string CLOSDWNRSN { get; set; }
        public Nullable<decimal> ESTCLOSDEP { get; set; }
        public Nullable<decimal> FINCLOSDEP { get; set; }
        public Nullable<bool> CLOSDEPCHG { get; set; }
        public string CLOSDEPRSN { get; set; }
        public Nullable<decimal> ESTCLOSBWR { get; set; }
        public Nullable<decimal> FINCLOSBWR { get; set; }
        public Nullable<bool> CLOSBWRCHG { get; set; }
        public string CLOSBWRRSN { get; set; }
        public Nullable<decimal> ESTCLOSSEL { get; set; }
        public Nullable<decimal> FINCLOSSEL { get; set; }
        public Nullable<bool> CLOSSELCHG { get; set; }
        public string CLOSSELRSN { get; set; }
        public Nullable<decimal> ESTCLOSADJ { get; set; }
        public Nullable<decimal> FINCLOSADJ { get; set; }
        public Nullable<bool> CLOSADJCHG { get; set; }
        public string CLOSADJRSN { get; set; }
        /// <summary>
        /// CSH has an estimate and a final value but no CHG flag or RSN string.
        /// </summary>
        public Nullable<decimal> ESTCLOSCSH { get; set; }
        public Nullable<decimal> FINCLOSCSH { get; set; }
        /// <summary>
        /// ADDL values are ints except ADDLLATPCT, which is a decimal and so can hold a fractional
        /// figure.
        /// </summary>
        public Nullable<int> ADDLASSUMP { get; set; }
        public Nullable<int> ADDLDEMAND { get; set; }
        public Nullable<int> ADDLLATDAY { get; set; }
        public Nullable<decimal> ADDLLATPCT { get; set; }
        public Nullable<int> ADDLNEG { get; set; }
        public Nullable<int> ADDLPART { get; set; }
        public Nullable<int> ADDLESCROW { get; set; }
        public Nullable<int> ADDLESCRSN { get; set; }
        /// <summary>
        /// Like the other amounts these are stored as entered; none is computed from the PROJ or
        /// TOTAL values in this class.
        /// </summary>
        public Nullable<decimal> TOTALPYMNT { get; set; }
        public Nullable<decimal> FINANCECHR { get; set; }
        public Nullable<decimal> FINANCEAMT { get; set; }
        public Nullable<decimal> APR { get; set; }
        public Nullable<decimal> TIP { get; set; }
        public Nullable<bool> FORECLOSE { get; set; }
        /// <summary>
        /// AGGTOTAL, AGGBUYER and AGGSELLER are separate nullable decimals; nothing here requires
        /// AGGBUYER plus AGGSELLER to equal AGGTOTAL, so 300 and 200 can sit beside a total of 600.
        /// </summary>
        public Nullable<decimal> AGGTOTAL { get; set; }
        public Nullable<decimal> AGGBUYER { get; set; }
        public Nullable<decimal> AGGSELLER { get; set; }
        public string AGGPAYEE { get; set; }
        public Nullable<decimal> PROPESCROW { get; set; }
        public Nullable<decimal> PROPNONESC { get; set; }
        public Nullable<decimal> INIESCROW { get; set; }
        public Nullable<decimal> MONTHESC { get; set; }
        public Nullable<decimal> NOESCPROP { get; set; }
        public Nullable<decimal> ESCWAIVER { get; set; }
        /// <summary>
        /// ESTPAYOFFS and ESTLOANAMT each have their own CHG flag and RSN string; PAYOFFAMT sits
        /// beside the payoff estimate, while ESTLOANAMT has no matching final value.
        /// </summary>
        public Nullable<decimal> ESTPAYOFFS { get; set; }
        public Nullable<decimal> PAYOFFAMT { get; set; }
        public Nullable<bool> PAYOFFSCHG { get; set; }
        public string PAYOFFSRSN { get; set; }
        public Nullable<decimal> ESTLOANAMT { get; set; }
        public Nullable<bool> LOANAMTCHG { get; set; }
        public string LOANAMTRSN { get; set; }
        public Nullable<decimal> LNDCRDBAC { get; set; }
        public Nullable<decimal> LNDCRDBPOC { get; set; }
        /// <summary>
        /// APOPTPAY, APSTEPPAY and APSEAPAY are independent three-state flags, so several can be
        /// true together.
        /// </summary>
        public Nullable<bool> APOPTPAY { get; set; }
        public Nullable<bool> APSTEPPAY { get; set; }
        public Nullable<bool> APSEAPAY { get; set; }
        /// <summary>
        /// AIRINDEX and AIRINDEXKY are a name and key string pair; the AIR decimals beside them
        /// continue with AIRIIR, AIRMINIIR, AIRMAXIIR and AIRINTMIN declared near the end.
        /// </summary>
        public string AIRINDEX { get; set; }
        public string AIRINDEXKY { get; set; }
        public Nullable<decimal> AIRMARGIN { get; set; }
        public Nullable<decimal> AIRINTFRST { get; set; }
        public Nullable<decimal> AIRINTSUBS { get; set; }
        /// <summary>
        /// Identifier and license values are strings, so leading zeros and mixed characters are
        /// kept as entered. Each prefix (SETL, LEND, INVT, RLT1, RLT2) has its fields spread over
        /// two or more blocks, and suffixes vary: LENDCTNMLS and INVTCTNMLS end without ID while
        /// SETLCTNMLSID and RLT1CTNMLSID include it.
        /// </summary>
        public string SETLEMAIL { get; set; }
        public string SETLSTLIC { get; set; }
        public string SETLAGTSTL { get; set; }
        public string LENDNMLSID { get; set; }
        public string LENDCTNMLS { get; set; }
        public string INVTNMLSID { get; set; }
        public string INVTCTNMLS { get; set; }
        public string RLT1STLIC { get; set; }
        public string RLT1AGTSTL { get; set; }
        public string RLT2STLIC { get; set; }
        public string RLT2AGTSTL { get; set; }
        public Nullable<decimal> FINCLOSPOC { get; set; }
        public Nullable<decimal> FINCLOSCST { get; set; }
        public Nullable<decimal> AIRIIR { get; set; }
        public Nullable<decimal> AIRMINIIR { get; set; }
        public Nullable<decimal> AIRMAXIIR { get; set; }
        public string SETLNMLSID { get; set; }
        public string SETLCTNMLSID { get; set; }
        public string LENDSTLIC { get; set; }
        public string LENDAGTSTLIC { get; set; }
        public string RLT1NMLSID { get; set; }
        public string RLT1CTNMLSID { get; set; }
        public string RLT2NMLSID { get; set; }
        public string RLT2CTNMLSID { get; set; }
        /// <summary>
        /// PROJFINPY exists only for PROJ groups 2 to 4; group 1 has no such value.
        /// </summary>
        public Nullable<int> PROJFINPY2 { get; set; }
        public Nullable<int> PROJFINPY3 { get; set; }
        public Nullable<int> PROJFINPY4 { get; set; }
        public string LENDSTLICC { get; set; }
        public string INVTSTLIC { get; set; }
        public string INVTSTLICC { get; set; }
        public Nullable<decimal> COMLSTPCT { get; set; }
        public Nullable<decimal> COMSELPCT { get; set; }
        public Nullable<decimal> TITLSLRCRD { get; set; }
        /// <summary>
        /// A member named DISCLOSURE would clash with the enclosing class name, which C# does not
        /// allow, so this property cannot be renamed to drop the 1.
        /// </summary>
        public Nullable<decimal> DISCLOSURE1 { get; set; }
        public Nullable<decimal> AIRINTMIN { get; set; }
    }
}
