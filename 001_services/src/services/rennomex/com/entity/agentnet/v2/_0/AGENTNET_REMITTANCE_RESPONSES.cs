using System.Diagnostics;
using System.Runtime.Serialization;

namespace services.rennomex.com.entity.agentnet.v2._0
{
    [DebuggerStepThrough()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")]
    [DataContract(Name = "AGENTNET_REMITTANCE_RESPONSES", Namespace = "http://services.rennomex.com/entity/agentnet/v2.0")]
    public class AGENTNET_REMITTANCE_RESPONSES : BaseDataContract
    {

        private string BatchIdField;

        private AGENTNET_REMITTANCE_RESPONSE[] AGENTNET_REMITTANCE_RESPONSEField;

        [DataMember]
        public AGENTNET_REMITTANCE_RESPONSE[] AGENTNET_REMITTANCE_RESPONSE
        {
            get
            {
                return this.AGENTNET_REMITTANCE_RESPONSEField;
            }
            set
            {
                this.AGENTNET_REMITTANCE_RESPONSEField = value;
            }
        }

        [DataMember]
        public string BatchId
        {
            get
            {
                return this.BatchIdField;
            }
            set
            {
                this.BatchIdField = value;
            }
        }
    }
}
