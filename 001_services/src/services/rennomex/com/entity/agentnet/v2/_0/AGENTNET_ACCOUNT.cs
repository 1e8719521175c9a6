namespace services.rennomex.com.entity.agentnet.v2._0 {
    using System.Runtime.Serialization;
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.Runtime.Serialization.DataContractAttribute(Name="AGENTNET_ACCOUNT", Namespace="http://services.rennomex.com/entity/agentnet/v2.0")]
    public class AGENTNET_ACCOUNT : object, System.Runtime.Serialization.IExtensibleDataObject {
        
        private System.Runtime.Serialization.ExtensionDataObject extensionDataField;
        
        private int AccountNumberField;
        
        private int FirmIDField;
        
        private string JurisdictionStateCodeField;
        
        private int OfficeIdField;
        
        private string UnderwriterCodeField;
        
        private int UnderwriterIDField;
        
        private string UnderwriterNameField;
        
        public System.Runtime.Serialization.ExtensionDataObject ExtensionData {
            get {
                return this.extensionDataField;
            }
            set {
                this.extensionDataField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public int AccountNumber {
            get {
                return this.AccountNumberField;
            }
            set {
                this.AccountNumberField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public int FirmID {
            get {
                return this.FirmIDField;
            }
            set {
                this.FirmIDField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string JurisdictionStateCode {
            get {
                return this.JurisdictionStateCodeField;
            }
            set {
                this.JurisdictionStateCodeField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public int OfficeId {
            get {
                return this.OfficeIdField;
            }
            set {
                this.OfficeIdField = value;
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
        public int UnderwriterID {
            get {
                return this.UnderwriterIDField;
            }
            set {
                this.UnderwriterIDField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string UnderwriterName {
            get {
                return this.UnderwriterNameField;
            }
            set {
                this.UnderwriterNameField = value;
            }
        }
    }
}
