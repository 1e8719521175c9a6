using System.Diagnostics;
using System.Runtime.Serialization;

namespace services.rennomex.com.entity.agentnet.v2._0
{
    [DebuggerStepThrough()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")]
    [DataContract(Name = "AGENTNET_PRODUCT_REQUEST", Namespace = "http://services.rennomex.com/entity/agentnet/v2.0")]
    public class AGENTNET_PRODUCT_REQUEST : BaseDataContract
    {
        private AGENTNET_PRODUCT_REMITTANCE_REQUESTS AGENTNET_PRODUCT_REMITTANCE_REQUESTSField;

        private AGENTNET_GET_DATA AGENTNET_GET_DATAField;

        private AGENTNET_NAME_VALUES AGENTNET_NAME_VALUESField;

        private AGENTNET_PRODUCT_PRICING_REQUESTS AGENTNET_PRODUCT_PRICING_REQUESTSField;

        private AGENTNET_SDN_SEARCH_REQUEST AGENTNET_SDN_SEARCH_REQUESTField;

        private AGENTNET_PRODUCT_UNDERWRITING_REQUEST AGENTNET_PRODUCT_UNDERWRITING_REQUESTField;

        private AGENTNET_PRODUCT_RECORDING_FEES_REQUEST AGENTNET_PRODUCT_RECORDING_FEES_REQUESTField;

        private string AgentNetProductServiceIdField;

        private string AgentNetServiceTypeField;

        private www.mismo.org.residential._2009.schemas.v32.FOREIGN_OBJECTS AGENTNET_DOCUMENTSField;

        private string ProductStatusField;

        private string ProductTypeCodeField;

        [DataMember]
        public AGENTNET_PRODUCT_REMITTANCE_REQUESTS AGENTNET_PRODUCT_REMITTANCE_REQUESTS
        {
            get
            {
                return this.AGENTNET_PRODUCT_REMITTANCE_REQUESTSField;
            }
            set
            {
                this.AGENTNET_PRODUCT_REMITTANCE_REQUESTSField = value;
            }
        }

        [DataMember]
        public AGENTNET_GET_DATA AGENTNET_GET_DATA
        {
            get
            {
                return this.AGENTNET_GET_DATAField;
            }
            set
            {
                this.AGENTNET_GET_DATAField = value;
            }
        }

        [DataMember]
        public AGENTNET_NAME_VALUES AGENTNET_NAME_VALUES
        {
            get
            {
                return this.AGENTNET_NAME_VALUESField;
            }
            set
            {
                this.AGENTNET_NAME_VALUESField = value;
            }
        }

        [DataMember]
        public AGENTNET_PRODUCT_PRICING_REQUESTS AGENTNET_PRODUCT_PRICING_REQUESTS
        {
            get
            {
                return this.AGENTNET_PRODUCT_PRICING_REQUESTSField;
            }
            set
            {
                this.AGENTNET_PRODUCT_PRICING_REQUESTSField = value;
            }
        }

        [DataMember]
        public AGENTNET_SDN_SEARCH_REQUEST AGENTNET_SDN_SEARCH_REQUEST
        {
            get
            {
                return this.AGENTNET_SDN_SEARCH_REQUESTField;
            }
            set
            {
                this.AGENTNET_SDN_SEARCH_REQUESTField = value;
            }
        }

        [DataMember]
        public AGENTNET_PRODUCT_UNDERWRITING_REQUEST AGENTNET_PRODUCT_UNDERWRITING_REQUEST
        {
            get
            {
                return this.AGENTNET_PRODUCT_UNDERWRITING_REQUESTField;
            }
            set
            {
                this.AGENTNET_PRODUCT_UNDERWRITING_REQUESTField = value;
            }
        }

        [DataMember]
        public AGENTNET_PRODUCT_RECORDING_FEES_REQUEST AGENTNET_PRODUCT_RECORDING_FEES_REQUEST
        {
            get
            {
                return this.AGENTNET_PRODUCT_RECORDING_FEES_REQUESTField;
            }
            set
            {
                this.AGENTNET_PRODUCT_RECORDING_FEES_REQUESTField = value;
            }
        }

        [DataMember]
        public string AgentNetProductServiceId
        {
            get
            {
                return this.AgentNetProductServiceIdField;
            }
            set
            {
                this.AgentNetProductServiceIdField = value;
            }
        }

        [DataMember]
        public string AgentNetServiceType
        {
            get
            {
                return this.AgentNetServiceTypeField;
            }
            set
            {
                this.AgentNetServiceTypeField = value;
            }
        }

        [DataMember]
        public www.mismo.org.residential._2009.schemas.v32.FOREIGN_OBJECTS AGENTNET_DOCUMENTS
        {
            get
            {
                return this.AGENTNET_DOCUMENTSField;
            }
            set
            {
                this.AGENTNET_DOCUMENTSField = value;
            }
        }

        [DataMember]
        public string ProductStatus
        {
            get
            {
                return this.ProductStatusField;
            }
            set
            {
                this.ProductStatusField = value;
            }
        }

        [DataMember]
        public string ProductTypeCode
        {
            get
            {
                return this.ProductTypeCodeField;
            }
            set
            {
                this.ProductTypeCodeField = value;
            }
        }
    }
}
