namespace services.rennomex.com.entity.agentnet.v2._0 {
    using System.Runtime.Serialization;
    
    
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")]
    [System.Runtime.Serialization.DataContractAttribute(Name="AGENTNET_PRODUCT_DETAIL_RESPONSE", Namespace="http://services.rennomex.com/entity/agentnet/v2.0")]
    public class AGENTNET_PRODUCT_DETAIL_RESPONSE : BaseDataContract {
        
        private AGENTNET_BACKTITLE_DETAILS AGENTNET_BACKTITLE_DETAILSField;
        
        private AGENTNET_CPL_DETAIL AGENTNET_CPL_DETAILField;
        
        private AGENTNET_POLICY_IMAGE_DETAILS AGENTNET_POLICY_IMAGE_DETAILSField;

        private AGENTNET_JACKET_DETAIL AGENTNET_JACKET_DETAILField;
        
        private AGENTNET_PRODUCT_PRICING_RESPONSES AGENTNET_PRODUCT_PRICING_RESPONSESField;
        
        private AGENTNET_SDN_SEARCH_RESPONSES AGENTNET_SDN_SEARCH_RESPONSESField;
        
        private AGENTNET_TITLE_SERVICE_DETAIL AGENTNET_TITLE_SERVICE_DETAILField;
        
        private AGENTNET_PRODUCT_UNDERWRITING_RESPONSE AGENTNET_PRODUCT_UNDERWRITING_RESPONSEField;
        
        private www.mismo.org.residential._2009.schemas.v32.FOREIGN_OBJECT DOCUMENTField;
        
        private string ProductResponseIdField;
        
        private string ProductStatusField;
        
        private AGENTNET_PRODUCT_RECORDING_FEES_RESPONSE AGENTNET_PRODUCT_RECORDING_FEES_RESPONSEField;

        private AGENTNET_REMITTANCE_RESPONSES AGENTNET_REMITTANCE_RESPONSESField;
        
        /// <remarks/>
        [System.Runtime.Serialization.DataMemberAttribute()]
        public AGENTNET_REMITTANCE_RESPONSES AGENTNET_REMITTANCE_RESPONSES {
            get {
                return this.AGENTNET_REMITTANCE_RESPONSESField;
            }
            set {
                this.AGENTNET_REMITTANCE_RESPONSESField = value;
            }
        }

        /// <remarks/>
        [System.Runtime.Serialization.DataMemberAttribute()]
        public AGENTNET_BACKTITLE_DETAILS AGENTNET_BACKTITLE_DETAILS {
            get {
                return this.AGENTNET_BACKTITLE_DETAILSField;
            }
            set {
                this.AGENTNET_BACKTITLE_DETAILSField = value;
            }
        }
        
        /// <remarks/>
        [System.Runtime.Serialization.DataMemberAttribute()]
        public AGENTNET_CPL_DETAIL AGENTNET_CPL_DETAIL {
            get {
                return this.AGENTNET_CPL_DETAILField;
            }
            set {
                this.AGENTNET_CPL_DETAILField = value;
            }
        }
        
        /// <remarks/>
        [System.Runtime.Serialization.DataMemberAttribute()]
        public AGENTNET_POLICY_IMAGE_DETAILS AGENTNET_POLICY_IMAGE_DETAILS {
            get {
                return this.AGENTNET_POLICY_IMAGE_DETAILSField;
            }
            set {
                this.AGENTNET_POLICY_IMAGE_DETAILSField = value;
            }
        }

        /// <remarks/>
        [System.Runtime.Serialization.DataMemberAttribute()]
        public AGENTNET_JACKET_DETAIL AGENTNET_JACKET_DETAIL {
            get {
                return this.AGENTNET_JACKET_DETAILField;
            }
            set {
                this.AGENTNET_JACKET_DETAILField = value;
            }
        }
        
        /// <remarks/>
        [System.Runtime.Serialization.DataMemberAttribute()]
        public AGENTNET_PRODUCT_PRICING_RESPONSES AGENTNET_PRODUCT_PRICING_RESPONSES {
            get {
                return this.AGENTNET_PRODUCT_PRICING_RESPONSESField;
            }
            set {
                this.AGENTNET_PRODUCT_PRICING_RESPONSESField = value;
            }
        }
        
        /// <remarks/>
        [System.Runtime.Serialization.DataMemberAttribute()]
        public AGENTNET_SDN_SEARCH_RESPONSES AGENTNET_SDN_SEARCH_RESPONSES {
            get {
                return this.AGENTNET_SDN_SEARCH_RESPONSESField;
            }
            set {
                this.AGENTNET_SDN_SEARCH_RESPONSESField = value;
            }
        }
        
        /// <remarks/>
        [System.Runtime.Serialization.DataMemberAttribute()]
        public AGENTNET_TITLE_SERVICE_DETAIL AGENTNET_TITLE_SERVICE_DETAIL {
            get {
                return this.AGENTNET_TITLE_SERVICE_DETAILField;
            }
            set {
                this.AGENTNET_TITLE_SERVICE_DETAILField = value;
            }
        }
        
        /// <remarks/>
        [System.Runtime.Serialization.DataMemberAttribute()]
        public AGENTNET_PRODUCT_UNDERWRITING_RESPONSE AGENTNET_PRODUCT_UNDERWRITING_RESPONSE {
            get {
                return this.AGENTNET_PRODUCT_UNDERWRITING_RESPONSEField;
            }
            set {
                this.AGENTNET_PRODUCT_UNDERWRITING_RESPONSEField = value;
            }
        }
        
        /// <remarks/>
        [System.Runtime.Serialization.DataMemberAttribute()]
        public www.mismo.org.residential._2009.schemas.v32.FOREIGN_OBJECT DOCUMENT {
            get {
                return this.DOCUMENTField;
            }
            set {
                this.DOCUMENTField = value;
            }
        }
        
        /// <remarks/>
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string ProductResponseId {
            get {
                return this.ProductResponseIdField;
            }
            set {
                this.ProductResponseIdField = value;
            }
        }
        
        /// <remarks/>
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string ProductStatus {
            get {
                return this.ProductStatusField;
            }
            set {
                this.ProductStatusField = value;
            }
        }

        /// <remarks/>
        [System.Runtime.Serialization.DataMemberAttribute()]
        public AGENTNET_PRODUCT_RECORDING_FEES_RESPONSE AGENTNET_PRODUCT_RECORDING_FEES_RESPONSE {
            get {
                return this.AGENTNET_PRODUCT_RECORDING_FEES_RESPONSEField;
            }
            set {
                this.AGENTNET_PRODUCT_RECORDING_FEES_RESPONSEField = value;
            }
        }
    }
}
