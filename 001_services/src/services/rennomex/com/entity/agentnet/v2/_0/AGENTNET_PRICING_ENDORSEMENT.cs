namespace services.rennomex.com.entity.agentnet.v2._0 {
    using System.Runtime.Serialization;
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.Runtime.Serialization.DataContractAttribute(Name="AGENTNET_PRICING_ENDORSEMENT", Namespace="http://services.rennomex.com/entity/agentnet/v2.0")]
    public class AGENTNET_PRICING_ENDORSEMENT : object, System.Runtime.Serialization.IExtensibleDataObject {
        
        private System.Runtime.Serialization.ExtensionDataObject extensionDataField;
        
        private string AgentNetEndorCodeField;
        
        private string ClientEndorCodeField;
        
        private string EndorsementNameField;
        
        private bool IsBidirectionalField;
        
        private bool IsPreSelectedField;
        
        private bool IsMultipleEndorsementField;
        
        public System.Runtime.Serialization.ExtensionDataObject ExtensionData {
            get {
                return this.extensionDataField;
            }
            set {
                this.extensionDataField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string AgentNetEndorCode {
            get {
                return this.AgentNetEndorCodeField;
            }
            set {
                this.AgentNetEndorCodeField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string ClientEndorCode {
            get {
                return this.ClientEndorCodeField;
            }
            set {
                this.ClientEndorCodeField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string EndorsementName {
            get {
                return this.EndorsementNameField;
            }
            set {
                this.EndorsementNameField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public bool IsBidirectional {
            get {
                return this.IsBidirectionalField;
            }
            set {
                this.IsBidirectionalField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public bool IsPreSelected {
            get {
                return this.IsPreSelectedField;
            }
            set {
                this.IsPreSelectedField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public bool IsMultipleEndorsement {
            get {
                return this.IsMultipleEndorsementField;
            }
            set {
                this.IsMultipleEndorsementField = value;
            }
        }
    }
}
