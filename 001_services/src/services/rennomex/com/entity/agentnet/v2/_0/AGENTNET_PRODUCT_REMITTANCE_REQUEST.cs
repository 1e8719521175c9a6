namespace services.rennomex.com.entity.agentnet.v2._0 {
    using System.Runtime.Serialization;
    
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.Runtime.Serialization.DataContractAttribute(Name="AGENTNET_PRODUCT_REMITTANCE_REQUEST", Namespace="http://services.rennomex.com/entity/agentnet/v2.0")]
    public partial class AGENTNET_PRODUCT_REMITTANCE_REQUEST : BaseDataContract {
        
        private string AgentNetFileIdField;
        
        private string BusinessSegmentField;
        
        private string KYTaxCodeField;
        
        private string PolicyComplianceDateField;
        
        private bool IsSimultaneousField;
        
        private AGENTNET_RATEFEE_FILESERVICES AGENTNET_RATEFEE_FILESERVICESField;
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string AgentNetFileId {
            get {
                return this.AgentNetFileIdField;
            }
            set {
                this.AgentNetFileIdField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string BusinessSegment {
            get {
                return this.BusinessSegmentField;
            }
            set {
                this.BusinessSegmentField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string KYTaxCode {
            get {
                return this.KYTaxCodeField;
            }
            set {
                this.KYTaxCodeField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string PolicyComplianceDate {
            get {
                return this.PolicyComplianceDateField;
            }
            set {
                this.PolicyComplianceDateField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public bool IsSimultaneous {
            get {
                return this.IsSimultaneousField;
            }
            set {
                this.IsSimultaneousField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public AGENTNET_RATEFEE_FILESERVICES AGENTNET_RATEFEE_FILESERVICES {
            get {
                return this.AGENTNET_RATEFEE_FILESERVICESField;
            }
            set {
                this.AGENTNET_RATEFEE_FILESERVICESField = value;
            }
        }
    }
}
