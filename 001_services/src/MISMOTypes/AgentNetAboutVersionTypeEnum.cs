namespace services.rennomex.com.entity.agentnet.v2._0
{
    /// <summary>
    /// Enumeration of About Version types; indicates what system containing the version data being sent.
    /// </summary>
    public class AgentNetAboutVersionTypeEnum
    {
        /// <summary>
        /// The wire text is AgentNetWS, which differs from the constant's name.
        /// </summary>
        public const string AgentNet = "AgentNetWS";
        
        public const string ClientSystem = "ClientSystem";
    }
}
