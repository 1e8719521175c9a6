namespace www.mismo.org.residential._2009.schemas.v32 {
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")]
    [System.Runtime.Serialization.DataContractAttribute(Name="CENSUS_INFORMATION", Namespace="http://www.mismo.org/residential/2009/schemas/v32")]
    public class CENSUS_INFORMATION : System.Runtime.Serialization.IExtensibleDataObject {
        
        private System.Runtime.Serialization.ExtensionDataObject extensionDataField;
        
        private string censusBlockGroupIdentifierField;
        
        private string censusBlockIdentifierField;
        
        private string censusTractBaseIdentifierField;
        
        private string censusTractIdentifierField;
        
        private string censusTractSuffixIdentifierField;
        
        public System.Runtime.Serialization.ExtensionDataObject ExtensionData {
            get {
                return this.extensionDataField;
            }
            set {
                this.extensionDataField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string CensusBlockGroupIdentifier {
            get {
                return this.censusBlockGroupIdentifierField;
            }
            set {
                this.censusBlockGroupIdentifierField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string CensusBlockIdentifier {
            get {
                return this.censusBlockIdentifierField;
            }
            set {
                this.censusBlockIdentifierField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string CensusTractBaseIdentifier {
            get {
                return this.censusTractBaseIdentifierField;
            }
            set {
                this.censusTractBaseIdentifierField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string CensusTractIdentifier {
            get {
                return this.censusTractIdentifierField;
            }
            set {
                this.censusTractIdentifierField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string CensusTractSuffixIdentifier {
            get {
                return this.censusTractSuffixIdentifierField;
            }
            set {
                this.censusTractSuffixIdentifierField = value;
            }
        }
    }
}
