/*
 * Data holder with no logic; STARTDATE and ENDDATE are separate nullable values, and nothing here
 * checks their order.
 */
namespace CALMENO.DAL.EDMX
{
    using System;
    
    public partial class OFFICECALENDER
    {
        public long APPOINTID { get; set; }
        public Nullable<System.DateTime> STARTDATE { get; set; }
        public Nullable<System.DateTime> ENDDATE { get; set; }
        public string APPOINTDESC { get; set; }
        public string REMINDER { get; set; }
        public Nullable<int> ClientID { get; set; }
        public Nullable<int> eventtype { get; set; }
        /// <summary>
        /// RecurrenceRule is free text and RecurrenceParentId is a nullable int; nothing here
        /// parses the rule.
        /// </summary>
        public string RecurrenceRule { get; set; }
        public Nullable<int> RecurrenceParentId { get; set; }
    }
}
