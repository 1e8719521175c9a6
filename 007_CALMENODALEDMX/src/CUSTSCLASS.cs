/*
 * Pairs an int id and a CUSTCLASS string with an optional int ClientID that stays null when not
 * set.
 */
namespace CALMENO.DAL.EDMX
{
    using System;
    
    public partial class CUSTSCLASS
    {
        public int CustClassID { get; set; }
        public string CUSTCLASS { get; set; }
        public Nullable<int> ClientID { get; set; }
    }
}
