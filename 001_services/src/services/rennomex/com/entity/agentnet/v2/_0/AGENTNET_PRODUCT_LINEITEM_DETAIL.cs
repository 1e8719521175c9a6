using System.Diagnostics;
using System.Runtime.Serialization;

namespace services.rennomex.com.entity.agentnet.v2._0
{
    [DebuggerStepThrough()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")]
    [DataContract(Name = "AGENTNET_PRODUCT_LINEITEM_DETAIL", Namespace = "http://services.rennomex.com/entity/agentnet/v2.0")]
    public class AGENTNET_PRODUCT_LINEITEM_DETAIL : BaseDataContract
    {

        private AGENTNET_ADDITIONAL_QUESTIONS AGENTNET_ADDITIONAL_QUESTIONSField;

        private AGENTNET_RATE_FEES AGENTNET_RATE_FEESField;

        private AGENTNET_TYPE_DATAS AGENTNET_TYPE_DATASField;

        private bool IsOverrideField;

        private string LineItemDescrField;

        private string LineItemIDField;

        private string LineItemTypeField;

        private decimal MiscEndorsmentAmountField;

        private decimal OverrideAmountField;

        private string OverrideReasonField;

        private string StatisticalCodeField;

        private bool IsDisplayTRIDAmountField;

        [DataMember]
        public AGENTNET_ADDITIONAL_QUESTIONS AGENTNET_ADDITIONAL_QUESTIONS
        {
            get
            {
                return this.AGENTNET_ADDITIONAL_QUESTIONSField;
            }
            set
            {
                this.AGENTNET_ADDITIONAL_QUESTIONSField = value;
            }
        }

        [DataMember]
        public AGENTNET_RATE_FEES AGENTNET_RATE_FEES
        {
            get
            {
                return this.AGENTNET_RATE_FEESField;
            }
            set
            {
                this.AGENTNET_RATE_FEESField = value;
            }
        }

        [DataMember]
        public AGENTNET_TYPE_DATAS AGENTNET_TYPE_DATAS
        {
            get
            {
                return this.AGENTNET_TYPE_DATASField;
            }
            set
            {
                this.AGENTNET_TYPE_DATASField = value;
            }
        }

        [DataMember]
        public bool IsOverride
        {
            get
            {
                return this.IsOverrideField;
            }
            set
            {
                this.IsOverrideField = value;
            }
        }

        [DataMember]
        public bool IsDisplayTRIDAmount
        {
            get
            {
                return this.IsDisplayTRIDAmountField;
            }
            set
            {
                this.IsDisplayTRIDAmountField = value;
            }
        }

        [DataMember]
        public string LineItemDescr
        {
            get
            {
                return this.LineItemDescrField;
            }
            set
            {
                this.LineItemDescrField = value;
            }
        }

        [DataMember]
        public string LineItemID
        {
            get
            {
                return this.LineItemIDField;
            }
            set
            {
                this.LineItemIDField = value;
            }
        }

        [DataMember]
        public string LineItemType
        {
            get
            {
                return this.LineItemTypeField;
            }
            set
            {
                this.LineItemTypeField = value;
            }
        }

        [DataMember]
        public decimal MiscEndorsmentAmount
        {
            get
            {
                return this.MiscEndorsmentAmountField;
            }
            set
            {
                this.MiscEndorsmentAmountField = value;
            }
        }

        [DataMember]
        public decimal OverrideAmount
        {
            get
            {
                return this.OverrideAmountField;
            }
            set
            {
                this.OverrideAmountField = value;
            }
        }

        [DataMember]
        public string OverrideReason
        {
            get
            {
                return this.OverrideReasonField;
            }
            set
            {
                this.OverrideReasonField = value;
            }
        }

        [DataMember]
        public string StatisticalCode
        {
            get
            {
                return this.StatisticalCodeField;
            }
            set
            {
                this.StatisticalCodeField = value;
            }
        }
    }
}
