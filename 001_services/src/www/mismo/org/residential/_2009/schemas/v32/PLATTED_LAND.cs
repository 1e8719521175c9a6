namespace www.mismo.org.residential._2009.schemas.v32 {
    using System.Runtime.Serialization;
    
    
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")]
    [System.Runtime.Serialization.DataContractAttribute(Name="PLATTED_LAND", Namespace="http://www.mismo.org/residential/2009/schemas/v32")]
    public class PLATTED_LAND : object, System.Runtime.Serialization.IExtensibleDataObject {
        private System.Runtime.Serialization.ExtensionDataObject extensionDataField;

        private string AppurtenanceDescriptionField;

        private string AppurtenanceIdentifierField;

        private string AppurtenanceTypeField;

        private string AppurtenanceTypeOtherDescriptionField;

        private string PlatBlockIdentifierField;

        private string PlatBookIdentifierField;

        private string PlatBuildingIdentifierField;

        private string PlatIdentifierField;

        private string PlatInstrumentIdentifierField;

        private string PlatLotIdentifierField;

        private string PlatNameField;

        private string PlatPageIdentifierField;

        private string PlatTypeField;

        private string PlatTypeOtherDescriptionField;

        private string PlatUnitIdentifierField;

        public System.Runtime.Serialization.ExtensionDataObject ExtensionData {
            get {
                return this.extensionDataField;
            }
            set {
                this.extensionDataField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string AppurtenanceDescription {
            get {
                return this.AppurtenanceDescriptionField;
            }
            set {
                this.AppurtenanceDescriptionField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string AppurtenanceIdentifier {
            get {
                return this.AppurtenanceIdentifierField;
            }
            set {
                this.AppurtenanceIdentifierField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string AppurtenanceType {
            get {
                return this.AppurtenanceTypeField;
            }
            set {
                this.AppurtenanceTypeField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string AppurtenanceTypeOtherDescription {
            get {
                return this.AppurtenanceTypeOtherDescriptionField;
            }
            set {
                this.AppurtenanceTypeOtherDescriptionField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string PlatBlockIdentifier {
            get {
                return this.PlatBlockIdentifierField;
            }
            set {
                this.PlatBlockIdentifierField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string PlatBookIdentifier {
            get {
                return this.PlatBookIdentifierField;
            }
            set {
                this.PlatBookIdentifierField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string PlatBuildingIdentifier {
            get {
                return this.PlatBuildingIdentifierField;
            }
            set {
                this.PlatBuildingIdentifierField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string PlatIdentifier {
            get {
                return this.PlatIdentifierField;
            }
            set {
                this.PlatIdentifierField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string PlatInstrumentIdentifier {
            get {
                return this.PlatInstrumentIdentifierField;
            }
            set {
                this.PlatInstrumentIdentifierField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string PlatLotIdentifier {
            get {
                return this.PlatLotIdentifierField;
            }
            set {
                this.PlatLotIdentifierField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string PlatName {
            get {
                return this.PlatNameField;
            }
            set {
                this.PlatNameField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string PlatPageIdentifier {
            get {
                return this.PlatPageIdentifierField;
            }
            set {
                this.PlatPageIdentifierField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string PlatType {
            get {
                return this.PlatTypeField;
            }
            set {
                this.PlatTypeField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string PlatTypeOtherDescription {
            get {
                return this.PlatTypeOtherDescriptionField;
            }
            set {
                this.PlatTypeOtherDescriptionField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string PlatUnitIdentifier {
            get {
                return this.PlatUnitIdentifierField;
            }
            set {
                this.PlatUnitIdentifierField = value;
            }
        }
    }
}
