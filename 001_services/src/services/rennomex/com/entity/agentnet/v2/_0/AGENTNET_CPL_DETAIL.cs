namespace services.rennomex.com.entity.agentnet.v2._0 {
    using System.Runtime.Serialization;
    
    
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")]
    [System.Runtime.Serialization.DataContractAttribute(Name="AGENTNET_CPL_DETAIL", Namespace="http://services.rennomex.com/entity/agentnet/v2.0")]
    public class AGENTNET_CPL_DETAIL : BaseDataContract {
        
        private AGENTNET_CPL_COVERRED_PARTYS AGENTNET_CPL_COVERRED_PARTIESField;
        
        private System.DateTime ClosingDateField;
        
        private string CplGroupIdField;
        
        private string FileServiceCPLIdField;
        
        /// <remarks/>
        [System.Runtime.Serialization.DataMemberAttribute()]
        public AGENTNET_CPL_COVERRED_PARTYS AGENTNET_CPL_COVERRED_PARTIES {
            get {
                return this.AGENTNET_CPL_COVERRED_PARTIESField;
            }
            set {
                this.AGENTNET_CPL_COVERRED_PARTIESField = value;
            }
        }
        
        /// <remarks/>
        [System.Runtime.Serialization.DataMemberAttribute()]
        public System.DateTime ClosingDate {
            get {
                return this.ClosingDateField;
            }
            set {
                this.ClosingDateField = value;
            }
        }
        
        /// <remarks/>
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string CplGroupId {
            get {
                return this.CplGroupIdField;
            }
            set {
                this.CplGroupIdField = value;
            }
        }
        
        /// <remarks/>
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string FileServiceCPLId {
            get {
                return this.FileServiceCPLIdField;
            }
            set {
                this.FileServiceCPLIdField = value;
            }
        }
    }
}
