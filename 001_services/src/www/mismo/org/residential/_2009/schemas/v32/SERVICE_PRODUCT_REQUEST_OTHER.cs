namespace www.mismo.org.residential._2009.schemas.v32 {
    using System.Runtime.Serialization;
    using System;
    
    
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")]
    [System.Runtime.Serialization.DataContractAttribute(Name="SERVICE_PRODUCT_REQUEST_OTHER", Namespace="http://www.mismo.org/residential/2009/schemas/v32")]
    [System.SerializableAttribute()]
    public partial class SERVICE_PRODUCT_REQUEST_OTHER : object, System.Runtime.Serialization.IExtensibleDataObject {
        
        [System.NonSerializedAttribute()]
        private System.Runtime.Serialization.ExtensionDataObject extensionDataField;
        
        [System.Runtime.Serialization.OptionalFieldAttribute()]
        private services.rennomex.com.entity.agentnet.v2._0.AGENTNET_PRODUCT_PRICING_REQUESTS AGENTNET_PRODUCT_PRICING_REQUESTSField;
        
        [System.Runtime.Serialization.OptionalFieldAttribute()]
        private services.rennomex.com.entity.agentnet.v2._0.AGENTNET_PRODUCT_REQUEST AGENTNET_PRODUCT_REQUESTField;
        
        public System.Runtime.Serialization.ExtensionDataObject ExtensionData {
            get {
                return this.extensionDataField;
            }
            set {
                this.extensionDataField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public services.rennomex.com.entity.agentnet.v2._0.AGENTNET_PRODUCT_PRICING_REQUESTS AGENTNET_PRODUCT_PRICING_REQUESTS {
            get {
                return this.AGENTNET_PRODUCT_PRICING_REQUESTSField;
            }
            set {
                this.AGENTNET_PRODUCT_PRICING_REQUESTSField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public services.rennomex.com.entity.agentnet.v2._0.AGENTNET_PRODUCT_REQUEST AGENTNET_PRODUCT_REQUEST {
            get {
                return this.AGENTNET_PRODUCT_REQUESTField;
            }
            set {
                this.AGENTNET_PRODUCT_REQUESTField = value;
            }
        }
    }
}
