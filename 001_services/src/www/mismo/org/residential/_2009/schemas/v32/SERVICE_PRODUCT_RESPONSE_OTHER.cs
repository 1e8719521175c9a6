namespace www.mismo.org.residential._2009.schemas.v32 {
    using System.Runtime.Serialization;
    
    
    /// <remarks/>
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")]
    [System.Runtime.Serialization.DataContractAttribute(Name="SERVICE_PRODUCT_RESPONSE_OTHER", Namespace="http://www.mismo.org/residential/2009/schemas/v32")]
    public partial class SERVICE_PRODUCT_RESPONSE_OTHER : object, System.Runtime.Serialization.IExtensibleDataObject {
        
        private System.Runtime.Serialization.ExtensionDataObject extensionDataField;
        
        private services.rennomex.com.entity.agentnet.v2._0.AGENTNET_PRODUCT_PRICING_RESPONSES AGENTNET_PRODUCT_PRICING_RESPONSESField;
        
        private services.rennomex.com.entity.agentnet.v2._0.AGENTNET_PRODUCT_RESPONSE AGENTNET_PRODUCT_RESPONSEField;
        
        public System.Runtime.Serialization.ExtensionDataObject ExtensionData {
            get {
                return this.extensionDataField;
            }
            set {
                this.extensionDataField = value;
            }
        }
        
        /// <remarks/>
        [System.Runtime.Serialization.DataMemberAttribute()]
        public services.rennomex.com.entity.agentnet.v2._0.AGENTNET_PRODUCT_PRICING_RESPONSES AGENTNET_PRODUCT_PRICING_RESPONSES {
            get {
                return this.AGENTNET_PRODUCT_PRICING_RESPONSESField;
            }
            set {
                this.AGENTNET_PRODUCT_PRICING_RESPONSESField = value;
            }
        }
        
        /// <remarks/>
        [System.Runtime.Serialization.DataMemberAttribute()]
        public services.rennomex.com.entity.agentnet.v2._0.AGENTNET_PRODUCT_RESPONSE AGENTNET_PRODUCT_RESPONSE {
            get {
                return this.AGENTNET_PRODUCT_RESPONSEField;
            }
            set {
                this.AGENTNET_PRODUCT_RESPONSEField = value;
            }
        }
    }
}
