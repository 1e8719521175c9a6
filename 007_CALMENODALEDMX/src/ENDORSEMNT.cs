/*
 * Data holder with no logic; ClientID is nullable while Active is a plain bool that reads false
 * until set.
 */
namespace CALMENO.DAL.EDMX
{
    using System;
    
    public partial class ENDORSEMNT
    {
        public int ID { get; set; }
        public Nullable<int> ClientID { get; set; }
        public string STATEABBR { get; set; }
        public string NAME { get; set; }
        public int TYPE { get; set; }
        /// <summary>
        /// PERCENT through RNDFACTOR are double, not decimal, so values such as 0.1 are stored as
        /// binary approximations.
        /// </summary>
        public Nullable<double> PERCENT { get; set; }
        public Nullable<double> AMOUNT { get; set; }
        public Nullable<double> REMITON { get; set; }
        public string DOCCLASS { get; set; }
        public string DOCNAME { get; set; }
        public string DOCSUFFIX { get; set; }
        public Nullable<double> MINCHARGE { get; set; }
        public Nullable<double> MAXCHARGE { get; set; }
        public Nullable<double> RNDFACTOR { get; set; }
        public bool Active { get; set; }
    }
}
