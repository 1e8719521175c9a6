namespace services.rennomex.com.entity.agentnet.v2._0 {
    using System.Runtime.Serialization;
    
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.Runtime.Serialization.DataContractAttribute(Name="AGENTNET_PRODUCT_PRICING_REQUESTS", Namespace="http://services.rennomex.com/entity/agentnet/v2.0")]
    public partial class AGENTNET_PRODUCT_PRICING_REQUESTS : BaseDataContract {
        
        private AGENTNET_NAME_VALUES AGENTNET_NAME_VALUESField;
        
        private AGENTNET_PRODUCT_PRICING_REQUEST[] AGENTNET_PRODUCT_PRICING_REQUESTField;
        
        private bool IsSimultaniousPriceField;
        
        private bool IsAutoReportOnHoldField;
        
        private System.DateTime RateEffectiveDateField;
        
        private System.DateTime PolicyComplianceDateField;
        
        private bool IsPolicyComplianceDateNullField;
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public AGENTNET_NAME_VALUES AGENTNET_NAME_VALUES {
            get {
                return this.AGENTNET_NAME_VALUESField;
            }
            set {
                this.AGENTNET_NAME_VALUESField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public AGENTNET_PRODUCT_PRICING_REQUEST[] AGENTNET_PRODUCT_PRICING_REQUEST {
            get {
                return this.AGENTNET_PRODUCT_PRICING_REQUESTField;
            }
            set {
                this.AGENTNET_PRODUCT_PRICING_REQUESTField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public System.DateTime RateEffectiveDate {
            get {
                return this.RateEffectiveDateField;
            }
            set {
                this.RateEffectiveDateField = value;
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
        public bool IsAutoReportOnHold {
            get {
                return this.IsAutoReportOnHoldField;
            }
            set {
                this.IsAutoReportOnHoldField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public System.DateTime PolicyComplianceDate {
            get {
                return this.PolicyComplianceDateField;
            }
            set {
                this.PolicyComplianceDateField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public bool IsPolicyComplianceDateNull {
            get {
                return this.IsPolicyComplianceDateNullField;
            }
            set {
                this.IsPolicyComplianceDateNullField = value;
            }
        }
    }
}
