using System.Diagnostics;
using System.Runtime.Serialization;

namespace services.rennomex.com.entity.agentnet.v2._0
{
    [DebuggerStepThrough()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")]
    [DataContract(Name = "AGENTNET_REMITTANCE_RESPONSE", Namespace = "http://services.rennomex.com/entity/agentnet/v2.0")]
    public class AGENTNET_REMITTANCE_RESPONSE : BaseDataContract
    {

        private string AgentNetFileIdField;

        private string StatusField;

        private string OrderNumberField;

        private AGENTNET_REASONS_FILE_NOT_READY_TO_REMIT AGENTNET_REASONS_FILE_NOT_READY_TO_REMITField;

        [DataMember]
        public AGENTNET_REASONS_FILE_NOT_READY_TO_REMIT AGENTNET_REASONS_FILE_NOT_READY_TO_REMIT
        {
            get
            {
                return this.AGENTNET_REASONS_FILE_NOT_READY_TO_REMITField;
            }
            set
            {
                this.AGENTNET_REASONS_FILE_NOT_READY_TO_REMITField = value;
            }
        }

        [DataMember]
        public string AgentNetFileId
        {
            get
            {
                return this.AgentNetFileIdField;
            }
            set
            {
                this.AgentNetFileIdField = value;
            }
        }

        [DataMember]
        public string Status
        {
            get
            {
                return this.StatusField;
            }
            set
            {
                this.StatusField = value;
            }
        }

        [DataMember]
        public string OrderNumber
        {
            get
            {
                return this.OrderNumberField;
            }
            set
            {
                this.OrderNumberField = value;
            }
        }
    }
}
