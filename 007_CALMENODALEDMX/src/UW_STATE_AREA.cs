/*
 * Maps a state and area entry with address, phone, fax, agent number and document path strings.
 */
namespace CALMENO.DAL.EDMX
{
    using System;
    
    public partial class UW_STATE_AREA
    {
        public long state_area_id { get; set; }
        /// <summary>
        /// Unlike UWRITER.uid, this uid is nullable, so an entry may hold no uid at all.
        /// </summary>
        public Nullable<long> uid { get; set; }
        public string state { get; set; }
        public string area { get; set; }
        public string address1 { get; set; }
        public string address2 { get; set; }
        public string city { get; set; }
        public string zip { get; set; }
        public string phone1 { get; set; }
        public string phone2 { get; set; }
        public string fax { get; set; }
        public string agent_no { get; set; }
        public string doc_path { get; set; }
        public Nullable<int> ClientID { get; set; }
    }
}
