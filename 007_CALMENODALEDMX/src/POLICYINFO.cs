/*
 * Holds one policy record as plain settable properties, with no logic, validation or links between
 * fields, so any agreement between related values is up to the code that fills it. Every
 * value-typed field except PLCYID is Nullable, so an unset date or amount reads as null, not as a
 * default. The class is partial, so other declarations of POLICYINFO in the same namespace and
 * assembly can add members without editing this one.
 */
namespace CALMENO.DAL.EDMX
{
    using System;
    
    public partial class POLICYINFO
    {
        /// <summary>
        /// The only non-nullable field; a new instance reads 0 here until something sets it.
        /// </summary>
        public long PLCYID { get; set; }
        public string COMMITMENT { get; set; }
        /// <summary>
        /// Dates are DateTime? while the matching times, such as ISSUEDTIME, are separate strings,
        /// so nothing here keeps the two halves in step or checks the time text's format.
        /// </summary>
        public Nullable<System.DateTime> ISSUEDDATE { get; set; }
        public Nullable<System.DateTime> EFFECTIVEDATE { get; set; }
        public string ISSUEDTIME { get; set; }
        public string EFFECTIVETIME { get; set; }
        public Nullable<long> TYPEOFESTATE { get; set; }
        public string LOANPLCY { get; set; }
        public Nullable<decimal> LOANAMOUNT { get; set; }
        /// <summary>
        /// SAMEASLOANAMT is a string, not a bool, and nothing here ties it to LOANAMOUNT or
        /// LOANPLCYCOVRG; copying one amount into another must happen outside this class.
        /// </summary>
        public string SAMEASLOANAMT { get; set; }
        public Nullable<decimal> LOANPLCYCOVRG { get; set; }
        public string OWNERPLCY { get; set; }
        public Nullable<decimal> SALESPRICE { get; set; }
        public string SAMEASSALESPRICE { get; set; }
        public Nullable<decimal> OWNERPLCYCOVRG { get; set; }
        /// <summary>
        /// The LOANDOC1 to 3 and OWNERDOC1 to 3 groups repeat one set of fields per slot instead of
        /// using a collection, so each slot is read and written by name; only slots 2 and 3 have an
        /// AMOUNT field.
        /// </summary>
        public Nullable<long> LOANDOC1REC { get; set; }
        public Nullable<System.DateTime> LOANDOC1DATE { get; set; }
        public Nullable<System.DateTime> LOANDOC1RECDATE { get; set; }
        public string LOANDOC1RECTIME { get; set; }
        public string LOANDOC1BOOK { get; set; }
        public string LOANDOC1PAGE { get; set; }
        public Nullable<long> LOANDOC2REC { get; set; }
        public Nullable<System.DateTime> LOANDOC2DATE { get; set; }
        public Nullable<System.DateTime> LOANDOC2RECDATE { get; set; }
        public string LOANDOC2RECTIME { get; set; }
        public string LOANDOC2BOOK { get; set; }
        public string LOANDOC2PAGE { get; set; }
        public Nullable<decimal> LOANDOC2AMOUNT { get; set; }
        public Nullable<long> LOANDOC3REC { get; set; }
        public Nullable<System.DateTime> LOANDOC3DATE { get; set; }
        public Nullable<System.DateTime> LOANDOC3RECDATE { get; set; }
        public string LOANDOC3RECTIME { get; set; }
        public string LOANDOC3BOOK { get; set; }
        public string LOANDOC3PAGE { get; set; }
        public Nullable<decimal> LOANDOC3AMOUNT { get; set; }
        public Nullable<long> OWNERDOC1REC { get; set; }
        public Nullable<System.DateTime> OWNERDOC1DATE { get; set; }
        public Nullable<System.DateTime> OWNERDOC1RECDATE { get; set; }
        public string OWNERDOC1RECTIME { get; set; }
        public string OWNERDOC1BOOK { get; set; }
        public string OWNERDOC1PAGE { get; set; }
        public Nullable<long> OWNERDOC2REC { get; set; }
        public Nullable<System.DateTime> OWNERDOC2DATE { get; set; }
        public Nullable<System.DateTime> OWNERDOC2RECDATE { get; set; }
        public string OWNERDOC2RECTIME { get; set; }
        public string OWNERDOC2BOOK { get; set; }
        public string OWNERDOC2PAGE { get; set; }
        public Nullable<decimal> OWNERDOC2AMOUNT { get; set; }
        public Nullable<long> OWNERDOC3REC { get; set; }
        public Nullable<System.DateTime> OWNERDOC3DATE { get; set; }
        public Nullable<System.DateTime> OWNERDOC3RECDATE { get; set; }
        public string OWNERDOC3RECTIME { get; set; }
        public string OWNERDOC3BOOK { get; set; }
        public string OWNERDOC3PAGE { get; set; }
        public Nullable<decimal> OWNERDOC3AMOUNT { get; set; }
        /// <summary>
        /// These per-policy number, date and time fields are separate from ISSUEDDATE and
        /// EFFECTIVEDATE above, and nothing here derives one set from the other.
        /// </summary>
        public string LOANPLCYNUMBER { get; set; }
        public Nullable<System.DateTime> LOANPLCYISSUEDDATE { get; set; }
        public string LOANPLCYISSUEDTIME { get; set; }
        public Nullable<System.DateTime> LOANPLCYEFFECTIVEDATE { get; set; }
        public string LOANPLCYEFFECTIVETIME { get; set; }
        public string OWNERPLCYNUMBER { get; set; }
        public Nullable<System.DateTime> OWNERPLCYISSUEDDATE { get; set; }
        public string OWNERPLCYISSUEDTIME { get; set; }
        public Nullable<System.DateTime> OWNERPLCYEFFECTIVEDATE { get; set; }
        public string OWNERPLCYEFFECTIVETIME { get; set; }
        public string LOANSIGNED { get; set; }
        public string LOANMISC { get; set; }
        public string LOANSECPLCYINFO { get; set; }
        public string OWNERSIGNED { get; set; }
        public string OWNERMISC { get; set; }
        public string OWNERSECPLCYINFO { get; set; }
        /// <summary>
        /// A plain string; PREMIUMCALC has a fileno field of the same kind, but no relation between
        /// them is declared here.
        /// </summary>
        public string FILENO { get; set; }
    }
}
