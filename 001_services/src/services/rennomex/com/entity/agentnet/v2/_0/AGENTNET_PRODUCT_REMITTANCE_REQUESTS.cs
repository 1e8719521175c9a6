namespace services.rennomex.com.entity.agentnet.v2._0 {
    using System.Runtime.Serialization;
    
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.Runtime.Serialization.DataContractAttribute(Name="AGENTNET_PRODUCT_REMITTANCE_REQUESTS", Namespace="http://services.rennomex.com/entity/agentnet/v2.0")]
    public partial class AGENTNET_PRODUCT_REMITTANCE_REQUESTS : BaseDataContract {
        
        private string AreFilesPricedUsingRatesFeesField;
        
        private string AgentNetFirmIdField;
        
        private string NotificationEmailAddressField;
        
        private AGENTNET_PRODUCT_REMITTANCE_REQUEST[] AGENTNET_PRODUCT_REMITTANCE_REQUESTField;
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string AreFilesPricedUsingRatesFees {
            get {
                return this.AreFilesPricedUsingRatesFeesField;
            }
            set {
                this.AreFilesPricedUsingRatesFeesField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string AgentNetFirmId {
            get {
                return this.AgentNetFirmIdField;
            }
            set {
                this.AgentNetFirmIdField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string NotificationEmailAddress {
            get {
                return this.NotificationEmailAddressField;
            }
            set {
                this.NotificationEmailAddressField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public AGENTNET_PRODUCT_REMITTANCE_REQUEST[] AGENTNET_PRODUCT_REMITTANCE_REQUEST {
            get {
                return this.AGENTNET_PRODUCT_REMITTANCE_REQUESTField;
            }
            set {
                this.AGENTNET_PRODUCT_REMITTANCE_REQUESTField = value;
            }
        }
    }
}
