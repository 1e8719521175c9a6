/*
 * Data holder for one document row; DOCIMAGE carries the raw bytes as an array, and DOCDATE and
 * CATEGORY_ID may be null when unset.
 */
namespace CALMENO.DAL.EDMX
{
    using System;
    
    public partial class DOCUMENT
    {
        public long ID { get; set; }
        public long CCMasterId { get; set; }
        public string DOCNAME { get; set; }
        public string DOCTYPE { get; set; }
        public string FILEEXT { get; set; }
        public Nullable<System.DateTime> DOCDATE { get; set; }
        public byte[] DOCIMAGE { get; set; }
        public Nullable<long> CATEGORY_ID { get; set; }
    }
}
