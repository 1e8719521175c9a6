namespace services.rennomex.com.entity.agentnet.v2._0 {
    using System.Runtime.Serialization;

    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")]
    [System.Runtime.Serialization.DataContractAttribute(Name="AGENTNET_REASONS_FILE_NOT_READY_TO_REMIT", Namespace="http://services.rennomex.com/entity/agentnet/v2.0")]
    public partial class AGENTNET_REASONS_FILE_NOT_READY_TO_REMIT : BaseDataContract {
        
        private AGENTNET_REASON_FILE_NOT_READY_TO_REMIT[] AGENTNET_REASON_FILE_NOT_READY_TO_REMITField;
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public AGENTNET_REASON_FILE_NOT_READY_TO_REMIT[] AGENTNET_REASON_FILE_NOT_READY_TO_REMIT {
            get {
                return this.AGENTNET_REASON_FILE_NOT_READY_TO_REMITField;
            }
            set {
                this.AGENTNET_REASON_FILE_NOT_READY_TO_REMITField = value;
            }
        }
    }
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")]
    [System.Runtime.Serialization.DataContractAttribute(Name="AGENTNET_REASON_FILE_NOT_READY_TO_REMIT", Namespace="http://services.rennomex.com/entity/agentnet/v2.0")]
    public partial class AGENTNET_REASON_FILE_NOT_READY_TO_REMIT : BaseDataContract {
        
        private string ReasonFileNotReadyToRemitTextField;
        
        private string ReasonFileNotReadyToRemitCodeField;
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string ReasonFileNotReadyToRemitText {
            get {
                return this.ReasonFileNotReadyToRemitTextField;
            }
            set {
                this.ReasonFileNotReadyToRemitTextField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string ReasonFileNotReadyToRemitCode {
            get {
                return this.ReasonFileNotReadyToRemitCodeField;
            }
            set {
                this.ReasonFileNotReadyToRemitCodeField = value;
            }
        }
    }
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")]
    [System.Runtime.Serialization.DataContractAttribute(Name="AGENTNET_CALCULATION_NOTES", Namespace="http://services.rennomex.com/entity/agentnet/v2.0")]
    public partial class AGENTNET_CALCULATION_NOTES : BaseDataContract {
        
        private string[] NotesField;
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string[] Notes {
            get {
                return this.NotesField;
            }
            set {
                this.NotesField = value;
            }
        }
    }
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")]
    [System.Runtime.Serialization.DataContractAttribute(Name="AGENTNET_PRODUCT_PRICING_REPONSE", Namespace="http://services.rennomex.com/entity/agentnet/v2.0")]
    public partial class AGENTNET_PRODUCT_PRICING_REPONSE : BaseDataContract {
        
        private AGENTNET_ADDITIONAL_QUESTIONS AGENTNET_ADDITIONAL_QUESTIONSField;
        
        private AGENTNET_PRODUCT_LINEITEM_DETAILS AGENTNET_PRODUCT_LINEITEM_DETAILSField;
        
        private AGENTNET_RATE_FEES AGENTNET_RATE_FEESField;
        
        private AGENTNET_TYPE_DATAS AGENTNET_TYPE_DATASField;
        
        private string AgentNetProductServiceIdField;
        
        private System.DateTime EffectiveDateField;
        
        private bool IsExtendedCoverageField;
        
        private bool IsOverrideField;
        
        private bool IsSimultaniousPriceField;

        private decimal LiabilityAmountField;

        private string NonEJacketPolicyNumberField;

        private decimal OverrideAmountField;

        private string OverrideReasonField;

        private string PriorPolicyNumberField;
        
        private string ProductIDField;
        
        private string ProductNameField;
        
        private string ProductResponseIdField;
        
        private string ProductTypeField;
        
        private string RateTypeField;
        
        private string StatisticalCodeField;
        
        private bool IsDisplayTRIDAmountField;

        private string LinkedProductServiceIdField;

        private string PolicySequenceField;

        private System.DateTime PolicyComplianceDateField;

        private bool IsPolicyComplianceDateAvailableField;

        private bool IsPolicyComplianceDateNullField;
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public AGENTNET_ADDITIONAL_QUESTIONS AGENTNET_ADDITIONAL_QUESTIONS {
            get {
                return this.AGENTNET_ADDITIONAL_QUESTIONSField;
            }
            set {
                this.AGENTNET_ADDITIONAL_QUESTIONSField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public AGENTNET_PRODUCT_LINEITEM_DETAILS AGENTNET_PRODUCT_LINEITEM_DETAILS {
            get {
                return this.AGENTNET_PRODUCT_LINEITEM_DETAILSField;
            }
            set {
                this.AGENTNET_PRODUCT_LINEITEM_DETAILSField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public AGENTNET_RATE_FEES AGENTNET_RATE_FEES {
            get {
                return this.AGENTNET_RATE_FEESField;
            }
            set {
                this.AGENTNET_RATE_FEESField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public AGENTNET_TYPE_DATAS AGENTNET_TYPE_DATAS {
            get {
                return this.AGENTNET_TYPE_DATASField;
            }
            set {
                this.AGENTNET_TYPE_DATASField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string AgentNetProductServiceId {
            get {
                return this.AgentNetProductServiceIdField;
            }
            set {
                this.AgentNetProductServiceIdField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public System.DateTime EffectiveDate {
            get {
                return this.EffectiveDateField;
            }
            set {
                this.EffectiveDateField = value;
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
        public bool IsOverride {
            get {
                return this.IsOverrideField;
            }
            set {
                this.IsOverrideField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public bool IsSimultaniousPrice {
            get {
                return this.IsSimultaniousPriceField;
            }
            set {
                this.IsSimultaniousPriceField = value;
            }
        }

        [System.Runtime.Serialization.DataMemberAttribute()]
        public decimal LiabilityAmount {
            get {
                return this.LiabilityAmountField;
            }
            set {
                this.LiabilityAmountField = value;
            }
        }

        [System.Runtime.Serialization.DataMemberAttribute()]
        public string NonEJacketPolicyNumber {
            get {
                return this.NonEJacketPolicyNumberField;
            }
            set {
                this.NonEJacketPolicyNumberField = value;
            }
        }

        [System.Runtime.Serialization.DataMemberAttribute()]
        public decimal OverrideAmount {
            get {
                return this.OverrideAmountField;
            }
            set {
                this.OverrideAmountField = value;
            }
        }

        [System.Runtime.Serialization.DataMemberAttribute()]
        public string OverrideReason {
            get {
                return this.OverrideReasonField;
            }
            set {
                this.OverrideReasonField = value;
            }
        }

        [System.Runtime.Serialization.DataMemberAttribute()]
        public string PriorPolicyNumber {
            get {
                return this.PriorPolicyNumberField;
            }
            set {
                this.PriorPolicyNumberField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string ProductID {
            get {
                return this.ProductIDField;
            }
            set {
                this.ProductIDField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string ProductName {
            get {
                return this.ProductNameField;
            }
            set {
                this.ProductNameField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string ProductResponseId {
            get {
                return this.ProductResponseIdField;
            }
            set {
                this.ProductResponseIdField = value;
            }
        }
        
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
        public string RateType {
            get {
                return this.RateTypeField;
            }
            set {
                this.RateTypeField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string StatisticalCode {
            get {
                return this.StatisticalCodeField;
            }
            set {
                this.StatisticalCodeField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public bool IsDisplayTRIDAmount {
            get {
                return this.IsDisplayTRIDAmountField;
            }
            set {
                this.IsDisplayTRIDAmountField = value;
            }
        }

        [System.Runtime.Serialization.DataMemberAttribute()]
        public string LinkedProductServiceId {
            get {
                return this.LinkedProductServiceIdField;
            }
            set {
                this.LinkedProductServiceIdField = value;
            }
        }

        [System.Runtime.Serialization.DataMemberAttribute()]
        public string PolicySequence {
            get {
                return this.PolicySequenceField;
            }
            set {
                this.PolicySequenceField = value;
            }
        }

        [System.Runtime.Serialization.DataMemberAttribute()]
        public System.DateTime PolicyComplianceDate {
            get {
                return this.PolicyComplianceDateField;
            }
            set {
                this.PolicyComplianceDateField = value;
            }
        }

        [System.Runtime.Serialization.DataMemberAttribute()]
        public bool IsPolicyComplianceDateAvailable {
            get {
                return this.IsPolicyComplianceDateAvailableField;
            }
            set {
                this.IsPolicyComplianceDateAvailableField = value;
            }
        }

        [System.Runtime.Serialization.DataMemberAttribute()]
        public bool IsPolicyComplianceDateNull {
            get {
                return this.IsPolicyComplianceDateNullField;
            }
            set {
                this.IsPolicyComplianceDateNullField = value;
            }
        }
    }
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")]
    [System.Runtime.Serialization.DataContractAttribute(Name="AGENTNET_PRODUCT_RESPONSE", Namespace="http://services.rennomex.com/entity/agentnet/v2.0")]
    public partial class AGENTNET_PRODUCT_RESPONSE : BaseDataContract {
        
        private AGENTNET_GET_DATA_RESPONSE AGENTNET_GET_DATA_RESPONSEField;
        
        private AGENTNET_PRODUCT_DETAIL_RESPONSE AGENTNET_PRODUCT_DETAIL_RESPONSEField;
        
        private string AgentNetServiceTypeField;
        
        private www.mismo.org.residential._2009.schemas.v32.STATUSES STATUSESField;
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public AGENTNET_GET_DATA_RESPONSE AGENTNET_GET_DATA_RESPONSE {
            get {
                return this.AGENTNET_GET_DATA_RESPONSEField;
            }
            set {
                this.AGENTNET_GET_DATA_RESPONSEField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public AGENTNET_PRODUCT_DETAIL_RESPONSE AGENTNET_PRODUCT_DETAIL_RESPONSE {
            get {
                return this.AGENTNET_PRODUCT_DETAIL_RESPONSEField;
            }
            set {
                this.AGENTNET_PRODUCT_DETAIL_RESPONSEField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string AgentNetServiceType {
            get {
                return this.AgentNetServiceTypeField;
            }
            set {
                this.AgentNetServiceTypeField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public www.mismo.org.residential._2009.schemas.v32.STATUSES STATUSES {
            get {
                return this.STATUSESField;
            }
            set {
                this.STATUSESField = value;
            }
        }
    }
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")]
    [System.Runtime.Serialization.DataContractAttribute(Name="AGENTNET_GET_DATA_RESPONSE", Namespace="http://services.rennomex.com/entity/agentnet/v2.0")]
    public partial class AGENTNET_GET_DATA_RESPONSE : BaseDataContract {
        
        private AGENTNET_ACCOUNTS AGENTNET_ACCOUNTSField;
        
        private AGENTNET_JACKET_ENDORSEMENTS AGENTNET_JACKET_ENDORSEMENTSField;
        
        private AGENTNET_NAME_VALUES AGENTNET_NAME_VALUESField;
        
        private AGENTNET_PARTIES AGENTNET_PARTIESField;
        
        private AGENTNET_PRICING_ENDORSEMENTS AGENTNET_PRICING_ENDORSEMENTSField;
        
        private AGENTNET_PRODUCT_SERVICE_FIELDS AGENTNET_PRODUCT_SERVICE_FIELDSField;
        
        private AGENTNET_SERVICE_ORDER_GROUPS AGENTNET_SERVICE_ORDER_GROUPSField;
        
        private AGENTNET_SDN_SEARCH_RESPONSES AGENTNET_SDN_SEARCH_RESPONSESField;
        
        private AGENTNET_TITLE_SERVICE_DETAIL AGENTNET_TITLE_SERVICE_DETAILField;
        
        private AGENTNET_TYPE_DATAS AGENTNET_TYPE_DATASField;
        
        private AGENTNET_TYPE_DATAS_MULTI AGENTNET_TYPE_DATAS_MULTIField;
        
        private AGENTNET_TITLE_SERVICE_COMPLS AGENTNET_TITLE_SERVICE_COMPLSField;
        
        private AGENTNET_TITLE_SERVICE_DOCS AGENTNET_TITLE_SERVICE_DOCSField;
        
        private AGENTNET_TITLE_SERVICE_UPDATE_DETAILS AGENTNET_TITLE_SERVICE_UPDATE_DETAILSField;
        
        private AGENTNET_PRODUCT_UNDERWRITING_RESPONSE AGENTNET_PRODUCT_UNDERWRITING_RESPONSEField;
        
        private www.mismo.org.residential._2009.schemas.v32.FOREIGN_OBJECTS AGENTNET_DOCUMENT_OBJECTSField;
        
        private AGENTNET_PRODUCT_RECORDING_FEES_DOCUMENTINFOS AGENTNET_PRODUCT_RECORDING_FEES_DOCUMENTINFOSField;
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public AGENTNET_ACCOUNTS AGENTNET_ACCOUNTS {
            get {
                return this.AGENTNET_ACCOUNTSField;
            }
            set {
                this.AGENTNET_ACCOUNTSField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public AGENTNET_JACKET_ENDORSEMENTS AGENTNET_JACKET_ENDORSEMENTS {
            get {
                return this.AGENTNET_JACKET_ENDORSEMENTSField;
            }
            set {
                this.AGENTNET_JACKET_ENDORSEMENTSField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public AGENTNET_NAME_VALUES AGENTNET_NAME_VALUES {
            get {
                return this.AGENTNET_NAME_VALUESField;
            }
            set {
                this.AGENTNET_NAME_VALUESField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public AGENTNET_PARTIES AGENTNET_PARTIES {
            get {
                return this.AGENTNET_PARTIESField;
            }
            set {
                this.AGENTNET_PARTIESField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public AGENTNET_PRICING_ENDORSEMENTS AGENTNET_PRICING_ENDORSEMENTS {
            get {
                return this.AGENTNET_PRICING_ENDORSEMENTSField;
            }
            set {
                this.AGENTNET_PRICING_ENDORSEMENTSField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public AGENTNET_PRODUCT_SERVICE_FIELDS AGENTNET_PRODUCT_SERVICE_FIELDS {
            get {
                return this.AGENTNET_PRODUCT_SERVICE_FIELDSField;
            }
            set {
                this.AGENTNET_PRODUCT_SERVICE_FIELDSField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public AGENTNET_SERVICE_ORDER_GROUPS AGENTNET_SERVICE_ORDER_GROUPS {
            get {
                return this.AGENTNET_SERVICE_ORDER_GROUPSField;
            }
            set {
                this.AGENTNET_SERVICE_ORDER_GROUPSField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public AGENTNET_SDN_SEARCH_RESPONSES AGENTNET_SDN_SEARCH_RESPONSES {
            get {
                return this.AGENTNET_SDN_SEARCH_RESPONSESField;
            }
            set {
                this.AGENTNET_SDN_SEARCH_RESPONSESField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public AGENTNET_TITLE_SERVICE_DETAIL AGENTNET_TITLE_SERVICE_DETAIL {
            get {
                return this.AGENTNET_TITLE_SERVICE_DETAILField;
            }
            set {
                this.AGENTNET_TITLE_SERVICE_DETAILField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public AGENTNET_TYPE_DATAS AGENTNET_TYPE_DATAS {
            get {
                return this.AGENTNET_TYPE_DATASField;
            }
            set {
                this.AGENTNET_TYPE_DATASField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public AGENTNET_TYPE_DATAS_MULTI AGENTNET_TYPE_DATAS_MULTI {
            get {
                return this.AGENTNET_TYPE_DATAS_MULTIField;
            }
            set {
                this.AGENTNET_TYPE_DATAS_MULTIField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public AGENTNET_TITLE_SERVICE_COMPLS AGENTNET_TITLE_SERVICE_COMPLS {
            get {
                return this.AGENTNET_TITLE_SERVICE_COMPLSField;
            }
            set {
                this.AGENTNET_TITLE_SERVICE_COMPLSField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public AGENTNET_TITLE_SERVICE_DOCS AGENTNET_TITLE_SERVICE_DOCS {
            get {
                return this.AGENTNET_TITLE_SERVICE_DOCSField;
            }
            set {
                this.AGENTNET_TITLE_SERVICE_DOCSField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public AGENTNET_TITLE_SERVICE_UPDATE_DETAILS AGENTNET_TITLE_SERVICE_UPDATE_DETAILS {
            get {
                return this.AGENTNET_TITLE_SERVICE_UPDATE_DETAILSField;
            }
            set {
                this.AGENTNET_TITLE_SERVICE_UPDATE_DETAILSField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public AGENTNET_PRODUCT_UNDERWRITING_RESPONSE AGENTNET_PRODUCT_UNDERWRITING_RESPONSE {
            get {
                return this.AGENTNET_PRODUCT_UNDERWRITING_RESPONSEField;
            }
            set {
                this.AGENTNET_PRODUCT_UNDERWRITING_RESPONSEField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public www.mismo.org.residential._2009.schemas.v32.FOREIGN_OBJECTS AGENTNET_DOCUMENT_OBJECTS {
            get {
                return this.AGENTNET_DOCUMENT_OBJECTSField;
            }
            set {
                this.AGENTNET_DOCUMENT_OBJECTSField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public AGENTNET_PRODUCT_RECORDING_FEES_DOCUMENTINFOS AGENTNET_PRODUCT_RECORDING_FEES_DOCUMENTINFOS {
            get {
                return this.AGENTNET_PRODUCT_RECORDING_FEES_DOCUMENTINFOSField;
            }
            set {
                this.AGENTNET_PRODUCT_RECORDING_FEES_DOCUMENTINFOSField = value;
            }
        }
    }
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")]
    [System.Runtime.Serialization.DataContractAttribute(Name="AGENTNET_SERVICE_ORDER_FIELDS", Namespace="http://services.rennomex.com/entity/agentnet/v2.0")]
    public partial class AGENTNET_SERVICE_ORDER_FIELDS : object, System.Runtime.Serialization.IExtensibleDataObject {
        
        private AGENTNET_SERVICE_ORDER_FIELD[] AGENTNET_SERVICE_ORDER_FIELDField;
        
        private System.Runtime.Serialization.ExtensionDataObject extensionDataField;
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public AGENTNET_SERVICE_ORDER_FIELD[] AGENTNET_SERVICE_ORDER_FIELD {
            get {
                return this.AGENTNET_SERVICE_ORDER_FIELDField;
            }
            set {
                this.AGENTNET_SERVICE_ORDER_FIELDField = value;
            }
        }
        
        public System.Runtime.Serialization.ExtensionDataObject ExtensionData {
            get {
                return this.extensionDataField;
            }
            set {
                this.extensionDataField = value;
            }
        }
    }
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")]
    [System.Runtime.Serialization.DataContractAttribute(Name="AGENTNET_SERVICE_ORDER_FIELD", Namespace="http://services.rennomex.com/entity/agentnet/v2.0")]
    public partial class AGENTNET_SERVICE_ORDER_FIELD : object, System.Runtime.Serialization.IExtensibleDataObject {
        
        private string NameField;
        
        private string TypeField;
        
        private string LabelField;
        
        private bool IsRequiredField;
        
        private int SequenceField;
        
        private string TextField;
        
        private bool IsMultiTextField;
        
        private bool IsCheckedField;
        
        private bool IsDisabledField;
        
        private AGENTNET_TYPE_DATA[] DataFieldsField;
        
        private AGENTNET_SERVICE_ORDER_FIELD[] ChildElementsField;
        
        private System.Runtime.Serialization.ExtensionDataObject extensionDataField;
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string Name {
            get {
                return this.NameField;
            }
            set {
                this.NameField = value;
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
        public string Label {
            get {
                return this.LabelField;
            }
            set {
                this.LabelField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public bool IsRequired {
            get {
                return this.IsRequiredField;
            }
            set {
                this.IsRequiredField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public int Sequence {
            get {
                return this.SequenceField;
            }
            set {
                this.SequenceField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string Text {
            get {
                return this.TextField;
            }
            set {
                this.TextField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public bool IsMultiText {
            get {
                return this.IsMultiTextField;
            }
            set {
                this.IsMultiTextField = value;
            }
        }

        [System.Runtime.Serialization.DataMemberAttribute()]
        public bool IsChecked {
            get {
                return this.IsCheckedField;
            }
            set {
                this.IsCheckedField = value;
            }
        }

        [System.Runtime.Serialization.DataMemberAttribute()]
        public bool IsDisabled {
            get {
                return this.IsDisabledField;
            }
            set {
                this.IsDisabledField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public AGENTNET_TYPE_DATA[] DataFields {
            get {
                return this.DataFieldsField;
            }
            set {
                this.DataFieldsField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public AGENTNET_SERVICE_ORDER_FIELD[] ChildElements {
            get {
                return this.ChildElementsField;
            }
            set {
                this.ChildElementsField = value;
            }
        }
        
        public System.Runtime.Serialization.ExtensionDataObject ExtensionData {
            get {
                return this.extensionDataField;
            }
            set {
                this.extensionDataField = value;
            }
        }
    }
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")]
    [System.Runtime.Serialization.DataContractAttribute(Name="AGENTNET_SERVICE_ORDER_GROUPS", Namespace="http://services.rennomex.com/entity/agentnet/v2.0")]
    public partial class AGENTNET_SERVICE_ORDER_GROUPS : object, System.Runtime.Serialization.IExtensibleDataObject {
        
        private AGENTNET_SERVICE_ORDER_GROUP[] AGENTNET_SERVICE_ORDER_GROUPField;
        
        private System.Runtime.Serialization.ExtensionDataObject extensionDataField;
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public AGENTNET_SERVICE_ORDER_GROUP[] AGENTNET_SERVICE_ORDER_GROUP {
            get {
                return this.AGENTNET_SERVICE_ORDER_GROUPField;
            }
            set {
                this.AGENTNET_SERVICE_ORDER_GROUPField = value;
            }
        }
        
        public System.Runtime.Serialization.ExtensionDataObject ExtensionData {
            get {
                return this.extensionDataField;
            }
            set {
                this.extensionDataField = value;
            }
        }
    }
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")]
    [System.Runtime.Serialization.DataContractAttribute(Name="AGENTNET_SERVICE_ORDER_GROUP", Namespace="http://services.rennomex.com/entity/agentnet/v2.0")]
    public partial class AGENTNET_SERVICE_ORDER_GROUP : object, System.Runtime.Serialization.IExtensibleDataObject {
        
        private string NameField;
        
        private int ServiceIDField;
        
        private string TypeField;
        
        private int SequenceField;
        
        private string TextField;
        
        private AGENTNET_SERVICE_ORDER_FIELDS AGENTNET_SERVICE_ORDER_FIELDSField;
        
        private System.Runtime.Serialization.ExtensionDataObject extensionDataField;
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public string Name {
            get {
                return this.NameField;
            }
            set {
                this.NameField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public int ServiceID {
            get {
                return this.ServiceIDField;
            }
            set {
                this.ServiceIDField = value;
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
        public string Text {
            get {
                return this.TextField;
            }
            set {
                this.TextField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public int Sequence {
            get {
                return this.SequenceField;
            }
            set {
                this.SequenceField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute()]
        public AGENTNET_SERVICE_ORDER_FIELDS AGENTNET_SERVICE_ORDER_FIELDS {
            get {
                return this.AGENTNET_SERVICE_ORDER_FIELDSField;
            }
            set {
                this.AGENTNET_SERVICE_ORDER_FIELDSField = value;
            }
        }
        
        public System.Runtime.Serialization.ExtensionDataObject ExtensionData {
            get {
                return this.extensionDataField;
            }
            set {
                this.extensionDataField = value;
            }
        }
    }
}
