namespace services.rennomex.com.entity.agentnet.v2._0 {
    using System.Runtime.Serialization;
    
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.Runtime.Serialization.DataContractAttribute(Name="AGENTNET_RATEFEE_LINEITEM", Namespace="http://services.rennomex.com/entity/agentnet/v2.0")]
    public partial class AGENTNET_RATEFEE_LINEITEM : BaseDataContract {
        
        private string ProductIdField;
        
        private string EndorsementTypeNameField;
        
        private string StatCodeField;
        
        private string FileServiceCplCoveredPartyIdField;
        
        private ChargeList[] ChargeListField;
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string ProductId {
            get {
                return this.ProductIdField;
            }
            set {
                this.ProductIdField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string EndorsementTypeName {
            get {
                return this.EndorsementTypeNameField;
            }
            set {
                this.EndorsementTypeNameField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string StatCode {
            get {
                return this.StatCodeField;
            }
            set {
                this.StatCodeField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string FileServiceCplCoveredPartyId {
            get {
                return this.FileServiceCplCoveredPartyIdField;
            }
            set {
                this.FileServiceCplCoveredPartyIdField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public ChargeList[] ChargeList {
            get {
                return this.ChargeListField;
            }
            set {
                this.ChargeListField = value;
            }
        }
    }
}
