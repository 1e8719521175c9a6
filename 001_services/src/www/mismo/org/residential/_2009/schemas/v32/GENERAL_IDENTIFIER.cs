namespace www.mismo.org.residential._2009.schemas.v32 {
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")]
    [System.Runtime.Serialization.DataContractAttribute(Name="GENERAL_IDENTIFIER", Namespace="http://www.mismo.org/residential/2009/schemas/v32")]
    public class GENERAL_IDENTIFIER : System.Runtime.Serialization.IExtensibleDataObject {
        
        private System.Runtime.Serialization.ExtensionDataObject extensionDataField;
        
        private string congressionalDistrictIdentifierField;
        
        private string coreBasedStatisticalAreaCodeField;
        
        private string coreBasedStatisticalAreaDivisionCodeField;
        
        private string judicialDistrictNameField;
        
        private string judicialDivisionNameField;
        
        private string mSAIdentifierField;
        
        private string mapReferenceIdentifierField;
        
        private string mapReferenceSecondIdentifierField;
        
        private string municipalityNameField;
        
        private string recordingJurisdictionNameField;
        
        private string recordingJurisdictionTypeField;
        
        private string recordingJurisdictionTypeOtherDescriptionField;
        
        private string schoolDistrictNameField;
        
        private string unincorporatedAreaNameField;
        
        public System.Runtime.Serialization.ExtensionDataObject ExtensionData {
            get {
                return this.extensionDataField;
            }
            set {
                this.extensionDataField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string CongressionalDistrictIdentifier {
            get {
                return this.congressionalDistrictIdentifierField;
            }
            set {
                this.congressionalDistrictIdentifierField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string CoreBasedStatisticalAreaCode {
            get {
                return this.coreBasedStatisticalAreaCodeField;
            }
            set {
                this.coreBasedStatisticalAreaCodeField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string CoreBasedStatisticalAreaDivisionCode {
            get {
                return this.coreBasedStatisticalAreaDivisionCodeField;
            }
            set {
                this.coreBasedStatisticalAreaDivisionCodeField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string JudicialDistrictName {
            get {
                return this.judicialDistrictNameField;
            }
            set {
                this.judicialDistrictNameField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string JudicialDivisionName {
            get {
                return this.judicialDivisionNameField;
            }
            set {
                this.judicialDivisionNameField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string MSAIdentifier {
            get {
                return this.mSAIdentifierField;
            }
            set {
                this.mSAIdentifierField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string MapReferenceIdentifier {
            get {
                return this.mapReferenceIdentifierField;
            }
            set {
                this.mapReferenceIdentifierField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string MapReferenceSecondIdentifier {
            get {
                return this.mapReferenceSecondIdentifierField;
            }
            set {
                this.mapReferenceSecondIdentifierField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string MunicipalityName {
            get {
                return this.municipalityNameField;
            }
            set {
                this.municipalityNameField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string RecordingJurisdictionName {
            get {
                return this.recordingJurisdictionNameField;
            }
            set {
                this.recordingJurisdictionNameField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string RecordingJurisdictionType {
            get {
                return this.recordingJurisdictionTypeField;
            }
            set {
                this.recordingJurisdictionTypeField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string RecordingJurisdictionTypeOtherDescription {
            get {
                return this.recordingJurisdictionTypeOtherDescriptionField;
            }
            set {
                this.recordingJurisdictionTypeOtherDescriptionField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string SchoolDistrictName {
            get {
                return this.schoolDistrictNameField;
            }
            set {
                this.schoolDistrictNameField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string UnincorporatedAreaName {
            get {
                return this.unincorporatedAreaNameField;
            }
            set {
                this.unincorporatedAreaNameField = value;
            }
        }
    }
}
