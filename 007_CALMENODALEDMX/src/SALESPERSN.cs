/*
 * Holds a SALESNAME with an optional SALESNMBR and client id; SalesPersnID reads 0 until set.
 */
namespace CALMENO.DAL.EDMX
{
    using System;
    
    public partial class SALESPERSN
    {
        public int SalesPersnID { get; set; }
        public Nullable<int> SALESNMBR { get; set; }
        public string SALESNAME { get; set; }
        public Nullable<int> ClientID { get; set; }
    }
}
