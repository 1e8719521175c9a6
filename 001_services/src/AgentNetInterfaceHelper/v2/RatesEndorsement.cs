/*
 * Plain property bag for one endorsement's codes, name and money amounts; RatesPolicy holds these
 * in SelectedEndorsements. It computes and checks nothing.
 */
namespace AgentNetInterfaceHelper.v2
{
    public class RatesEndorsement
    {
        public string Code { get; set; }
        public string AgentNetCode { get; set; }
        public string Name { get; set; }
        public decimal PremiumAmount { get; set; }
        public decimal NetToFAAmount { get; set; }
        public decimal AgentRetentionAmount { get; set; }
        public decimal TaxAmount { get; set; }
        public decimal FeeAmount { get; set; }
    }
}
