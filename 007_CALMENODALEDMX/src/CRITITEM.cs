/*
 * Holds one row as plain settable properties with no logic: two non-nullable long keys that start
 * at 0, strings, and nullable dates, flags and amounts where null means unset. Other partial
 * declarations of CRITITEM can add members to it.
 */
namespace CALMENO.DAL.EDMX
{
    using System;
    
    public partial class CRITITEM
    {
        public long CritItemsID { get; set; }
        /// <summary>
        /// Spelled CCmasterID, with a lower-case m, unlike the CCMasterID of the other types here;
        /// C# is case-sensitive, so shared code must use this exact spelling.
        /// </summary>
        public long CCmasterID { get; set; }
        public string TYPE { get; set; }
        public Nullable<System.DateTime> ORDERDATE { get; set; }
        public Nullable<System.DateTime> CRITDATE { get; set; }
        public Nullable<System.DateTime> RECVDDATE { get; set; }
        public string TOCODE { get; set; }
        public string NAMEADDRX { get; set; }
        public string CONTACT { get; set; }
        public string NOTES { get; set; }
        public string POLLOANNO { get; set; }
        public Nullable<System.DateTime> EXPMTGDATE { get; set; }
        public string BOOKNO { get; set; }
        public string PAGENO { get; set; }
        public string ZONE { get; set; }
        public Nullable<bool> NEW { get; set; }
        public Nullable<decimal> COVERAGE { get; set; }
        public Nullable<decimal> PREMIUM { get; set; }
        public Nullable<long> ID { get; set; }
        public string OrderID { get; set; }
        public Nullable<bool> UpdatedInCC { get; set; }
    }
}
