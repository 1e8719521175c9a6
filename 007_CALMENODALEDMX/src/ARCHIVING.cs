/*
 * Declares a partial class of auto-implemented properties that hold one archive record, with a
 * long CCMasterID of the same type as CCMASTER.CCMasterID; nothing here reads, checks or converts
 * values.
 */
using System;

namespace CALMENO.DAL.EDMX
{
    public partial class ARCHIVING
    {
        public long ArchivingID { get; set; }
        public long CCMasterID { get; set; }
        public string FILENO { get; set; }
        /// <summary>
        /// ARCDATE and SARCDATE hold the archive date as text and as a nullable DateTime, and
        /// setting one leaves the other unchanged.
        /// </summary>
        public string ARCDATE { get; set; }
        public DateTime? SARCDATE { get; set; }
        public string ARCTIME { get; set; }
        public string LABEL { get; set; }
        public string LOCATION { get; set; }
        public bool? DELETED { get; set; }
        /// <summary>
        /// DELDATE and SDELDATE repeat that text-plus-DateTime split, and DELETED above is a bool?
        /// that can be null as well as true or false.
        /// </summary>
        public string DELDATE { get; set; }
        public DateTime? SDELDATE { get; set; }
        public string MEDIATYPE { get; set; }
        public string TRACKNAME { get; set; }
        public string BNAMES { get; set; }
        public string SNAMES { get; set; }
        public DateTime? CLOSEDATE { get; set; }
        public string UWCODE { get; set; }
        public string UWSTATE { get; set; }
        public string UWAREA { get; set; }
        public string OPOLICYNO { get; set; }
        public string MPOLICYNO { get; set; }
        public DateTime? MISSUEDATE { get; set; }
        public DateTime? OISSUEDATE { get; set; }
    }
}
