using System;

namespace www.mismo.org.residential._2009.schemas.v32 {

    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")]
    [System.Runtime.Serialization.DataContractAttribute(Name="SALES_CONTRACT_DETAIL", Namespace="http://www.mismo.org/residential/2009/schemas/v32")]
    public class SALES_CONTRACT_DETAIL : System.Runtime.Serialization.IExtensibleDataObject {
        
        private System.Runtime.Serialization.ExtensionDataObject extensionDataField;
        
        private bool armsLengthIndicatorField;
        
        private decimal netSaleProceedsAmountField;
        
        private bool personalPropertyIncludedIndicatorField;
        
        private System.DateTime preForeclosureSaleClosingDateField;
        
        private bool preForeclosureSaleIndicatorField;
        
        private string proposedFinancingDescriptionField;
        
        private string saleTypeField;
        
        private string saleTypeOtherDescriptionField;
        
        private string salesConcessionDescriptionField;
        
        private bool salesConcessionIndicatorField;
        
        private string salesConditionsOfSaleDescriptionField;
        
        private decimal salesContractAmountField;
        
        private string salesContractAnalysisDescriptionField;
        
        private System.DateTime salesContractDateField;
        
        private string salesContractInvoiceRevewCommentDescriptionField;
        
        private bool salesContractInvoiceReviewedIndicatorField;
        
        private string salesContractRetailerNameField;
        
        private string salesContractReviewCommentDescriptionField;
        
        private string salesContractReviewDescriptionField;
        
        private bool salesContractReviewedIndicatorField;
        
        private bool salesContractTermsConsistentWithMarketIndicatorField;
        
        private bool sellerIsOwnerIndicatorField;
        
        private decimal totalSalesConcessionAmountField;

        public System.Runtime.Serialization.ExtensionDataObject ExtensionData {
            get {
                return this.extensionDataField;
            }
            set {
                this.extensionDataField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public bool ArmsLengthIndicator {
            get {
                return this.armsLengthIndicatorField;
            }
            set {
                this.armsLengthIndicatorField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public decimal NetSaleProceedsAmount {
            get {
                return this.netSaleProceedsAmountField;
            }
            set {
                this.netSaleProceedsAmountField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public bool PersonalPropertyIncludedIndicator {
            get {
                return this.personalPropertyIncludedIndicatorField;
            }
            set {
                this.personalPropertyIncludedIndicatorField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public System.DateTime PreForeclosureSaleClosingDate {
            get {
                return this.preForeclosureSaleClosingDateField;
            }
            set {
                this.preForeclosureSaleClosingDateField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public bool PreForeclosureSaleIndicator {
            get {
                return this.preForeclosureSaleIndicatorField;
            }
            set {
                this.preForeclosureSaleIndicatorField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string ProposedFinancingDescription {
            get {
                return this.proposedFinancingDescriptionField;
            }
            set {
                this.proposedFinancingDescriptionField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string SaleType {
            get {
                return this.saleTypeField;
            }
            set {
                this.saleTypeField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string SaleTypeOtherDescription {
            get {
                return this.saleTypeOtherDescriptionField;
            }
            set {
                this.saleTypeOtherDescriptionField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string SalesConcessionDescription {
            get {
                return this.salesConcessionDescriptionField;
            }
            set {
                this.salesConcessionDescriptionField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public bool SalesConcessionIndicator {
            get {
                return this.salesConcessionIndicatorField;
            }
            set {
                this.salesConcessionIndicatorField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string SalesConditionsOfSaleDescription {
            get {
                return this.salesConditionsOfSaleDescriptionField;
            }
            set {
                this.salesConditionsOfSaleDescriptionField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public decimal SalesContractAmount {
            get {
                return this.salesContractAmountField;
            }
            set {
                this.salesContractAmountField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string SalesContractAnalysisDescription {
            get {
                return this.salesContractAnalysisDescriptionField;
            }
            set {
                this.salesContractAnalysisDescriptionField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public System.DateTime SalesContractDate {
            get {
                return this.salesContractDateField;
            }
            set {
                this.salesContractDateField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string SalesContractInvoiceRevewCommentDescription {
            get {
                return this.salesContractInvoiceRevewCommentDescriptionField;
            }
            set {
                this.salesContractInvoiceRevewCommentDescriptionField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public bool SalesContractInvoiceReviewedIndicator {
            get {
                return this.salesContractInvoiceReviewedIndicatorField;
            }
            set {
                this.salesContractInvoiceReviewedIndicatorField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string SalesContractRetailerName {
            get {
                return this.salesContractRetailerNameField;
            }
            set {
                this.salesContractRetailerNameField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string SalesContractReviewCommentDescription {
            get {
                return this.salesContractReviewCommentDescriptionField;
            }
            set {
                this.salesContractReviewCommentDescriptionField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string SalesContractReviewDescription {
            get {
                return this.salesContractReviewDescriptionField;
            }
            set {
                this.salesContractReviewDescriptionField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public bool SalesContractReviewedIndicator {
            get {
                return this.salesContractReviewedIndicatorField;
            }
            set {
                this.salesContractReviewedIndicatorField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public bool SalesContractTermsConsistentWithMarketIndicator {
            get {
                return this.salesContractTermsConsistentWithMarketIndicatorField;
            }
            set {
                this.salesContractTermsConsistentWithMarketIndicatorField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public bool SellerIsOwnerIndicator {
            get {
                return this.sellerIsOwnerIndicatorField;
            }
            set {
                this.sellerIsOwnerIndicatorField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public decimal TotalSalesConcessionAmount {
            get {
                return this.totalSalesConcessionAmountField;
            }
            set {
                this.totalSalesConcessionAmountField = value;
            }
        }
    }
}
