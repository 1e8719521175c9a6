namespace services.rennomex.com.entity.agentnet.v2._0 {
    using System.Runtime.Serialization;
    
    
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")]
    [System.Runtime.Serialization.DataContractAttribute(Name="AGENTNET_JACKET_DETAIL", Namespace="http://services.rennomex.com/entity/agentnet/v2.0")]
    public class AGENTNET_JACKET_DETAIL : BaseDataContract {
        
        private AGENTNET_NAME_VALUES AGENTNET_NAME_VALUESField;
        
        private www.mismo.org.residential._2009.schemas.v32.FOREIGN_OBJECT DOCUMENTField;
        
        private System.DateTime EffectiveDateField;
        
        private string FileServiceJacketIdField;
        
        private string JacketTypeIdField;
        
        private decimal PolicyAmountField;
        
        private string PolicyNumberField;

        private string PolicyTypeCategoryField;
        
        /// <remarks/>
        [System.Runtime.Serialization.DataMemberAttribute()]
        public AGENTNET_NAME_VALUES AGENTNET_NAME_VALUES {
            get {
                return this.AGENTNET_NAME_VALUESField;
            }
            set {
                this.AGENTNET_NAME_VALUESField = value;
            }
        }
        
        /// <remarks/>
        [System.Runtime.Serialization.DataMemberAttribute()]
        public www.mismo.org.residential._2009.schemas.v32.FOREIGN_OBJECT DOCUMENT {
            get {
                return this.DOCUMENTField;
            }
            set {
                this.DOCUMENTField = value;
            }
        }
        
        /// <remarks/>
        [System.Runtime.Serialization.DataMemberAttribute()]
        public System.DateTime EffectiveDate {
            get {
                return this.EffectiveDateField;
            }
            set {
                this.EffectiveDateField = value;
            }
        }
        
        /// <remarks/>
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string FileServiceJacketId {
            get {
                return this.FileServiceJacketIdField;
            }
            set {
                this.FileServiceJacketIdField = value;
            }
        }
        
        /// <remarks/>
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string JacketTypeId {
            get {
                return this.JacketTypeIdField;
            }
            set {
                this.JacketTypeIdField = value;
            }
        }
        
        /// <remarks/>
        [System.Runtime.Serialization.DataMemberAttribute()]
        public decimal PolicyAmount {
            get {
                return this.PolicyAmountField;
            }
            set {
                this.PolicyAmountField = value;
            }
        }
        
        /// <remarks/>
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string PolicyNumber {
            get {
                return this.PolicyNumberField;
            }
            set {
                this.PolicyNumberField = value;
            }
        }
        
        /// <remarks/>
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string PolicyTypeCategory {
            get {
                return this.PolicyTypeCategoryField;
            }
            set {
                this.PolicyTypeCategoryField = value;
            }
        }
    }
}
