/*
 * Turns an AgentNet response MESSAGE into the caller's rate models. GetJackets yields a
 * RatesPolicy for each open jacket service, and GetCPLs yields a CPLDetail for each open CPL
 * service. Both read only the first deal set's first deal and walk its services in order, each
 * wrapped in a ServiceHelper. GetJackets can instead refresh policies the caller already holds,
 * matching them through FindExistingRatesPolicy. The class keeps no state between calls.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using www.mismo.org.residential._2009.schemas.v32;


namespace AgentNetInterfaceHelper.v2
{
    public class RateAndFee
    {
        // Facc code attribute associate with jacket
        public const string FACC_POLICY_CATEGORY = "PolicyCategory";
        /// <summary>
        /// Prefix for PolicySequence; with the counter in GetJackets it yields labels such as
        /// "Policy #1".
        /// </summary>
        private const string POLICY_NUMBER = "Policy #";

        /// <summary>
        /// Returns open jackets in service order. With fileDataPolicys null, each jacket becomes a
        /// new RatesPolicy. With a list, only jackets whose policy number matches a listed policy
        /// are returned, and those listed objects are overwritten in place rather than copied.
        /// </summary>
        public static List<RatesPolicy> GetJackets(MESSAGE msg, List<RatesPolicy> fileDataPolicys = null)
        {
            List<RatesPolicy> policies = new List<RatesPolicy>();
            // Counts only policies actually returned, so numbering has no gaps: if the second of
            // three open jackets has no match in fileDataPolicys, the other two get "Policy #1"
            // and "Policy #2".
            int policyCount = 0;
            // Only DEAL_SET[0] and DEAL[0] are read; services in any other deal are ignored.
            List<SERVICE> services = msg.DEAL_SETS.DEAL_SET[0].DEALS.DEAL[0].SERVICES.SERVICE.ToList();
            foreach (SERVICE service in services)
            {
                ServiceHelper serviceHelper = new ServiceHelper(service);
                var productType = serviceHelper.AGENTNET_PRODUCT_RESPONSE.AgentNetServiceType;
                // Lower-casing makes the type match case-insensitive, so "Jacket" and "JACKET"
                // both qualify.
                if (!string.IsNullOrEmpty(productType) && productType.ToLower().Equals("jacket"))
                {
                    if (serviceHelper.AGENTNET_PRODUCT_RESPONSE.AGENTNET_PRODUCT_DETAIL_RESPONSE.ProductStatus.ToLower().Equals("open"))
                    {
                        var agentNetProductResponse = serviceHelper.AGENTNET_PRODUCT_RESPONSE;

                        // legacy: we don't know to update legacy fsjs with counterpart id. Find them by usual method
                        RatesPolicy policy = null;

                        if (fileDataPolicys != null)
                        {
                            policy = FindExistingRatesPolicy(fileDataPolicys, agentNetProductResponse.AGENTNET_PRODUCT_DETAIL_RESPONSE.AGENTNET_JACKET_DETAIL.PolicyNumber);

                            // A jacket absent from the caller's list is dropped, and continue runs
                            // before the counter is bumped.
                            if (policy == null)
                                continue;
                        }
                        else
                            policy = new RatesPolicy();

                        // ProductType and AgentNetPolicyCategoryType below both take
                        // PolicyTypeCategory.
                        policy.ProductType = agentNetProductResponse.AGENTNET_PRODUCT_DETAIL_RESPONSE.AGENTNET_JACKET_DETAIL.PolicyTypeCategory;

                        // Pre-increment makes the first sequence 1, not 0.
                        policy.PolicySequence = string.Concat(POLICY_NUMBER, ++policyCount);
                        policy.AgentNetPolicyNumber = agentNetProductResponse.AGENTNET_PRODUCT_DETAIL_RESPONSE.AGENTNET_JACKET_DETAIL.PolicyNumber;
                        policy.AgentNetFileServiceJacketId = agentNetProductResponse.AGENTNET_PRODUCT_DETAIL_RESPONSE.AGENTNET_JACKET_DETAIL.FileServiceJacketId;
                        policy.AgentNetPolicyCategoryType = agentNetProductResponse.AGENTNET_PRODUCT_DETAIL_RESPONSE.AGENTNET_JACKET_DETAIL.PolicyTypeCategory;
                        policy.AgentNetProductStatus = agentNetProductResponse.AGENTNET_PRODUCT_DETAIL_RESPONSE.ProductStatus;
                        policy.EffectiveDate = Convert.ToString(agentNetProductResponse.AGENTNET_PRODUCT_DETAIL_RESPONSE.AGENTNET_JACKET_DETAIL.EffectiveDate);
                        policy.LiabilityAmount = agentNetProductResponse.AGENTNET_PRODUCT_DETAIL_RESPONSE.AGENTNET_JACKET_DETAIL.PolicyAmount;
                        policy.AgentNetProductId = serviceHelper.SERVICE_PRODUCT_RESPONSE.SERVICE_PRODUCT_DETAIL.ServiceProductIdentifier;
                        policy.AgentNetJacketName = serviceHelper.SERVICE_PRODUCT_RESPONSE.SERVICE_PRODUCT_DETAIL.ServiceProductDescription;
                        // Each level is null-checked because a jacket may carry no name-value
                        // pairs; PolicyCategory then keeps whatever it held, which is null for a
                        // new policy.
                        if (agentNetProductResponse.AGENTNET_PRODUCT_DETAIL_RESPONSE.AGENTNET_JACKET_DETAIL.AGENTNET_NAME_VALUES != null &&
                            agentNetProductResponse.AGENTNET_PRODUCT_DETAIL_RESPONSE.AGENTNET_JACKET_DETAIL.AGENTNET_NAME_VALUES.AGENTNET_NAME_VALUE != null &&
                            agentNetProductResponse.AGENTNET_PRODUCT_DETAIL_RESPONSE.AGENTNET_JACKET_DETAIL.AGENTNET_NAME_VALUES.AGENTNET_NAME_VALUE.Length > 0)
                        {
                            foreach (var nameValue in agentNetProductResponse.AGENTNET_PRODUCT_DETAIL_RESPONSE.AGENTNET_JACKET_DETAIL.AGENTNET_NAME_VALUES.AGENTNET_NAME_VALUE)
                            {
                                // Names are compared case-insensitively, and the loop does not
                                // stop at a match, so if several pairs match, the last one's Value
                                // wins.
                                if (string.Compare(FACC_POLICY_CATEGORY, nameValue.Name, true) == 0)
                                {
                                    policy.PolicyCategory = nameValue.Value;
                                }
                            }
                        }
                        policies.Add(policy);
                    }
                }
            }
            return policies;
        }

        /// <summary>
        /// Linear scan that returns the first policy whose AgentNetPolicyNumber equals policyNumber
        /// by ordinal, case-sensitive string equality, or null when none does.
        /// </summary>
        private static RatesPolicy FindExistingRatesPolicy(List<RatesPolicy> fileDataPolicys, string policyNumber)
        {
            foreach (var p in fileDataPolicys)
            {
                if (p.AgentNetPolicyNumber == policyNumber)
                    return p;
            }
            return null;
        }

        /// <summary>
        /// Builds a fresh CPLDetail for every open CPL service among the first deal's services, in
        /// order; unlike GetJackets, it never merges into existing objects.
        /// </summary>
        public static List<CPLDetail> GetCPLs(MESSAGE msg)
        {
            List<CPLDetail> cplDetails = new List<CPLDetail>();
            List<SERVICE> services = msg.DEAL_SETS.DEAL_SET[0].DEALS.DEAL[0].SERVICES.SERVICE.ToList();
            foreach (SERVICE service in services)
            {
                var serviceHelper = new ServiceHelper(service);
                var productType = serviceHelper.AGENTNET_PRODUCT_RESPONSE.AgentNetServiceType;
                if (!string.IsNullOrEmpty(productType) && productType.ToLower().Equals("cpl"))
                {
                    if (serviceHelper.AGENTNET_PRODUCT_RESPONSE.AGENTNET_PRODUCT_DETAIL_RESPONSE.ProductStatus.ToLower().Equals("open"))
                    {
                        var cplDetail = new CPLDetail();
                        cplDetail.ProductName = productType;
                        cplDetail.ProductType = serviceHelper.SERVICE_PRODUCT_RESPONSE.SERVICE_PRODUCT_DETAIL.ServiceProductDescription;
                        // Convert.ToInt32 throws if this text is not a valid integer.
                        cplDetail.AgentNetProductId = Convert.ToInt32(serviceHelper.SERVICE_PRODUCT_RESPONSE.SERVICE_PRODUCT_DETAIL.ServiceProductIdentifier);
                        cplDetail.AgentNetServiceProductId = Convert.ToInt32(serviceHelper.AGENTNET_PRODUCT_RESPONSE.AGENTNET_PRODUCT_DETAIL_RESPONSE.ProductResponseId);
                        // The date is parsed and re-rendered as a short date in the current thread
                        // culture, so the resulting text varies with culture settings.
                        cplDetail.ClosingDate = Convert.ToDateTime(serviceHelper.AGENTNET_PRODUCT_RESPONSE.AGENTNET_PRODUCT_DETAIL_RESPONSE.AGENTNET_CPL_DETAIL.ClosingDate).ToShortDateString();

                        List<CPLCoveredParty> coveredParties = new List<CPLCoveredParty>();
                        // A CPL with no parties section gets an empty covered-party list.
                        var cplDetailResponse = serviceHelper.AGENTNET_PRODUCT_RESPONSE.AGENTNET_PRODUCT_DETAIL_RESPONSE.AGENTNET_CPL_DETAIL;
                        // This if has no braces and guards only the foreach, so the array
                        // assignment and Add below still run when parties are missing.
                        if (cplDetailResponse.AGENTNET_CPL_COVERRED_PARTIES != null &&
                            cplDetailResponse.AGENTNET_CPL_COVERRED_PARTIES.AGENTNET_CPL_COVERRED_PARTY != null)
                        foreach (var cp in serviceHelper.AGENTNET_PRODUCT_RESPONSE.
                            AGENTNET_PRODUCT_DETAIL_RESPONSE.AGENTNET_CPL_DETAIL.AGENTNET_CPL_COVERRED_PARTIES.AGENTNET_CPL_COVERRED_PARTY)
                        {
                            var coveredParty = new CPLCoveredParty();
                            coveredParty.CoveredPartyId = cp.CoveredPartyId;
                            // The party's type name, not a personal name, is stored as
                            // CoveredPartyName.
                            coveredParty.CoveredPartyName = cp.CoveredPartyTypeName;

                            coveredParties.Add(coveredParty);
                        }

                        cplDetail.cplCoveredParty = coveredParties.ToArray();

                        cplDetails.Add(cplDetail);
                    }
                }
            }
            return cplDetails;
        }

        
    }
}
