namespace www.mismo.org.residential._2009.schemas.v32 {
    
    /// <remarks/>
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")]
    [System.Runtime.Serialization.DataContractAttribute(Name="DEAL", Namespace="http://www.mismo.org/residential/2009/schemas/v32")]
    public class DEAL : System.Runtime.Serialization.IExtensibleDataObject {
        
        private System.Runtime.Serialization.ExtensionDataObject extensionDataField;
        
        private ABOUT_VERSIONS ABOUT_VERSIONSField;
        
        private COLLATERALS COLLATERALSField;
        
        private DEAL_EXTENSION EXTENSIONField;
        
        private LOANS LOANSField;
        
        private PARTIES PARTIESField;
        
        private REFERENCE REFERENCEField;
        
        private RELATIONSHIPS RELATIONSHIPSField;
        
        private SERVICES SERVICESField;
        
        public System.Runtime.Serialization.ExtensionDataObject ExtensionData {
            get {
                return this.extensionDataField;
            }
            set {
                this.extensionDataField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public ABOUT_VERSIONS ABOUT_VERSIONS {
            get {
                return this.ABOUT_VERSIONSField;
            }
            set {
                this.ABOUT_VERSIONSField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public COLLATERALS COLLATERALS {
            get {
                return this.COLLATERALSField;
            }
            set {
                this.COLLATERALSField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public DEAL_EXTENSION EXTENSION {
            get {
                return this.EXTENSIONField;
            }
            set {
                this.EXTENSIONField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public LOANS LOANS {
            get {
                return this.LOANSField;
            }
            set {
                this.LOANSField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public PARTIES PARTIES {
            get {
                return this.PARTIESField;
            }
            set {
                this.PARTIESField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public REFERENCE REFERENCE {
            get {
                return this.REFERENCEField;
            }
            set {
                this.REFERENCEField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public RELATIONSHIPS RELATIONSHIPS {
            get {
                return this.RELATIONSHIPSField;
            }
            set {
                this.RELATIONSHIPSField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public SERVICES SERVICES {
            get {
                return this.SERVICESField;
            }
            set {
                this.SERVICESField = value;
            }
        }
    }
    
    /// <remarks/>
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")]
    [System.Runtime.Serialization.DataContractAttribute(Name="ABOUT_VERSION", Namespace="http://www.mismo.org/residential/2009/schemas/v32")]
    public class ABOUT_VERSION : System.Runtime.Serialization.IExtensibleDataObject {
        
        private System.Runtime.Serialization.ExtensionDataObject extensionDataField;
        
        private string aboutVersionIdentifierField;
        
        private System.DateTime createdDatetimeField;
        
        private string dataVersionIdentifierField;
        
        private string dataVersionNameField;
        
        public System.Runtime.Serialization.ExtensionDataObject ExtensionData {
            get {
                return this.extensionDataField;
            }
            set {
                this.extensionDataField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string AboutVersionIdentifier {
            get {
                return this.aboutVersionIdentifierField;
            }
            set {
                this.aboutVersionIdentifierField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public System.DateTime CreatedDatetime {
            get {
                return this.createdDatetimeField;
            }
            set {
                this.createdDatetimeField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string DataVersionIdentifier {
            get {
                return this.dataVersionIdentifierField;
            }
            set {
                this.dataVersionIdentifierField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string DataVersionName {
            get {
                return this.dataVersionNameField;
            }
            set {
                this.dataVersionNameField = value;
            }
        }
    }
}
