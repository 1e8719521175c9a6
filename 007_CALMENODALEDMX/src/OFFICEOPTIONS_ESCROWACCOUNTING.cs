/*
 * Data holder for settings stored mostly as strings; the two font sizes are nullable ints and the
 * key is a non-nullable long.
 */
namespace CALMENO.DAL.EDMX
{
    using System;
    
    public partial class OFFICEOPTIONS_ESCROWACCOUNTING
    {
        public long ESCROW_ACC_ID { get; set; }
        public string LEDGERS_PRINT { get; set; }
        public string REPORTS_PRINT { get; set; }
        /// <summary>
        /// Font sizes are whole numbers only, so a value like 9.5 cannot be held here.
        /// </summary>
        public Nullable<int> RDFONT_HEAD_SIZE { get; set; }
        public string RDFONT_HEAD_NAME { get; set; }
        public string RDFONT_BOLD { get; set; }
        public Nullable<int> RDFONT_LINE_SIZE { get; set; }
        public string RDFONT_LINE_NAME { get; set; }
        public string FILENO_MSG { get; set; }
        public string CLOSE_BANK { get; set; }
        public string REP_SUPRESS_TRANS { get; set; }
    }
}
