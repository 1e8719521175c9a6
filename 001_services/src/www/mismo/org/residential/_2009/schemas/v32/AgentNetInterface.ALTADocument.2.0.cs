namespace www.mismo.org.residential._2009.schemas.v32 {
    
    
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")]
    [System.Runtime.Serialization.DataContractAttribute(Name="ADDRESS", Namespace="http://www.mismo.org/residential/2009/schemas/v32")]
    public partial class ADDRESS : object, System.Runtime.Serialization.IExtensibleDataObject {
        private System.Runtime.Serialization.ExtensionDataObject extensionDataField;
        
        private string AddressAdditionalLineTextField;
        
        private string AddressLineTextField;
        
        private string AddressTypeField;
        
        private string AddressTypeOtherDescriptionField;
        
        private string AddressUnitDesignatorTypeField;
        
        private string AddressUnitDesignatorTypeOtherDescriptionField;
        
        private string AddressUnitIdentifierField;
        
        private string CarrierRouteCodeField;
        
        private string CityNameField;
        
        private string CountryCodeField;
        
        private string CountryNameField;
        
        private string CountyCodeField;
        
        private string CountyNameField;
        
        private string DeliveryPointBarCodeCheckValueField;
        
        private string DeliveryPointBarCodeValueField;
        
        private string MailStopCodeField;
        
        private string PlusFourZipCodeField;
        
        private string PostOfficeBoxIdentifierField;
        
        private string PostalCodeField;
        
        private string RuralRouteIdentifierField;
        
        private string StateCodeField;
        
        private string StateNameField;
        
        private string StreetNameField;
        
        private string StreetPostDirectionalTextField;
        
        private string StreetPreDirectionalTextField;
        
        private string StreetPrimaryNumberTextField;
        
        private string StreetSuffixTextField;
        
        public System.Runtime.Serialization.ExtensionDataObject ExtensionData {
            get {
                return this.extensionDataField;
            }
            set {
                this.extensionDataField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string AddressAdditionalLineText {
            get {
                return this.AddressAdditionalLineTextField;
            }
            set {
                this.AddressAdditionalLineTextField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string AddressLineText {
            get {
                return this.AddressLineTextField;
            }
            set {
                this.AddressLineTextField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string AddressType {
            get {
                return this.AddressTypeField;
            }
            set {
                this.AddressTypeField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string AddressTypeOtherDescription {
            get {
                return this.AddressTypeOtherDescriptionField;
            }
            set {
                this.AddressTypeOtherDescriptionField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string AddressUnitDesignatorType {
            get {
                return this.AddressUnitDesignatorTypeField;
            }
            set {
                this.AddressUnitDesignatorTypeField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string AddressUnitDesignatorTypeOtherDescription {
            get {
                return this.AddressUnitDesignatorTypeOtherDescriptionField;
            }
            set {
                this.AddressUnitDesignatorTypeOtherDescriptionField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string AddressUnitIdentifier {
            get {
                return this.AddressUnitIdentifierField;
            }
            set {
                this.AddressUnitIdentifierField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string CarrierRouteCode {
            get {
                return this.CarrierRouteCodeField;
            }
            set {
                this.CarrierRouteCodeField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string CityName {
            get {
                return this.CityNameField;
            }
            set {
                this.CityNameField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string CountryCode {
            get {
                return this.CountryCodeField;
            }
            set {
                this.CountryCodeField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string CountryName {
            get {
                return this.CountryNameField;
            }
            set {
                this.CountryNameField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string CountyCode {
            get {
                return this.CountyCodeField;
            }
            set {
                this.CountyCodeField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string CountyName {
            get {
                return this.CountyNameField;
            }
            set {
                this.CountyNameField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string DeliveryPointBarCodeCheckValue {
            get {
                return this.DeliveryPointBarCodeCheckValueField;
            }
            set {
                this.DeliveryPointBarCodeCheckValueField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string DeliveryPointBarCodeValue {
            get {
                return this.DeliveryPointBarCodeValueField;
            }
            set {
                this.DeliveryPointBarCodeValueField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string MailStopCode {
            get {
                return this.MailStopCodeField;
            }
            set {
                this.MailStopCodeField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string PlusFourZipCode {
            get {
                return this.PlusFourZipCodeField;
            }
            set {
                this.PlusFourZipCodeField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string PostOfficeBoxIdentifier {
            get {
                return this.PostOfficeBoxIdentifierField;
            }
            set {
                this.PostOfficeBoxIdentifierField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string PostalCode {
            get {
                return this.PostalCodeField;
            }
            set {
                this.PostalCodeField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string RuralRouteIdentifier {
            get {
                return this.RuralRouteIdentifierField;
            }
            set {
                this.RuralRouteIdentifierField = value;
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
        public string StateName {
            get {
                return this.StateNameField;
            }
            set {
                this.StateNameField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string StreetName {
            get {
                return this.StreetNameField;
            }
            set {
                this.StreetNameField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string StreetPostDirectionalText {
            get {
                return this.StreetPostDirectionalTextField;
            }
            set {
                this.StreetPostDirectionalTextField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string StreetPreDirectionalText {
            get {
                return this.StreetPreDirectionalTextField;
            }
            set {
                this.StreetPreDirectionalTextField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string StreetPrimaryNumberText {
            get {
                return this.StreetPrimaryNumberTextField;
            }
            set {
                this.StreetPrimaryNumberTextField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string StreetSuffixText {
            get {
                return this.StreetSuffixTextField;
            }
            set {
                this.StreetSuffixTextField = value;
            }
        }
    }
}
