namespace www.mismo.org.residential._2009.schemas.v32 {
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")]
    [System.Runtime.Serialization.DataContractAttribute(Name="UNPLATTED_LAND", Namespace="http://www.mismo.org/residential/2009/schemas/v32")]
    public class UNPLATTED_LAND : System.Runtime.Serialization.IExtensibleDataObject {
        
        private System.Runtime.Serialization.ExtensionDataObject extensionDataField;
        
        private string abstractIdentifierField;
        
        private string baseIdentifierField;
        
        private string legalTractIdentifierField;
        
        private string meridianIdentifierField;
        
        private string metesAndBoundsRemainingDescriptionField;
        
        private string quarterSectionIdentifierField;
        
        private string rangeIdentifierField;
        
        private string sectionIdentifierField;
        
        private string townshipIdentifierField;
        
        private string unplattedLandTypeField;
        
        private string unplattedLandTypeIdentifierField;
        
        private string unplattedLandTypeOtherDescriptionField;
        
        public System.Runtime.Serialization.ExtensionDataObject ExtensionData {
            get {
                return this.extensionDataField;
            }
            set {
                this.extensionDataField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string AbstractIdentifier {
            get {
                return this.abstractIdentifierField;
            }
            set {
                this.abstractIdentifierField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string BaseIdentifier {
            get {
                return this.baseIdentifierField;
            }
            set {
                this.baseIdentifierField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string LegalTractIdentifier {
            get {
                return this.legalTractIdentifierField;
            }
            set {
                this.legalTractIdentifierField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string MeridianIdentifier {
            get {
                return this.meridianIdentifierField;
            }
            set {
                this.meridianIdentifierField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string MetesAndBoundsRemainingDescription {
            get {
                return this.metesAndBoundsRemainingDescriptionField;
            }
            set {
                this.metesAndBoundsRemainingDescriptionField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string QuarterSectionIdentifier {
            get {
                return this.quarterSectionIdentifierField;
            }
            set {
                this.quarterSectionIdentifierField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string RangeIdentifier {
            get {
                return this.rangeIdentifierField;
            }
            set {
                this.rangeIdentifierField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string SectionIdentifier {
            get {
                return this.sectionIdentifierField;
            }
            set {
                this.sectionIdentifierField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string TownshipIdentifier {
            get {
                return this.townshipIdentifierField;
            }
            set {
                this.townshipIdentifierField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string UnplattedLandType {
            get {
                return this.unplattedLandTypeField;
            }
            set {
                this.unplattedLandTypeField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string UnplattedLandTypeIdentifier {
            get {
                return this.unplattedLandTypeIdentifierField;
            }
            set {
                this.unplattedLandTypeIdentifierField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string UnplattedLandTypeOtherDescription {
            get {
                return this.unplattedLandTypeOtherDescriptionField;
            }
            set {
                this.unplattedLandTypeOtherDescriptionField = value;
            }
        }
    }
}
