/*
 * Pairs a SEARCHTYPE1 string with an int key and an optional client id.
 */
namespace CALMENO.DAL.EDMX
{
    using System;
    
    public partial class SEARCHTYPE
    {
        public int SearchTypesID { get; set; }
        public string SEARCHTYPE1 { get; set; }
        public Nullable<int> ClientID { get; set; }
    }
}
