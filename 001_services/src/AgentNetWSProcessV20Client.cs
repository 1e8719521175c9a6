using System.ServiceModel;
using System.ServiceModel.Description;



[System.Diagnostics.DebuggerStepThroughAttribute()]
[System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")]
public class AgentNetWSProcessV20Client : System.ServiceModel.ClientBase<IAgentNetWSProcessV20>, IAgentNetWSProcessV20 {
    
    public AgentNetWSProcessV20Client() {
    }
    
    public AgentNetWSProcessV20Client(string endpointConfigurationName) : 
            base(endpointConfigurationName) {
    }
    
    public AgentNetWSProcessV20Client(string endpointConfigurationName, string remoteAddress) : 
            base(endpointConfigurationName, remoteAddress) {
    }
    
    public AgentNetWSProcessV20Client(string endpointConfigurationName, System.ServiceModel.EndpointAddress remoteAddress) : 
            base(endpointConfigurationName, remoteAddress) {
    }
    
    public AgentNetWSProcessV20Client(System.ServiceModel.Channels.Binding binding, System.ServiceModel.EndpointAddress remoteAddress) : 
            base(binding, remoteAddress) {
    }
    
    public www.mismo.org.residential._2009.schemas.v32.MESSAGE ProcessRequest(www.mismo.org.residential._2009.schemas.v32.MESSAGE message) {
        return base.Channel.ProcessRequest(message);
    }
    
    public www.mismo.org.residential._2009.schemas.v32.MESSAGE ProcessRequestWithLogin(string LoginId, string Password, www.mismo.org.residential._2009.schemas.v32.MESSAGE message) {
        return base.Channel.ProcessRequestWithLogin(LoginId, Password, message);
    }
}
