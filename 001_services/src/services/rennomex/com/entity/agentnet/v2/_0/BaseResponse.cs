namespace services.rennomex.com.entity.agentnet.v2._0 {
    using System.Runtime.Serialization;
    
    
    /// <remarks/>
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")]
    [System.Runtime.Serialization.DataContractAttribute(Name="BaseResponse", Namespace="http://services.rennomex.com/entity/agentnet/v2.0")]
    [System.Runtime.Serialization.KnownTypeAttribute(typeof(AccountsResponse))]
    [System.Runtime.Serialization.KnownTypeAttribute(typeof(AgentNetTypeDataItemsResponse))]
    [System.Runtime.Serialization.KnownTypeAttribute(typeof(PartiesResponse))]
    public partial class BaseResponse : BaseDataContract {
        
        private bool ResultField;
        
        private www.mismo.org.residential._2009.schemas.v32.STATUS STATUSField;
        
        /// <remarks/>
        [System.Runtime.Serialization.DataMemberAttribute()]
        public bool Result {
            get {
                return this.ResultField;
            }
            set {
                this.ResultField = value;
            }
        }
        
        /// <remarks/>
        [System.Runtime.Serialization.DataMemberAttribute()]
        public www.mismo.org.residential._2009.schemas.v32.STATUS STATUS {
            get {
                return this.STATUSField;
            }
            set {
                this.STATUSField = value;
            }
        }
    }
}
