/*
 * Holds one item: date, time and sequence are nullable, while staff and event are plain ints that
 * read zero when never set.
 */
using System;

namespace CALMENO.DAL.EDMX.Models
{
    public class OffcItem
    {
        public DateTime? ItemDate { get; set; }
        public int? ItemTime { get; set; }
        public int? ItemSeqn { get; set; }
        public int ItemStaff { get; set; }
        public int ItemEvent { get; set; }
        public string ItemDesc { get; set; }
        public string ItemFileNo { get; set; }

    }
}
