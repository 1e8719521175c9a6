namespace services.rennomex.com.entity.agentnet.v2._0 {
    using System.Runtime.Serialization;
    
    
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")]
    [System.Runtime.Serialization.DataContractAttribute(Name="AGENTNET_BACKTITLE_DETAIL", Namespace="http://services.rennomex.com/entity/agentnet/v2.0")]
    public class AGENTNET_BACKTITLE_DETAIL : BaseDataContract {
        
        private string AdhocUIdField;
        
        private string CartridgeBlipField;
        
        private string CartridgeNumberField;
        
        private string CityNameField;
        
        private string CondoSubdivisionField;
        
        private string CountyNameField;
        
        private string DocumentEffectiveDateField;
        
        private string DocumentNumberField;
        
        private string DocumentTypeField;
        
        private string FastOrderNumberField;
        
        private string FileServiceBackTitleSearchIdField;
        
        private bool HasLegalDescriptionField;
        
        private bool IsDocRestrictedField;
        
        private string LoanPolicyNumberField;
        
        private string OrderIdField;
        
        private string OwnerNamesField;
        
        private string OwnerPolicyNumberField;
        
        private string PostalCodeField;

        private string StateCodeField;
        
        private string StreetNameField;
        
        private string StreetNumberField;
        
        private string UnitLotNumberField;
        
        /// <remarks/>
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string AdhocUId {
            get {
                return this.AdhocUIdField;
            }
            set {
                this.AdhocUIdField = value;
            }
        }
        
        /// <remarks/>
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string CartridgeBlip {
            get {
                return this.CartridgeBlipField;
            }
            set {
                this.CartridgeBlipField = value;
            }
        }
        
        /// <remarks/>
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string CartridgeNumber {
            get {
                return this.CartridgeNumberField;
            }
            set {
                this.CartridgeNumberField = value;
            }
        }
        
        /// <remarks/>
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string CityName {
            get {
                return this.CityNameField;
            }
            set {
                this.CityNameField = value;
            }
        }
        
        /// <remarks/>
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string CondoSubdivision {
            get {
                return this.CondoSubdivisionField;
            }
            set {
                this.CondoSubdivisionField = value;
            }
        }
        
        /// <remarks/>
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string CountyName {
            get {
                return this.CountyNameField;
            }
            set {
                this.CountyNameField = value;
            }
        }
        
        /// <remarks/>
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string DocumentEffectiveDate {
            get {
                return this.DocumentEffectiveDateField;
            }
            set {
                this.DocumentEffectiveDateField = value;
            }
        }
        
        /// <remarks/>
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string DocumentNumber {
            get {
                return this.DocumentNumberField;
            }
            set {
                this.DocumentNumberField = value;
            }
        }
        
        /// <remarks/>
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string DocumentType {
            get {
                return this.DocumentTypeField;
            }
            set {
                this.DocumentTypeField = value;
            }
        }
        
        /// <remarks/>
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string FastOrderNumber {
            get {
                return this.FastOrderNumberField;
            }
            set {
                this.FastOrderNumberField = value;
            }
        }
        
        /// <remarks/>
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string FileServiceBackTitleSearchId {
            get {
                return this.FileServiceBackTitleSearchIdField;
            }
            set {
                this.FileServiceBackTitleSearchIdField = value;
            }
        }
        
        /// <remarks/>
        [System.Runtime.Serialization.DataMemberAttribute()]
        public bool HasLegalDescription {
            get {
                return this.HasLegalDescriptionField;
            }
            set {
                this.HasLegalDescriptionField = value;
            }
        }
        
        /// <remarks/>
        [System.Runtime.Serialization.DataMemberAttribute()]
        public bool IsDocRestricted {
            get {
                return this.IsDocRestrictedField;
            }
            set {
                this.IsDocRestrictedField = value;
            }
        }
        
        /// <remarks/>
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string LoanPolicyNumber {
            get {
                return this.LoanPolicyNumberField;
            }
            set {
                this.LoanPolicyNumberField = value;
            }
        }
        
        /// <remarks/>
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string OrderId {
            get {
                return this.OrderIdField;
            }
            set {
                this.OrderIdField = value;
            }
        }
        
        /// <remarks/>
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string OwnerNames {
            get {
                return this.OwnerNamesField;
            }
            set {
                this.OwnerNamesField = value;
            }
        }
        
        /// <remarks/>
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string OwnerPolicyNumber {
            get {
                return this.OwnerPolicyNumberField;
            }
            set {
                this.OwnerPolicyNumberField = value;
            }
        }
        
        /// <remarks/>
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string PostalCode {
            get {
                return this.PostalCodeField;
            }
            set {
                this.PostalCodeField = value;
            }
        }
        
        /// <remarks/>
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string StateCode {
            get {
                return this.StateCodeField;
            }
            set {
                this.StateCodeField = value;
            }
        }
        
        /// <remarks/>
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string StreetName {
            get {
                return this.StreetNameField;
            }
            set {
                this.StreetNameField = value;
            }
        }
        
        /// <remarks/>
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string StreetNumber {
            get {
                return this.StreetNumberField;
            }
            set {
                this.StreetNumberField = value;
            }
        }
        
        /// <remarks/>
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string UnitLotNumber {
            get {
                return this.UnitLotNumberField;
            }
            set {
                this.UnitLotNumberField = value;
            }
        }
    }
}
