namespace services.rennomex.com.entity.agentnet.v2._0 {
    using System.Runtime.Serialization;
    
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")]
    [System.Runtime.Serialization.DataContractAttribute(Name="ProductServiceFieldItemsResponse", Namespace="http://services.rennomex.com/entity/agentnet/v2.0")]
    public class ProductServiceFieldItemsResponse : BaseResponse {
        
        private AGENTNET_JACKET_ENDORSEMENT[] AGENTNET_JACKET_ENDORSEMENTField;
        
        private AGENTNET_PRODUCT_SERVICE_FIELD[] AGENTNET_PRODUCT_SERVICE_FIELDField;
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public AGENTNET_JACKET_ENDORSEMENT[] AGENTNET_JACKET_ENDORSEMENT {
            get {
                return this.AGENTNET_JACKET_ENDORSEMENTField;
            }
            set {
                this.AGENTNET_JACKET_ENDORSEMENTField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public AGENTNET_PRODUCT_SERVICE_FIELD[] AGENTNET_PRODUCT_SERVICE_FIELD {
            get {
                return this.AGENTNET_PRODUCT_SERVICE_FIELDField;
            }
            set {
                this.AGENTNET_PRODUCT_SERVICE_FIELDField = value;
            }
        }
    }
}
