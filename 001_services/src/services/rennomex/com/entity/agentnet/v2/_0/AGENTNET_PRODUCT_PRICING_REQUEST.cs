namespace services.rennomex.com.entity.agentnet.v2._0 {
    using System.Runtime.Serialization;
    
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.Runtime.Serialization.DataContractAttribute(Name="AGENTNET_PRODUCT_PRICING_REQUEST", Namespace="http://services.rennomex.com/entity/agentnet/v2.0")]
    public partial class AGENTNET_PRODUCT_PRICING_REQUEST : BaseDataContract {
        
        private AGENTNET_ADDITIONAL_QUESTIONS AGENTNET_ADDITIONAL_QUESTIONSField;
        
        private AGENTNET_PRODUCT_LINEITEM_DETAILS AGENTNET_PRODUCT_LINEITEM_DETAILSField;
        
        private string AgentNetProductServiceIdField;
        
        private System.DateTime EffectiveDateField;
        
        private bool IsExtendedCoverageField;
        
        private bool IsOverrideField;
        
        private bool IsSimultaniousPriceField;
        
        private decimal LiabilityAmountField;
        
        private string NonEJacketPolicyNumberField;
        
        private decimal OverrideAmountField;
        
        private string OverrideReasonField;
        
        private string PriorPolicyNumberField;
        
        private string ProductIDField;
        
        private string ProductNameField;
        
        private string ProductTypeField;
        
        private string RateTypeField;
        
        private string StatisticalCodeField;
        
        private string LinkedProductServiceIdField;

        private string PolicySequenceField;

        private string PolicyCategoryField;

        [System.Runtime.Serialization.DataMemberAttribute()]
        public AGENTNET_ADDITIONAL_QUESTIONS AGENTNET_ADDITIONAL_QUESTIONS {
            get {
                return this.AGENTNET_ADDITIONAL_QUESTIONSField;
            }
            set {
                this.AGENTNET_ADDITIONAL_QUESTIONSField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public AGENTNET_PRODUCT_LINEITEM_DETAILS AGENTNET_PRODUCT_LINEITEM_DETAILS {
            get {
                return this.AGENTNET_PRODUCT_LINEITEM_DETAILSField;
            }
            set {
                this.AGENTNET_PRODUCT_LINEITEM_DETAILSField = value;
            }
        }

        [System.Runtime.Serialization.DataMemberAttribute()]
        public string AgentNetProductServiceId {
            get {
                return this.AgentNetProductServiceIdField;
            }
            set {
                this.AgentNetProductServiceIdField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public System.DateTime EffectiveDate {
            get {
                return this.EffectiveDateField;
            }
            set {
                this.EffectiveDateField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public bool IsExtendedCoverage {
            get {
                return this.IsExtendedCoverageField;
            }
            set {
                this.IsExtendedCoverageField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public bool IsOverride {
            get {
                return this.IsOverrideField;
            }
            set {
                this.IsOverrideField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public bool IsSimultaniousPrice {
            get {
                return this.IsSimultaniousPriceField;
            }
            set {
                this.IsSimultaniousPriceField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public decimal LiabilityAmount {
            get {
                return this.LiabilityAmountField;
            }
            set {
                this.LiabilityAmountField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string NonEJacketPolicyNumber {
            get {
                return this.NonEJacketPolicyNumberField;
            }
            set {
                this.NonEJacketPolicyNumberField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public decimal OverrideAmount {
            get {
                return this.OverrideAmountField;
            }
            set {
                this.OverrideAmountField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string OverrideReason {
            get {
                return this.OverrideReasonField;
            }
            set {
                this.OverrideReasonField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string PriorPolicyNumber {
            get {
                return this.PriorPolicyNumberField;
            }
            set {
                this.PriorPolicyNumberField = value;
            }
        }

        [System.Runtime.Serialization.DataMemberAttribute()]
        public string ProductID {
            get {
                return this.ProductIDField;
            }
            set {
                this.ProductIDField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string ProductName {
            get {
                return this.ProductNameField;
            }
            set {
                this.ProductNameField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string ProductType {
            get {
                return this.ProductTypeField;
            }
            set {
                this.ProductTypeField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string RateType {
            get {
                return this.RateTypeField;
            }
            set {
                this.RateTypeField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string StatisticalCode {
            get {
                return this.StatisticalCodeField;
            }
            set {
                this.StatisticalCodeField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string LinkedProductServiceId {
            get {
                return this.LinkedProductServiceIdField;
            }
            set {
                this.LinkedProductServiceIdField = value;
            }
        }

        [System.Runtime.Serialization.DataMemberAttribute()]
        public string PolicySequence {
            get {
                return this.PolicySequenceField;
            }
            set {
                this.PolicySequenceField = value;
            }
        }

        [System.Runtime.Serialization.DataMemberAttribute()]
        public string PolicyCategory {
            get {
                return this.PolicyCategoryField;
            }
            set {
                this.PolicyCategoryField = value;
            }
        }
    }
}
