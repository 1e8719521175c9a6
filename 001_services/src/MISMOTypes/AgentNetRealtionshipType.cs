namespace MISMOTypes
{
    public class AgentNetRealtionshipType
    {
        /// <summary>
        /// The value carries the agentnet: prefix, unlike the other constant values shown.
        /// </summary>
        public const string HusbandAndWife = "agentnet:HusbandAndWife";
    }
}
