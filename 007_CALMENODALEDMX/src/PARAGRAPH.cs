/*
 * Data holder with no logic; SEQUENCE is a nullable long, so any ordering by it must decide where
 * null values go.
 */
namespace CALMENO.DAL.EDMX
{
    using System;
    
    public partial class PARAGRAPH
    {
        public int PARAGRAPHSID { get; set; }
        public Nullable<long> ID { get; set; }
        public string NAME { get; set; }
        public string TYPE { get; set; }
        public string PREAMBLE { get; set; }
        public string TEXT { get; set; }
        public Nullable<long> SEQUENCE { get; set; }
        public Nullable<int> ClientID { get; set; }
    }
}
