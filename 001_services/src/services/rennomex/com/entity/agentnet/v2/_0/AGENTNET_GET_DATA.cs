using System.Diagnostics;
using System.Runtime.Serialization;

namespace services.rennomex.com.entity.agentnet.v2._0
{
    [DebuggerStepThrough()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")]
    [DataContract(Name = "AGENTNET_GET_DATA", Namespace = "http://services.rennomex.com/entity/agentnet/v2.0")]
    public class AGENTNET_GET_DATA : BaseDataContract
    {

        private string GetRequestTypeField;

        private string[] ParmField;

        [DataMember]
        public string GetRequestType
        {
            get
            {
                return this.GetRequestTypeField;
            }
            set
            {
                this.GetRequestTypeField = value;
            }
        }

        [DataMember]
        public string[] Parm
        {
            get
            {
                return this.ParmField;
            }
            set
            {
                this.ParmField = value;
            }
        }
    }
}
