using System.Diagnostics;
using System.Runtime.Serialization;

namespace services.rennomex.com.entity.agentnet.v2._0
{
    [DebuggerStepThrough()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")]
    [DataContract(Name = "AGENTNET_PRODUCT_UNDERWRITING_REQUEST", Namespace = "http://services.rennomex.com/entity/agentnet/v2.0")]
    public partial class AGENTNET_PRODUCT_UNDERWRITING_REQUEST : BaseDataContract
    {

        private string RequestNameField;

        private string ClosingDateField;

        private string TotalLiabilityField;

        private int UWB_PageEnumField;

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
        public string ClosingDate
        {
            get
            {
                return this.ClosingDateField;
            }
            set
            {
                this.ClosingDateField = value;
            }
        }

        [DataMember]
        public string TotalLiability
        {
            get
            {
                return this.TotalLiabilityField;
            }
            set
            {
                this.TotalLiabilityField = value;
            }
        }

        [DataMember]
        public int UWB_PageEnum
        {
            get
            {
                return this.UWB_PageEnumField;
            }
            set
            {
                this.UWB_PageEnumField = value;
            }
        }
    }
}
