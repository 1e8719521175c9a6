/*
 * Pairs an INSTRUMENT string with an int key and an optional client id.
 */
namespace CALMENO.DAL.EDMX
{
    using System;
    
    public partial class RECINSTRUM
    {
        public int RecInstrumID { get; set; }
        public string INSTRUMENT { get; set; }
        public Nullable<int> ClientID { get; set; }
    }
}
