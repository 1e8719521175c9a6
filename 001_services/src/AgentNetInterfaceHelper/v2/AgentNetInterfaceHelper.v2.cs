/*
 * Plain data holders for jacket, endorsement, CPL and premium-total records, with no behaviour
 * beyond GrandTotal's constructor. A JacketDetail carries its endorsements as a JacketEndorsement
 * array, and a CPLDetail carries its covered parties as a CPLCoveredParty array.
 */
namespace AgentNetInterfaceHelper.v2
{

    public class JacketDetail
    {
        public int AgentNetProductId { get; set; }
        public string ProductName { get; set; }
        public string ProductType { get; set; }
        public string AgentNetProductStatus { get; set; }
        public string AgentNetPolicyNumber { get; set; }
        public string NonEJacletPolicyNumber { get; set; }
        public decimal LiabilityAmount { get; set; }
        /// <summary>
        /// Kept as a string, so nothing in this class parses or checks the date format.
        /// </summary>
        public string EffectiveDate { get; set; }
        public string PartyName { get; set; }
        public string PolicySequence { get; set; }
        public string PolicyCategory { get; set; }

        /// <summary>
        /// These two are public fields rather than properties, so code that reflects over
        /// properties alone will not see them.
        /// </summary>
        public int AgentNetFileServiceJacketId;
        public JacketEndorsement[] JacketEndorsement;
    }

    public class JacketEndorsement
    {
        public string EndorsementCode { get; set; }
        public string EndorsementType { get; set; }
        public string EndorsementName { get; set; }
    }

    public class CPLDetail
    {
        public string ProductName { get; set; }
        public string ProductType { get; set; }
        public int AgentNetProductId { get; set; }

        public int AgentNetServiceProductId { get; set; }
        public string ClosingDate { get; set; }
        /// <summary>
        /// Also a field rather than a property, and lowercase-named, unlike the other members.
        /// </summary>
        public CPLCoveredParty[] cplCoveredParty;
    }

    public class CPLCoveredParty
    {
        public string CoveredPartyId { set; get; }
        public string CoveredPartyName { set; get; }
    }
    public class GrandTotal
    {
        public decimal GrossPremiumTotal { set; get; }
        public decimal CalculatedPremiumTotal { set; get; }
        public decimal OverrideAmountTotal { set; get; }
        public decimal AgentRetentionTotal { set; get; }
        public decimal NetPremiumTotal { set; get; }
        public decimal TRIDPremiumTotal { set; get; }

        /// <summary>
        /// Decimal properties already default to 0m, so these assignments only make the all-zero
        /// starting totals explicit.
        /// </summary>
        public GrandTotal()
        {
            GrossPremiumTotal = 0m;
            CalculatedPremiumTotal = 0m;
            AgentRetentionTotal = 0m;
            OverrideAmountTotal = 0m;
            NetPremiumTotal = 0m;
            TRIDPremiumTotal = 0m;
        }
    }
}
