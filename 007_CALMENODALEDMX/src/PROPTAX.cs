/*
 * Holds one PROPTAX row keyed by PropTaxesID, carrying a non-nullable CCMasterID just as PROPERTY
 * does. TAXSPROPID is int? while PROPERTY.PropertyID is long, so matching the two needs a
 * conversion and a null check.
 */
namespace CALMENO.DAL.EDMX
{
    using System;
    
    public partial class PROPTAX
    {
        public long PropTaxesID { get; set; }
        public long CCMasterID { get; set; }
        public Nullable<int> TAXSIDENT { get; set; }
        public Nullable<int> TAXSPROPID { get; set; }
        public string TAXSAUTHTY { get; set; }
        public string TAXSCONTCT { get; set; }
        public string TAXSPHONE { get; set; }
        public Nullable<System.DateTime> TAXSORDDAT { get; set; }
        public string TAXSPERIOD { get; set; }
        public Nullable<decimal> TAXSAMOUNT { get; set; }
        public string TAXSSTATUS { get; set; }
        public string TAXSPAYABL { get; set; }
        public string TAXSSTRET1 { get; set; }
        public string TAXSSTRET2 { get; set; }
        public string TAXSCITY { get; set; }
        public string TAXSSTATE { get; set; }
        public string TAXSZIP { get; set; }
        /// <summary>
        /// The DSC, PEN and FAC amounts each pair with a date field of the same prefix; both halves
        /// are independent nullables, so either can be null while the other is set.
        /// </summary>
        public Nullable<decimal> TAXSDSCAMT { get; set; }
        public Nullable<System.DateTime> TAXSDSCDAT { get; set; }
        public Nullable<decimal> TAXSPENAMT { get; set; }
        public Nullable<System.DateTime> TAXSPENDAT { get; set; }
        public Nullable<decimal> TAXSFACAMT { get; set; }
        public Nullable<System.DateTime> TAXSFACDAT { get; set; }
        public Nullable<bool> TAXSCERTIF { get; set; }
        public string TAXSINFO { get; set; }
    }
}
