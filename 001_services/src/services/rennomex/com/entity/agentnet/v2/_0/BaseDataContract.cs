namespace services.rennomex.com.entity.agentnet.v2._0 {
    using System.Runtime.Serialization;
    
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.Runtime.Serialization.DataContractAttribute(Name="BaseDataContract", Namespace="http://services.rennomex.com/entity/agentnet/v2.0")]
    [System.Runtime.Serialization.KnownTypeAttribute(typeof(AGENTNET_NAME_VALUES))]
    [System.Runtime.Serialization.KnownTypeAttribute(typeof(AGENTNET_NAME_VALUE))]
    [System.Runtime.Serialization.KnownTypeAttribute(typeof(AGENTNET_RESPONSE))]
    [System.Runtime.Serialization.KnownTypeAttribute(typeof(AGENTNET_PRODUCT_PRICING_REQUESTS))]
    [System.Runtime.Serialization.KnownTypeAttribute(typeof(AGENTNET_PRODUCT_REMITTANCE_REQUESTS))]
    [System.Runtime.Serialization.KnownTypeAttribute(typeof(AGENTNET_PRODUCT_REMITTANCE_REQUEST))]
    [System.Runtime.Serialization.KnownTypeAttribute(typeof(AGENTNET_RATEFEE_FILESERVICES))]
    [System.Runtime.Serialization.KnownTypeAttribute(typeof(AGENTNET_RATEFEE_FILESERVICE))]
    [System.Runtime.Serialization.KnownTypeAttribute(typeof(AGENTNET_RATEFEE_LINEITEMS))]
    [System.Runtime.Serialization.KnownTypeAttribute(typeof(AGENTNET_RATEFEE_LINEITEM))]
    [System.Runtime.Serialization.KnownTypeAttribute(typeof(ChargeList))]
    [System.Runtime.Serialization.KnownTypeAttribute(typeof(AGENTNET_PRODUCT_PRICING_REQUEST))]
    [System.Runtime.Serialization.KnownTypeAttribute(typeof(AGENTNET_ADDITIONAL_QUESTIONS))]
    [System.Runtime.Serialization.KnownTypeAttribute(typeof(AGENTNET_ADDITIONAL_QUESTION))]
    [System.Runtime.Serialization.KnownTypeAttribute(typeof(AGENTNET_ADDITIONAL_QUESTION_ANSWERS))]
    [System.Runtime.Serialization.KnownTypeAttribute(typeof(AGENTNET_ADDITIONAL_QUESTION_ANSWER))]
    [System.Runtime.Serialization.KnownTypeAttribute(typeof(AGENTNET_PRODUCT_LINEITEM_DETAILS))]
    [System.Runtime.Serialization.KnownTypeAttribute(typeof(AGENTNET_PRODUCT_LINEITEM_DETAIL))]
    [System.Runtime.Serialization.KnownTypeAttribute(typeof(AGENTNET_RATE_FEES))]
    [System.Runtime.Serialization.KnownTypeAttribute(typeof(AGENTNET_RATE_FEE))]
    [System.Runtime.Serialization.KnownTypeAttribute(typeof(AGENTNET_PRODUCT_REQUEST))]
    [System.Runtime.Serialization.KnownTypeAttribute(typeof(AGENTNET_GET_DATA))]
    [System.Runtime.Serialization.KnownTypeAttribute(typeof(AGENTNET_SDN_SEARCH_REQUEST))]
    [System.Runtime.Serialization.KnownTypeAttribute(typeof(AGENTNET_PRODUCT_PRICING_RESPONSES))]
    [System.Runtime.Serialization.KnownTypeAttribute(typeof(AGENTNET_CALCULATION_NOTES))]
    [System.Runtime.Serialization.KnownTypeAttribute(typeof(AGENTNET_REASONS_FILE_NOT_READY_TO_REMIT))]
    [System.Runtime.Serialization.KnownTypeAttribute(typeof(AGENTNET_REASON_FILE_NOT_READY_TO_REMIT))]
    [System.Runtime.Serialization.KnownTypeAttribute(typeof(AGENTNET_PRODUCT_PRICING_REPONSE))]
    [System.Runtime.Serialization.KnownTypeAttribute(typeof(AGENTNET_PRODUCT_RESPONSE))]
    [System.Runtime.Serialization.KnownTypeAttribute(typeof(AGENTNET_GET_DATA_RESPONSE))]
    [System.Runtime.Serialization.KnownTypeAttribute(typeof(AGENTNET_PARTY))]
    [System.Runtime.Serialization.KnownTypeAttribute(typeof(AGENTNET_SDN_SEARCH_RESPONSES))]
    [System.Runtime.Serialization.KnownTypeAttribute(typeof(AGENTNET_SDN_SEARCH_RESPONSE))]
    [System.Runtime.Serialization.KnownTypeAttribute(typeof(AGENTNET_BOSERVICE_DETAIL))]
    [System.Runtime.Serialization.KnownTypeAttribute(typeof(AGENTNET_BOSERVICE_STATUSES))]
    [System.Runtime.Serialization.KnownTypeAttribute(typeof(AGENTNET_BOSERVICE_STATUS))]
    [System.Runtime.Serialization.KnownTypeAttribute(typeof(AGENTNET_TITLE_SERVICE_DETAIL))]
    [System.Runtime.Serialization.KnownTypeAttribute(typeof(AGENTNET_BOSERVICE_DETAILS))]
    [System.Runtime.Serialization.KnownTypeAttribute(typeof(AGENTNET_BOSERVICE_NOTE))]
    [System.Runtime.Serialization.KnownTypeAttribute(typeof(AGENTNET_PRODUCT_DETAIL_RESPONSE))]
    [System.Runtime.Serialization.KnownTypeAttribute(typeof(AGENTNET_REMITTANCE_RESPONSES))]
    [System.Runtime.Serialization.KnownTypeAttribute(typeof(AGENTNET_REMITTANCE_RESPONSE))]
    [System.Runtime.Serialization.KnownTypeAttribute(typeof(AGENTNET_BACKTITLE_DETAILS))]
    [System.Runtime.Serialization.KnownTypeAttribute(typeof(AGENTNET_BACKTITLE_DETAIL))]
    [System.Runtime.Serialization.KnownTypeAttribute(typeof(AGENTNET_CPL_DETAIL))]
    [System.Runtime.Serialization.KnownTypeAttribute(typeof(AGENTNET_CPL_COVERRED_PARTYS))]
    [System.Runtime.Serialization.KnownTypeAttribute(typeof(AGENTNET_CPL_COVERRED_PARTY))]
    [System.Runtime.Serialization.KnownTypeAttribute(typeof(AGENTNET_JACKET_DETAIL))]
    [System.Runtime.Serialization.KnownTypeAttribute(typeof(AGENTNET_REQUEST))]
    [System.Runtime.Serialization.KnownTypeAttribute(typeof(AGENTNET_BOSERVICE_PROCESSE_STEPS))]
    [System.Runtime.Serialization.KnownTypeAttribute(typeof(AGENTNET_BOSERVICE_PROCESSE_STEP))]
    [System.Runtime.Serialization.KnownTypeAttribute(typeof(AGENTNET_TITLE_SERVICE_COMPL))]
    [System.Runtime.Serialization.KnownTypeAttribute(typeof(AGENTNET_TITLE_SERVICE_DOCS))]
    [System.Runtime.Serialization.KnownTypeAttribute(typeof(AGENTNET_TITLE_SERVICE_UPDATE_DETAILS))]
    [System.Runtime.Serialization.KnownTypeAttribute(typeof(AGENTNET_TITLE_SERVICE_UPDATE_DETAIL))]
    public partial class BaseDataContract : object, System.Runtime.Serialization.IExtensibleDataObject {
        
        private System.Runtime.Serialization.ExtensionDataObject extensionDataField;
        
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
