namespace www.mismo.org.residential._2009.schemas.v32 {
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")]
    [System.Runtime.Serialization.DataContractAttribute(Name="PARTY", Namespace="http://www.mismo.org/residential/2009/schemas/v32")]
    public class PARTY : System.Runtime.Serialization.IExtensibleDataObject {
        
        private System.Runtime.Serialization.ExtensionDataObject extensionDataField;
        
        private ADDRESSES aDDRESSESField;
        
        private INDIVIDUAL iNDIVIDUALField;
        
        private LEGAL_ENTITY lEGAL_ENTITYField;
        
        private REFERENCE rEFERENCEField;
        
        private ROLES rOLESField;
        
        private string xlinklabelField;
        
        public System.Runtime.Serialization.ExtensionDataObject ExtensionData {
            get {
                return this.extensionDataField;
            }
            set {
                this.extensionDataField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public ADDRESSES ADDRESSES {
            get {
                return this.aDDRESSESField;
            }
            set {
                this.aDDRESSESField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public INDIVIDUAL INDIVIDUAL {
            get {
                return this.iNDIVIDUALField;
            }
            set {
                this.iNDIVIDUALField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public LEGAL_ENTITY LEGAL_ENTITY {
            get {
                return this.lEGAL_ENTITYField;
            }
            set {
                this.lEGAL_ENTITYField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public REFERENCE REFERENCE {
            get {
                return this.rEFERENCEField;
            }
            set {
                this.rEFERENCEField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public ROLES ROLES {
            get {
                return this.rOLESField;
            }
            set {
                this.rOLESField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string xlinklabel {
            get {
                return this.xlinklabelField;
            }
            set {
                this.xlinklabelField = value;
            }
        }
    }
}
