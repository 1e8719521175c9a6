/*
 * Pairs a PREFIX1 string with an int key and an optional client id.
 */
namespace CALMENO.DAL.EDMX
{
    using System;
    
    public partial class PREFIX
    {
        public int PrefixID { get; set; }
        public string PREFIX1 { get; set; }
        public Nullable<int> ClientID { get; set; }
    }
}
