/*
 * Data holder with no logic; OPERNUMBER is a nullable int kept separate from the non-nullable
 * OperatorsID key.
 */
namespace CALMENO.DAL.EDMX
{
    using System;
    
    public partial class OPERATOR
    {
        public int OperatorsID { get; set; }
        public Nullable<int> OPERNUMBER { get; set; }
        public string OPERNAME { get; set; }
        public string OPEREMAIL { get; set; }
        public string OPERLIC { get; set; }
        public Nullable<int> ClientID { get; set; }
    }
}
