namespace www.mismo.org.residential._2009.schemas.v32 {
    using System.Runtime.Serialization;
    using System;
    
    
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")]
    [System.Runtime.Serialization.DataContractAttribute(Name="CLOSING_INFORMATION_DETAIL", Namespace="http://www.mismo.org/residential/2009/schemas/v32")]
    [System.SerializableAttribute()]
    public partial class CLOSING_INFORMATION_DETAIL : object, System.Runtime.Serialization.IExtensibleDataObject {
        
        [System.NonSerializedAttribute()]
        private System.Runtime.Serialization.ExtensionDataObject extensionDataField;
        
        [System.Runtime.Serialization.OptionalFieldAttribute()]
        private string ClosingAgentOrderNumberIdentifierField;
        
        [System.Runtime.Serialization.OptionalFieldAttribute()]
        private System.DateTime ClosingDateField;
        
        [System.Runtime.Serialization.OptionalFieldAttribute()]
        private System.DateTime ClosingDocumentReceivedDateField;
        
        [System.Runtime.Serialization.OptionalFieldAttribute()]
        private System.DateTime CurrentRateSetDateField;
        
        [System.Runtime.Serialization.OptionalFieldAttribute()]
        private System.DateTime DisbursementDateField;
        
        [System.Runtime.Serialization.OptionalFieldAttribute()]
        private string DocumentOrderClassificationTypeField;
        
        [System.Runtime.Serialization.OptionalFieldAttribute()]
        private System.DateTime DocumentPreparationDateField;
        
        [System.Runtime.Serialization.OptionalFieldAttribute()]
        private int EstimatedPrepaidDaysCountField;
        
        [System.Runtime.Serialization.OptionalFieldAttribute()]
        private string EstimatedPrepaidDaysPaidByTypeField;
        
        [System.Runtime.Serialization.OptionalFieldAttribute()]
        private string EstimatedPrepaidDaysPaidByTypeOtherDescriptionField;
        
        [System.Runtime.Serialization.OptionalFieldAttribute()]
        private System.DateTime FundByDateField;
        
        [System.Runtime.Serialization.OptionalFieldAttribute()]
        private System.DateTime LoanEstimatedClosingDateField;
        
        [System.Runtime.Serialization.OptionalFieldAttribute()]
        private System.DateTime LoanScheduledClosingDateField;
        
        [System.Runtime.Serialization.OptionalFieldAttribute()]
        private System.DateTime RescissionDateField;
        
        public System.Runtime.Serialization.ExtensionDataObject ExtensionData {
            get {
                return this.extensionDataField;
            }
            set {
                this.extensionDataField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string ClosingAgentOrderNumberIdentifier {
            get {
                return this.ClosingAgentOrderNumberIdentifierField;
            }
            set {
                this.ClosingAgentOrderNumberIdentifierField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public System.DateTime ClosingDate {
            get {
                return this.ClosingDateField;
            }
            set {
                this.ClosingDateField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public System.DateTime ClosingDocumentReceivedDate {
            get {
                return this.ClosingDocumentReceivedDateField;
            }
            set {
                this.ClosingDocumentReceivedDateField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public System.DateTime CurrentRateSetDate {
            get {
                return this.CurrentRateSetDateField;
            }
            set {
                this.CurrentRateSetDateField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public System.DateTime DisbursementDate {
            get {
                return this.DisbursementDateField;
            }
            set {
                this.DisbursementDateField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string DocumentOrderClassificationType {
            get {
                return this.DocumentOrderClassificationTypeField;
            }
            set {
                this.DocumentOrderClassificationTypeField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public System.DateTime DocumentPreparationDate {
            get {
                return this.DocumentPreparationDateField;
            }
            set {
                this.DocumentPreparationDateField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public int EstimatedPrepaidDaysCount {
            get {
                return this.EstimatedPrepaidDaysCountField;
            }
            set {
                this.EstimatedPrepaidDaysCountField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string EstimatedPrepaidDaysPaidByType {
            get {
                return this.EstimatedPrepaidDaysPaidByTypeField;
            }
            set {
                this.EstimatedPrepaidDaysPaidByTypeField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string EstimatedPrepaidDaysPaidByTypeOtherDescription {
            get {
                return this.EstimatedPrepaidDaysPaidByTypeOtherDescriptionField;
            }
            set {
                this.EstimatedPrepaidDaysPaidByTypeOtherDescriptionField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public System.DateTime FundByDate {
            get {
                return this.FundByDateField;
            }
            set {
                this.FundByDateField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public System.DateTime LoanEstimatedClosingDate {
            get {
                return this.LoanEstimatedClosingDateField;
            }
            set {
                this.LoanEstimatedClosingDateField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public System.DateTime LoanScheduledClosingDate {
            get {
                return this.LoanScheduledClosingDateField;
            }
            set {
                this.LoanScheduledClosingDateField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public System.DateTime RescissionDate {
            get {
                return this.RescissionDateField;
            }
            set {
                this.RescissionDateField = value;
            }
        }
    }
}
