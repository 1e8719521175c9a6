namespace AgentNetInterfaceHelper.v2
{
    /// <summary>
    /// welteTix's MainForm imports this class; no member of it is called there or anywhere
    /// else, so it holds none.
    /// </summary>
    public static class NewGenRequestService
    {
    }
}
