/*
 * Data holder pairing an int EVENTID with a type string and an optional ClientID.
 */
namespace CALMENO.DAL.EDMX
{
    using System;
    
    public partial class EVENT
    {
        public int EVENTID { get; set; }
        public string EVENTTYPE { get; set; }
        public Nullable<int> ClientID { get; set; }
    }
}
