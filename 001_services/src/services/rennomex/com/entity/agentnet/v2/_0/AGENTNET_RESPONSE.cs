namespace services.rennomex.com.entity.agentnet.v2._0 {
    using System.Runtime.Serialization;
    
    
    /// <remarks/>
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")]
    [System.Runtime.Serialization.DataContractAttribute(Name="AGENTNET_RESPONSE", Namespace="http://services.rennomex.com/entity/agentnet/v2.0")]
    public partial class AGENTNET_RESPONSE : BaseDataContract {
        
        private string AccountNumberField;
        
        private string ClientFileIdField;
        
        private string ClientRequestIdField;
        
        private string FileIdField;
        
        private string FileNumberField;
        
        private string FirmIdField;
        
        private string LoginIdField;
        
        private string OfficeIdField;
        
        private System.DateTime RequestCompletionDateField;
        
        private string SessionIdField;
        
        private string UnderwriterCodeField;
        
        private string UnderwriterNameField;
        
        private bool IsAutoReportOnHoldField;
        
        private string KYTaxCodeField;
        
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
        public string FirmId {
            get {
                return this.FirmIdField;
            }
            set {
                this.FirmIdField = value;
            }
        }
        
        /// <remarks/>
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string LoginId {
            get {
                return this.LoginIdField;
            }
            set {
                this.LoginIdField = value;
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
        public System.DateTime RequestCompletionDate {
            get {
                return this.RequestCompletionDateField;
            }
            set {
                this.RequestCompletionDateField = value;
            }
        }
        
        /// <remarks/>
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string SessionId {
            get {
                return this.SessionIdField;
            }
            set {
                this.SessionIdField = value;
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
        public string UnderwriterName {
            get {
                return this.UnderwriterNameField;
            }
            set {
                this.UnderwriterNameField = value;
            }
        }
        
        /// <remarks/>
        [System.Runtime.Serialization.DataMemberAttribute()]
        public bool IsAutoReportOnHold {
            get {
                return this.IsAutoReportOnHoldField;
            }
            set {
                this.IsAutoReportOnHoldField = value;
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
