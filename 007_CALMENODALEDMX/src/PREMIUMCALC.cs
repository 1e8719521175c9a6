/*
 * Holds one premium calculation row as settable decimal? fields, with coverage, age and discount
 * values next to pre_ and remit_ amounts. The class computes nothing: pre_sub_total, pre_total,
 * remit_sub_total and remit_total are plain setters, so any sum among them is set by the caller
 * and never checked against its parts.
 */
namespace CALMENO.DAL.EDMX
{
    using System;
    
    public partial class PREMIUMCALC
    {
        /// <summary>
        /// Only this key is non-nullable and reads 0 until set; uid is long? and may be null.
        /// </summary>
        public long pre_calc_id { get; set; }
        public Nullable<long> uid { get; set; }
        public string uwcode { get; set; }
        public string state { get; set; }
        public string area { get; set; }
        public string plcy_type { get; set; }
        public Nullable<decimal> owner_cvrg { get; set; }
        public Nullable<decimal> lender_cvrg { get; set; }
        public Nullable<decimal> reissue_pre_plcy_age { get; set; }
        public Nullable<decimal> reissue_cvrg { get; set; }
        public Nullable<decimal> fod_cvrg { get; set; }
        public Nullable<decimal> fod_discount { get; set; }
        public Nullable<decimal> so_amt { get; set; }
        public Nullable<decimal> leasehold_amt { get; set; }
        public Nullable<decimal> subs_ognl_mtg_plcy_age { get; set; }
        public Nullable<decimal> subs_amt { get; set; }
        public Nullable<decimal> extn_cur_bal { get; set; }
        public Nullable<decimal> extn_discount { get; set; }
        public Nullable<decimal> pre_owners { get; set; }
        public Nullable<decimal> pre_mtg { get; set; }
        public Nullable<decimal> pre_sub_total { get; set; }
        public Nullable<decimal> pre_endorsements { get; set; }
        public Nullable<decimal> pre_total { get; set; }
        public Nullable<decimal> remit_owners { get; set; }
        public Nullable<decimal> remit_mtg { get; set; }
        public Nullable<decimal> remit_sub_total { get; set; }
        public Nullable<decimal> remit_endorsements { get; set; }
        public Nullable<decimal> remit_total { get; set; }
        public string fileno { get; set; }
    }
}
