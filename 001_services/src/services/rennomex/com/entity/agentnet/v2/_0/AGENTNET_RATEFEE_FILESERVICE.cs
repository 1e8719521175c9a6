namespace services.rennomex.com.entity.agentnet.v2._0 {
    using System.Runtime.Serialization;
    
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.Runtime.Serialization.DataContractAttribute(Name="AGENTNET_RATEFEE_FILESERVICE", Namespace="http://services.rennomex.com/entity/agentnet/v2.0")]
    public partial class AGENTNET_RATEFEE_FILESERVICE : BaseDataContract {
        
        private string ProductTypeField;
        
        private string ProductIdField;
        
        private string RateTypeNameField;
        
        private string EffectiveDateField;
        
        private string LiabilityAmountField;
        
        private bool IsExtendedCoverageField;
        
        private AGENTNET_RATEFEE_LINEITEMS AGENTNET_RATEFEE_LINEITEMSField;
                
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string ProductType {
            get {
                return this.ProductTypeField;
            }
            set {
                this.ProductTypeField = value;
            }
        }
        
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
        public string RateTypeName {
            get {
                return this.RateTypeNameField;
            }
            set {
                this.RateTypeNameField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string EffectiveDate {
            get {
                return this.EffectiveDateField;
            }
            set {
                this.EffectiveDateField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string LiabilityAmount {
            get {
                return this.LiabilityAmountField;
            }
            set {
                this.LiabilityAmountField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public bool IsExtendedCoverage {
            get {
                return this.IsExtendedCoverageField;
            }
            set {
                this.IsExtendedCoverageField = value;
            }
        }

        [System.Runtime.Serialization.DataMemberAttribute()]
        public AGENTNET_RATEFEE_LINEITEMS AGENTNET_RATEFEE_LINEITEMS {
            get {
                return this.AGENTNET_RATEFEE_LINEITEMSField;
            }
            set {
                this.AGENTNET_RATEFEE_LINEITEMSField = value;
            }
        }
    }
}
