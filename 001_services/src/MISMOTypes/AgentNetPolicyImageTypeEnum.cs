/*
 * Names policy image types as string constants for comparing with or writing to message fields.
 */
using System.Runtime.Serialization;

namespace services.rennomex.com.entity.agentnet.v2._0
{
    [DataContract(Name = "AgentNetPolicyImageTypeEnum", Namespace = "http://services.rennomex.com/entity/agentnet/v2.0")]
    public class AgentNetPolicyImageTypeEnum
    {
        public const string History = "History";
        public const string Errors = "Errors";
    }
}
