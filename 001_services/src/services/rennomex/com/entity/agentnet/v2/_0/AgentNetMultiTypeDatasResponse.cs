namespace services.rennomex.com.entity.agentnet.v2._0 {
    using System.Runtime.Serialization;
    
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "3.0.0.0")]
    [System.Runtime.Serialization.DataContractAttribute(Name="AgentNetMultiTypeDatasResponse", Namespace="http://services.rennomex.com/entity/agentnet/v2.0")]
    public class AgentNetMultiTypeDatasResponse : BaseResponse {
        
        private AGENTNET_TYPE_DATAS_MULTI AGENTNET_TYPE_DATAS_MULTIField;
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public AGENTNET_TYPE_DATAS_MULTI AGENTNET_TYPE_DATAS_MULTI {
            get {
                return this.AGENTNET_TYPE_DATAS_MULTIField;
            }
            set {
                this.AGENTNET_TYPE_DATAS_MULTIField = value;
            }
        }
    }
}
