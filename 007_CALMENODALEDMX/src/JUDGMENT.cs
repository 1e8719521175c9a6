/*
 * Data holder with no logic; JudgmentsID and CCMasterID read 0 until set, and every other field
 * may be null.
 */
namespace CALMENO.DAL.EDMX
{
    using System;
    
    public partial class JUDGMENT
    {
        public long JudgmentsID { get; set; }
        public long CCMasterID { get; set; }
        public Nullable<int> JUDGIDENT { get; set; }
        public string JUDGPLAIN { get; set; }
        public string JUDGDEFEND { get; set; }
        public string JUDGTYPE { get; set; }
        public Nullable<decimal> JUDGAMOUNT { get; set; }
        /// <summary>
        /// JUDGBKPG and JUDGPAGE are separate strings; nothing here derives one from the other.
        /// </summary>
        public string JUDGBKPG { get; set; }
        public Nullable<System.DateTime> JUDGDATE { get; set; }
        public Nullable<System.DateTime> JUDGRECDAT { get; set; }
        public string JUDGNUMBER { get; set; }
        public string JUDGINFO { get; set; }
        public string JUDGPAGE { get; set; }
    }
}
