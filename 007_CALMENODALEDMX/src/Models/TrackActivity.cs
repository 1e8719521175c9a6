/*
 * Extends TRACKACT with tracking master fields plus five string values for times and staff.
 */
using System;

namespace CALMENO.DAL.EDMX.Models
{
    public class TrackActivity : TRACKACT
    {
        public int TrackMstrID{  get;  set; }
        public String TRAKCODE{  get;  set; }
        public String TRAKNAME{ get; set; }
        public Nullable<int> TRAKORDER{ get; set; }
        public Nullable<int> DEFMANGER{ get; set; }
        public Nullable<int> DEFDAYS{ get; set; }
        public Nullable<int> DEFHOURS{ get; set; }
        public Nullable<bool> SHOWINF{ get; set; }
        public Nullable<int> ClientID { get; set; }

        /// <summary>
        /// Start, end and need-by values are strings, not DateTime, so ordering or arithmetic on
        /// them needs parsing first.
        /// </summary>
        public String TACTSTDATETIME { get; set; }
        public String TACTEndDATETIME { get; set; }
        public String TACTNeedByDATETIME { get; set; }
        public String ProdTime { get; set; }
        public String Staff { get; set; }
    }
}
