/*
 * Mutable record for one policy jacket. GetJackets fills its AgentNet identity, status, date,
 * liability and category fields, while RatesFees and SelectedEndorsements hold fee and endorsement
 * rows.
 */
namespace AgentNetInterfaceHelper.v2
{
    public class RatesPolicy
    {
        public string AgentNetProductId { get; set; }
        public string SimulatorProductId { get; set; }
        public string PolicyName { get; set; }
        public string AgentNetJacketName { get; set; }
        public string AgentNetPolicyNumber { get; set; }
        public string NonEJacketPolicyNumber { get; set; }
        public string AgentNetFileServiceJacketId { get; set; }
        public string AgentNetPolicyCategoryType { get; set; }
        public string AgentNetProductStatus { get; set; }
        /// <summary>
        /// Kept as text; GetJackets produces it with Convert.ToString, so its format follows that
        /// conversion.
        /// </summary>
        public string EffectiveDate { get; set; }
        public decimal LiabilityAmount { get; set; }
        public bool IsAutoReportOnHold { get; set; }
        public string PolicyComplianceDate { get; set; }
        public RatesFee[] RatesFees { get; set; }
        public RatesEndorsement[] SelectedEndorsements { get; set; }

        //added from GetJackets
        public string PolicySequence { get; set; }
        public string ProductType { get; set; }
        public string PolicyCategory { get; set; }
    }
}
