namespace services.rennomex.com.entity.agentnet.v2._0 {
    using System.Runtime.Serialization;
    
    
    /// <remarks/>
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")]
    [System.Runtime.Serialization.DataContractAttribute(Name="AGENTNET_REQUEST", Namespace="http://services.rennomex.com/entity/agentnet/v2.0")]
    public partial class AGENTNET_REQUEST : BaseDataContract {
        
        private AGENTNET_NAME_VALUES AGENTNET_NAME_VALUESField;
        
        private string AccountNumberField;
        
        private string ActionTypeField;
        
        private string ClientFileIdField;
        
        private string ClientFileStatusCodeField;
        
        private string ClientRequestIdField;
        
        private string FileIdField;
        
        private string FileNumberField;
        
        private string LoginAccountIdentifierField;
        
        private string LoginAccountPasswordTextField;
        
        private string OfficeIdField;
        
        private string PropertyTypeCodeField;
        
        private string SystemNameField;
        
        private string UnderwriterCodeField;
        
        private string KYTaxCodeField;
        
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
        public string AccountNumber {
            get {
                return this.AccountNumberField;
            }
            set {
                this.AccountNumberField = value;
            }
        }
        
        /// <remarks/>
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string ActionType {
            get {
                return this.ActionTypeField;
            }
            set {
                this.ActionTypeField = value;
            }
        }
        
        /// <remarks/>
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string ClientFileId {
            get {
                return this.ClientFileIdField;
            }
            set {
                this.ClientFileIdField = value;
            }
        }
        
        /// <remarks/>
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string ClientFileStatusCode {
            get {
                return this.ClientFileStatusCodeField;
            }
            set {
                this.ClientFileStatusCodeField = value;
            }
        }
        
        /// <remarks/>
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string ClientRequestId {
            get {
                return this.ClientRequestIdField;
            }
            set {
                this.ClientRequestIdField = value;
            }
        }
        
        /// <remarks/>
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string FileId {
            get {
                return this.FileIdField;
            }
            set {
                this.FileIdField = value;
            }
        }
        
        /// <remarks/>
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string FileNumber {
            get {
                return this.FileNumberField;
            }
            set {
                this.FileNumberField = value;
            }
        }
        
        /// <remarks/>
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string LoginAccountIdentifier {
            get {
                return this.LoginAccountIdentifierField;
            }
            set {
                this.LoginAccountIdentifierField = value;
            }
        }
        
        /// <remarks/>
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string LoginAccountPasswordText {
            get {
                return this.LoginAccountPasswordTextField;
            }
            set {
                this.LoginAccountPasswordTextField = value;
            }
        }
        
        /// <remarks/>
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string OfficeId {
            get {
                return this.OfficeIdField;
            }
            set {
                this.OfficeIdField = value;
            }
        }
        
        /// <remarks/>
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string PropertyTypeCode {
            get {
                return this.PropertyTypeCodeField;
            }
            set {
                this.PropertyTypeCodeField = value;
            }
        }
        
        /// <remarks/>
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string SystemName {
            get {
                return this.SystemNameField;
            }
            set {
                this.SystemNameField = value;
            }
        }
        
        /// <remarks/>
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string UnderwriterCode {
            get {
                return this.UnderwriterCodeField;
            }
            set {
                this.UnderwriterCodeField = value;
            }
        }
        
        /// <remarks/>
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string KYTaxCode {
            get {
                return this.KYTaxCodeField;
            }
            set {
                this.KYTaxCodeField = value;
            }
        }
    }
}
