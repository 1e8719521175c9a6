/*
 * Data holder with no logic; only FilePropID is non-nullable, so every other field may be null
 * when a row leaves it empty.
 */
namespace CALMENO.DAL.EDMX
{
    using System;
    
    public partial class FILEPROP
    {
        public int FilePropID { get; set; }
        public Nullable<int> PLINENO { get; set; }
        public string PLINESUB { get; set; }
        public string PLINEDESC { get; set; }
        public Nullable<int> PLINEPAYCD { get; set; }
        public Nullable<bool> PLINEADD { get; set; }
        public Nullable<int> PCHRGDEF { get; set; }
        public string PPROCODE { get; set; }
        public string PCARDCODE { get; set; }
        /// <summary>
        /// PCHRGTOT uses decimal, so totals such as 0.10 stay exact.
        /// </summary>
        public Nullable<decimal> PCHRGTOT { get; set; }
        public Nullable<int> PLINETYPE { get; set; }
    }
}
