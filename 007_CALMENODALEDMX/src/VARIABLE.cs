/*
 * Maps one variable row with short, sub-field, long, group and data names plus a DATATYPE string,
 * optionally tied to a file number and a client.
 */
namespace CALMENO.DAL.EDMX
{
    using System;
    
    public partial class VARIABLE
    {
        public long VARIABLESID { get; set; }
        public string SHORTNAME { get; set; }
        public string SUBFLDNAME { get; set; }
        public string LONGNAME { get; set; }
        public string GROUPNAME { get; set; }
        public string DATANAME { get; set; }
        public string DATATYPE { get; set; }
        public string FILENO { get; set; }
        public Nullable<int> ClientID { get; set; }
    }
}
