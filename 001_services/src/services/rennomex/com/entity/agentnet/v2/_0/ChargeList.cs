namespace services.rennomex.com.entity.agentnet.v2._0 {
    using System.Runtime.Serialization;
    
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.Runtime.Serialization.DataContractAttribute(Name="ChargeList", Namespace="http://services.rennomex.com/entity/agentnet/v2.0")]
    public partial class ChargeList : BaseDataContract {
        
        private string GrossAmountField;
        
        private string NetAmountField;
        
        private string TypeField;
        
        private string TypeDescriptionField;
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string GrossAmount {
            get {
                return this.GrossAmountField;
            }
            set {
                this.GrossAmountField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string NetAmount {
            get {
                return this.NetAmountField;
            }
            set {
                this.NetAmountField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string Type {
            get {
                return this.TypeField;
            }
            set {
                this.TypeField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string TypeDescription {
            get {
                return this.TypeDescriptionField;
            }
            set {
                this.TypeDescriptionField = value;
            }
        }
    }
}
