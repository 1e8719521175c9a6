using System;
using System.Diagnostics;
using System.Runtime.Serialization;

namespace services.rennomex.com.entity.agentnet.v2._0
{
    [DebuggerStepThrough()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")]
    [DataContract(Name = "AGENTNET_PRODUCT_UNDERWRITING_RESPONSE", Namespace = "http://services.rennomex.com/entity/agentnet/v2.0")]
    public partial class AGENTNET_PRODUCT_UNDERWRITING_RESPONSE : BaseDataContract
    {

        private int RequestIdField;

        private string RequestNameField;

        private string RequestStatusField;

        private System.DateTime UWBSubmittedDateField;

        private System.DateTime UWBClosingDateField;

        private System.DateTime UWBModifiedDateField;

        private string LiabilityField;

        private decimal LiabilityDecimalField;

        private string ThirdPartyTokenField;

        private AGENTNET_PRODUCT_UNDERWRITING_DOCUMENTINFOS AGENTNET_PRODUCT_UNDERWRITING_DOCUMENTINFOSField;

        [DataMember]
        public int RequestId
        {
            get
            {
                return this.RequestIdField;
            }
            set
            {
                this.RequestIdField = value;
            }
        }

        [DataMember]
        public string RequestName
        {
            get
            {
                return this.RequestNameField;
            }
            set
            {
                this.RequestNameField = value;
            }
        }

        [DataMember]
        public string RequestStatus
        {
            get
            {
                return this.RequestStatusField;
            }
            set
            {
                this.RequestStatusField = value;
            }
        }

        [DataMember]
        public System.DateTime UWBSubmittedDate
        {
            get
            {
                return this.UWBSubmittedDateField;
            }
            set
            {
                this.UWBSubmittedDateField = value;
            }
        }

        [DataMember]
        public System.DateTime UWBClosingDate
        {
            get
            {
                return this.UWBClosingDateField;
            }
            set
            {
                this.UWBClosingDateField = value;
            }
        }

        [DataMember]
        public System.DateTime UWBModifiedDate
        {
            get
            {
                return this.UWBModifiedDateField;
            }
            set
            {
                this.UWBModifiedDateField = value;
            }
        }

        [DataMember]
        public string Liability
        {
            get
            {
                return this.LiabilityField;
            }
            set
            {
                this.LiabilityField = value;
            }
        }

        [DataMember]
        public decimal LiabilityDecimal
        {
            get
            {
                return this.LiabilityDecimalField;
            }
            set
            {
                this.LiabilityDecimalField = value;
            }
        }

        [DataMember]
        public string ThirdPartyToken
        {
            get
            {
                return this.ThirdPartyTokenField;
            }
            set
            {
                this.ThirdPartyTokenField = value;
            }
        }

        [DataMember]
        public AGENTNET_PRODUCT_UNDERWRITING_DOCUMENTINFOS AGENTNET_PRODUCT_UNDERWRITING_DOCUMENTINFOS
        {
            get
            {
                return this.AGENTNET_PRODUCT_UNDERWRITING_DOCUMENTINFOSField;
            }
            set
            {
                this.AGENTNET_PRODUCT_UNDERWRITING_DOCUMENTINFOSField = value;
            }
        }
    }
}
