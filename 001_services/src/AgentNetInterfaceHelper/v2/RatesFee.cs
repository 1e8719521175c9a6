/*
 * Plain property bag for one rate or fee line: its premium, net, tax, fee and retention amounts
 * plus identifying text. RatesPolicy holds an array of these in RatesFees.
 */
namespace AgentNetInterfaceHelper.v2
{
    public class RatesFee
    {
        public decimal PremiumAmount { get; set; }
        public decimal NetToFAAmount { get; set; }
        public decimal TaxAmount { get; set; }
        public decimal FeeAmount { get; set; }
        public decimal AgentRetentionAmount { get; set; }
        public string RateFeeDscr { get; set; }
        public string RateFeeId { get; set; }
        public string RateFeeType { get; set; }
        public string RefNumber { get; set; }
    }
}
