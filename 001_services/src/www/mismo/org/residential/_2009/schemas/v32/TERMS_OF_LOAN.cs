namespace www.mismo.org.residential._2009.schemas.v32 {
    using System.Runtime.Serialization;
    using System;
    
    
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")]
    [System.Runtime.Serialization.DataContractAttribute(Name="TERMS_OF_LOAN", Namespace="http://www.mismo.org/residential/2009/schemas/v32")]
    [System.SerializableAttribute()]
    public partial class TERMS_OF_LOAN : object, System.Runtime.Serialization.IExtensibleDataObject {
        
        [System.NonSerializedAttribute()]
        private System.Runtime.Serialization.ExtensionDataObject extensionDataField;
        
        [System.Runtime.Serialization.OptionalFieldAttribute()]
        private decimal BaseLoanAmountField;
        
        [System.Runtime.Serialization.OptionalFieldAttribute()]
        private decimal DisclosedFullyIndexedRatePercentField;
        
        [System.Runtime.Serialization.OptionalFieldAttribute()]
        private decimal DisclosedIndexRatePercentField;
        
        [System.Runtime.Serialization.OptionalFieldAttribute()]
        private decimal DisclosedMarginRatePercentField;
        
        [System.Runtime.Serialization.OptionalFieldAttribute()]
        private string LienPriorityTypeField;
        
        [System.Runtime.Serialization.OptionalFieldAttribute()]
        private string LienPriorityTypeOtherDescriptionField;
        
        [System.Runtime.Serialization.OptionalFieldAttribute()]
        private string LoanPurposeTypeField;
        
        [System.Runtime.Serialization.OptionalFieldAttribute()]
        private string LoanPurposeTypeOtherDescriptionField;
        
        [System.Runtime.Serialization.OptionalFieldAttribute()]
        private string MortgageTypeField;
        
        [System.Runtime.Serialization.OptionalFieldAttribute()]
        private string MortgageTypeOtherDescriptionField;
        
        [System.Runtime.Serialization.OptionalFieldAttribute()]
        private decimal NoteAmountField;
        
        [System.Runtime.Serialization.OptionalFieldAttribute()]
        private System.DateTime NoteDateField;
        
        [System.Runtime.Serialization.OptionalFieldAttribute()]
        private decimal NoteRatePercentField;
        
        [System.Runtime.Serialization.OptionalFieldAttribute()]
        private decimal OriginalInterestRateDiscountPercentField;
        
        [System.Runtime.Serialization.OptionalFieldAttribute()]
        private string SupplementalMortgageTypeField;
        
        [System.Runtime.Serialization.OptionalFieldAttribute()]
        private string SupplementalMortgageTypeOtherDescriptionField;
        
        [System.Runtime.Serialization.OptionalFieldAttribute()]
        private string UPBChangeFrequencyTypeField;
        
        public System.Runtime.Serialization.ExtensionDataObject ExtensionData {
            get {
                return this.extensionDataField;
            }
            set {
                this.extensionDataField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public decimal BaseLoanAmount {
            get {
                return this.BaseLoanAmountField;
            }
            set {
                this.BaseLoanAmountField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public decimal DisclosedFullyIndexedRatePercent {
            get {
                return this.DisclosedFullyIndexedRatePercentField;
            }
            set {
                this.DisclosedFullyIndexedRatePercentField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public decimal DisclosedIndexRatePercent {
            get {
                return this.DisclosedIndexRatePercentField;
            }
            set {
                this.DisclosedIndexRatePercentField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public decimal DisclosedMarginRatePercent {
            get {
                return this.DisclosedMarginRatePercentField;
            }
            set {
                this.DisclosedMarginRatePercentField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string LienPriorityType {
            get {
                return this.LienPriorityTypeField;
            }
            set {
                this.LienPriorityTypeField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string LienPriorityTypeOtherDescription {
            get {
                return this.LienPriorityTypeOtherDescriptionField;
            }
            set {
                this.LienPriorityTypeOtherDescriptionField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string LoanPurposeType {
            get {
                return this.LoanPurposeTypeField;
            }
            set {
                this.LoanPurposeTypeField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string LoanPurposeTypeOtherDescription {
            get {
                return this.LoanPurposeTypeOtherDescriptionField;
            }
            set {
                this.LoanPurposeTypeOtherDescriptionField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string MortgageType {
            get {
                return this.MortgageTypeField;
            }
            set {
                this.MortgageTypeField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string MortgageTypeOtherDescription {
            get {
                return this.MortgageTypeOtherDescriptionField;
            }
            set {
                this.MortgageTypeOtherDescriptionField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public decimal NoteAmount {
            get {
                return this.NoteAmountField;
            }
            set {
                this.NoteAmountField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public System.DateTime NoteDate {
            get {
                return this.NoteDateField;
            }
            set {
                this.NoteDateField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public decimal NoteRatePercent {
            get {
                return this.NoteRatePercentField;
            }
            set {
                this.NoteRatePercentField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public decimal OriginalInterestRateDiscountPercent {
            get {
                return this.OriginalInterestRateDiscountPercentField;
            }
            set {
                this.OriginalInterestRateDiscountPercentField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string SupplementalMortgageType {
            get {
                return this.SupplementalMortgageTypeField;
            }
            set {
                this.SupplementalMortgageTypeField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string SupplementalMortgageTypeOtherDescription {
            get {
                return this.SupplementalMortgageTypeOtherDescriptionField;
            }
            set {
                this.SupplementalMortgageTypeOtherDescriptionField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string UPBChangeFrequencyType {
            get {
                return this.UPBChangeFrequencyTypeField;
            }
            set {
                this.UPBChangeFrequencyTypeField = value;
            }
        }
    }
}
