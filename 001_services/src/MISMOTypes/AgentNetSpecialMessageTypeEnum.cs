/*
 * Lists special message type codes as string constants, one for the disclaimer and one for the new
 * disclaimer.
 */
using System.Runtime.Serialization;

namespace services.rennomex.com.entity.agentnet.v2._0
{
    [DataContract(Name = "AgentNetSpecialMessageTypeEnum", Namespace = "http://services.rennomex.com/entity/agentnet/v2.0")]
    public class AgentNetSpecialMessageTypeEnum
    {
        public const string BOPS_DISCLAIMER = "BOPSDisclaimer";
        public const string BOPS_NEW_DISCLAIMER = "BOPSNewDisclaimer";
    }
}
