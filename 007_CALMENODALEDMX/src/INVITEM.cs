/*
 * Data holder with no logic; InvItemsID and CCMasterID are required longs while the rest can be
 * null.
 */
namespace CALMENO.DAL.EDMX
{
    using System;
    
    public partial class INVITEM
    {
        public long InvItemsID { get; set; }
        public long CCMasterID { get; set; }
        public string INVNO { get; set; }
        public Nullable<System.DateTime> DATE { get; set; }
        public string NAME { get; set; }
        public Nullable<int> GROUP { get; set; }
        public Nullable<bool> UPGRADE { get; set; }
        /// <summary>
        /// TYPE is a nullable bool, so it holds only true, false or null, and PERCENT is a nullable
        /// int, so it holds whole numbers only.
        /// </summary>
        public Nullable<bool> TYPE { get; set; }
        public Nullable<int> PERCENT { get; set; }
        public Nullable<decimal> AMOUNT { get; set; }
        public Nullable<decimal> BALANCE { get; set; }
        public Nullable<int> OPERATOR { get; set; }
        public string STATUS { get; set; }
        public Nullable<int> INVPMTID { get; set; }
        public Nullable<long> ID { get; set; }
    }
}
