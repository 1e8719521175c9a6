namespace services.rennomex.com.entity.agentnet.v2._0 {
    using System.Runtime.Serialization;
    
    
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")]
    [System.Runtime.Serialization.DataContractAttribute(Name="AGENTNET_CPL_COVERRED_PARTY", Namespace="http://services.rennomex.com/entity/agentnet/v2.0")]
    public class AGENTNET_CPL_COVERRED_PARTY : BaseDataContract {
        
        private string CPLItemNumberField;
        
        private string CPLSerialNumberField;
        
        private string CPLTypeIdField;
        
        private string CoveredPartyIdField;
        
        private string CoveredPartyNameField;
        
        private string CoveredPartyTypeNameField;
        
        private www.mismo.org.residential._2009.schemas.v32.FOREIGN_OBJECT DOCUMENTField;
        
        private string EffectiveDateField;
        
        /// <remarks/>
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string CPLItemNumber {
            get {
                return this.CPLItemNumberField;
            }
            set {
                this.CPLItemNumberField = value;
            }
        }
        
        /// <remarks/>
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string CPLSerialNumber {
            get {
                return this.CPLSerialNumberField;
            }
            set {
                this.CPLSerialNumberField = value;
            }
        }
        
        /// <remarks/>
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string CPLTypeId {
            get {
                return this.CPLTypeIdField;
            }
            set {
                this.CPLTypeIdField = value;
            }
        }
        
        /// <remarks/>
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string CoveredPartyId {
            get {
                return this.CoveredPartyIdField;
            }
            set {
                this.CoveredPartyIdField = value;
            }
        }
        
        /// <remarks/>
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string CoveredPartyName {
            get {
                return this.CoveredPartyNameField;
            }
            set {
                this.CoveredPartyNameField = value;
            }
        }
        
        /// <remarks/>
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string CoveredPartyTypeName {
            get {
                return this.CoveredPartyTypeNameField;
            }
            set {
                this.CoveredPartyTypeNameField = value;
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
        public string EffectiveDate {
            get {
                return this.EffectiveDateField;
            }
            set {
                this.EffectiveDateField = value;
            }
        }
    }
}
