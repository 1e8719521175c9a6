namespace services.rennomex.com.entity.agentnet.v2._0 {
    using System.Runtime.Serialization;
    
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "3.0.0.0")]
    [System.Runtime.Serialization.DataContractAttribute(Name="AgentNetBOUploadedDocumentDetailsResponse", Namespace="http://services.rennomex.com/entity/agentnet/v2.0")]
    public class AgentNetBOUploadedDocumentDetailsResponse : BaseResponse {
        
        private AGENTNET_TITLE_SERVICE_DETAIL AGENTNET_TITLE_SERVICE_DETAILField;

        [System.Runtime.Serialization.DataMemberAttribute()]
        public AGENTNET_TITLE_SERVICE_DETAIL AGENTNET_TITLE_SERVICE_DETAIL {
            get {
                return this.AGENTNET_TITLE_SERVICE_DETAILField;
            }
            set {
                this.AGENTNET_TITLE_SERVICE_DETAILField = value;
            }
        }
    }
}
