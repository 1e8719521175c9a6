/*
 * Data holder with no logic; FILENO is a string kept exactly as given, and ClientId is the only
 * Nullable<T> field.
 */
namespace CALMENO.DAL.EDMX
{
    using System;
    
    public partial class NEXTFILE
    {
        public long NEXTFILEID { get; set; }
        public string FILENO { get; set; }
        public string USERGROUP { get; set; }
        public string UserID { get; set; }
        public Nullable<int> ClientId { get; set; }
        public string FileGroupName { get; set; }
    }
}
