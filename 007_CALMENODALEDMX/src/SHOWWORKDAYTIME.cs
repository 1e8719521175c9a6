/*
 * Holds lunch and work start and end times as strings under a long key, so their format is never
 * checked here.
 */
namespace CALMENO.DAL.EDMX
{
    using System;
    
    public partial class SHOWWORKDAYTIME
    {
        public long SHOWWDT { get; set; }
        public string LUNCHFROM { get; set; }
        public string LUNCHTO { get; set; }
        public string WORKFROM { get; set; }
        public string WORKTO { get; set; }
        public Nullable<int> ClientID { get; set; }
    }
}
