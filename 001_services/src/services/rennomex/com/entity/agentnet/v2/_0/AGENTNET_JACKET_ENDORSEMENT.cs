namespace services.rennomex.com.entity.agentnet.v2._0 {
    using System.Runtime.Serialization;
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.Runtime.Serialization.DataContractAttribute(Name="AGENTNET_JACKET_ENDORSEMENT", Namespace="http://services.rennomex.com/entity/agentnet/v2.0")]
    public class AGENTNET_JACKET_ENDORSEMENT : object, System.Runtime.Serialization.IExtensibleDataObject {
        
        private System.Runtime.Serialization.ExtensionDataObject extensionDataField;
        
        private AGENTNET_CONTROLS AGENTNET_CONTROLSField;
        
        private string AgentNetEndorCodeField;
        
        private string ClientEndorCodeField;
        
        private string EndorsementIdField;
        
        private string EndorsementNameField;
        
        private bool IsPreSelectedField;
        
        private string ProductTypeIdField;
        
        private string StateCodeField;
        
        private string UnderwriterCodeField;
        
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
        public AGENTNET_CONTROLS AGENTNET_CONTROLS {
            get {
                return this.AGENTNET_CONTROLSField;
            }
            set {
                this.AGENTNET_CONTROLSField = value;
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
        public string EndorsementId {
            get {
                return this.EndorsementIdField;
            }
            set {
                this.EndorsementIdField = value;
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
        public bool IsPreSelected {
            get {
                return this.IsPreSelectedField;
            }
            set {
                this.IsPreSelectedField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string ProductTypeId {
            get {
                return this.ProductTypeIdField;
            }
            set {
                this.ProductTypeIdField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string StateCode {
            get {
                return this.StateCodeField;
            }
            set {
                this.StateCodeField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string UnderwriterCode {
            get {
                return this.UnderwriterCodeField;
            }
            set {
                this.UnderwriterCodeField = value;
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
