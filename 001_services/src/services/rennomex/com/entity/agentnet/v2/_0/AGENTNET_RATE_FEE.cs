using System.Diagnostics;
using System.Runtime.Serialization;

namespace services.rennomex.com.entity.agentnet.v2._0
{
    [DebuggerStepThrough()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")]
    [DataContract(Name = "AGENTNET_RATE_FEE", Namespace = "http://services.rennomex.com/entity/agentnet/v2.0")]
    public class AGENTNET_RATE_FEE : BaseDataContract
    {

        private decimal AgentRetentionAmountField;

        private decimal CalculatedAmountField;

        private decimal GrossAmountField;

        private decimal NetAmountField;

        private string RateFeeDscrField;

        private string RateFeeIdField;

        private string RateFeeTypeField;

        private string RefNumberField;

        private decimal TaxAmountField;

        private decimal TRIDAmountField;

        private decimal OverriddenTRIDAmountField;

        [DataMember]
        public decimal AgentRetentionAmount
        {
            get
            {
                return this.AgentRetentionAmountField;
            }
            set
            {
                this.AgentRetentionAmountField = value;
            }
        }

        [DataMember]
        public decimal CalculatedAmount
        {
            get
            {
                return this.CalculatedAmountField;
            }
            set
            {
                this.CalculatedAmountField = value;
            }
        }

        [DataMember]
        public decimal GrossAmount
        {
            get
            {
                return this.GrossAmountField;
            }
            set
            {
                this.GrossAmountField = value;
            }
        }

        [DataMember]
        public decimal NetAmount
        {
            get
            {
                return this.NetAmountField;
            }
            set
            {
                this.NetAmountField = value;
            }
        }

        [DataMember]
        public decimal TRIDAmount
        {
            get
            {
                return this.TRIDAmountField;
            }
            set
            {
                this.TRIDAmountField = value;
            }
        }

        [DataMember]
        public decimal OverriddenTRIDAmount
        {
            get
            {
                return this.OverriddenTRIDAmountField;
            }
            set
            {
                this.OverriddenTRIDAmountField = value;
            }
        }

        [DataMember]
        public string RateFeeDscr
        {
            get
            {
                return this.RateFeeDscrField;
            }
            set
            {
                this.RateFeeDscrField = value;
            }
        }

        [DataMember]
        public string RateFeeId
        {
            get
            {
                return this.RateFeeIdField;
            }
            set
            {
                this.RateFeeIdField = value;
            }
        }

        [DataMember]
        public string RateFeeType
        {
            get
            {
                return this.RateFeeTypeField;
            }
            set
            {
                this.RateFeeTypeField = value;
            }
        }

        [DataMember]
        public string RefNumber
        {
            get
            {
                return this.RefNumberField;
            }
            set
            {
                this.RefNumberField = value;
            }
        }

        [DataMember]
        public decimal TaxAmount
        {
            get
            {
                return this.TaxAmountField;
            }
            set
            {
                this.TaxAmountField = value;
            }
        }
    }
}
