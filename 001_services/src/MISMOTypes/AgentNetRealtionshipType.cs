/*
 * Holds a relationship type value with an agentnet prefix as a string constant.
 */
namespace services.rennomex.com.entity.agentnet.v2._0
{
    public class AgentNetRealtionshipType
    {
        public const string HusbandAndWife = "agentnet:HusbandAndWife";
    }
}
